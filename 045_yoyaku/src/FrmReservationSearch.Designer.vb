<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReservationSearch
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReservationSearch))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.pnl_header = New System.Windows.Forms.Panel()
        Me.rb_yoyakuno = New System.Windows.Forms.RadioButton()
        Me.dtp_dte = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtp_dts = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_query = New System.Windows.Forms.Button()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.txb_data = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.pnl_header.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_header, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(857, 656)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fp_list)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 118)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(851, 475)
        Me.Panel2.TabIndex = 1
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(5)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(851, 475)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 12
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "予約作成"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "予約番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "ｵｰﾀﾞｰﾀｲﾌﾟ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "請求先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "注文メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "支払方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "denno"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 35.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "修正"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).Width = 75.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "コピー"
        Me.fps_list.Columns.Get(1).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = " "
        Me.fps_list.Columns.Get(1).Width = 75.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "予約作成"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 72.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType1
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(3).Label = "予約番号"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 73.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2008, 8, 22, 9, 25, 8, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2008, 8, 22, 9, 25, 8, 0)
        DateTimeCellType2.UserDefinedFormat = "yyyy/MM/dd"
        Me.fps_list.Columns.Get(4).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(4).Label = "受付日"
        Me.fps_list.Columns.Get(4).Width = 91.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).Label = "ｵｰﾀﾞｰﾀｲﾌﾟ"
        Me.fps_list.Columns.Get(5).Locked = False
        Me.fps_list.Columns.Get(5).Width = 71.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        Me.fps_list.Columns.Get(6).CellType = TextCellType2
        Me.fps_list.Columns.Get(6).Label = "依頼主"
        Me.fps_list.Columns.Get(6).Width = 165.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType3
        Me.fps_list.Columns.Get(7).Label = "請求先"
        Me.fps_list.Columns.Get(7).Width = 165.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).Label = "届け先"
        Me.fps_list.Columns.Get(8).Width = 165.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(9).Label = "注文メモ"
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 165.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).Label = "支払方法"
        Me.fps_list.Columns.Get(10).Width = 165.0!
        Me.fps_list.Columns.Get(11).Label = "denno"
        Me.fps_list.Columns.Get(11).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.Rows.Default.Height = 30.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 599)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(851, 54)
        Me.Panel3.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(725, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(126, 54)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'pnl_header
        '
        Me.pnl_header.Controls.Add(Me.rb_yoyakuno)
        Me.pnl_header.Controls.Add(Me.dtp_dte)
        Me.pnl_header.Controls.Add(Me.Label19)
        Me.pnl_header.Controls.Add(Me.dtp_dts)
        Me.pnl_header.Controls.Add(Me.Label1)
        Me.pnl_header.Controls.Add(Me.cb_query)
        Me.pnl_header.Controls.Add(Me.rb_add)
        Me.pnl_header.Controls.Add(Me.rb_tel)
        Me.pnl_header.Controls.Add(Me.rb_kana)
        Me.pnl_header.Controls.Add(Me.rb_name)
        Me.pnl_header.Controls.Add(Me.txb_data)
        Me.pnl_header.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_header.Location = New System.Drawing.Point(3, 3)
        Me.pnl_header.Name = "pnl_header"
        Me.pnl_header.Size = New System.Drawing.Size(851, 109)
        Me.pnl_header.TabIndex = 0
        '
        'rb_yoyakuno
        '
        Me.rb_yoyakuno.Location = New System.Drawing.Point(325, 44)
        Me.rb_yoyakuno.Name = "rb_yoyakuno"
        Me.rb_yoyakuno.Size = New System.Drawing.Size(91, 27)
        Me.rb_yoyakuno.TabIndex = 13
        Me.rb_yoyakuno.Text = "予約№"
        Me.rb_yoyakuno.UseVisualStyleBackColor = True
        '
        'dtp_dte
        '
        Me.dtp_dte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_dte.Location = New System.Drawing.Point(236, 12)
        Me.dtp_dte.Name = "dtp_dte"
        Me.dtp_dte.Size = New System.Drawing.Size(109, 23)
        Me.dtp_dte.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(199, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 20)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "～"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtp_dts
        '
        Me.dtp_dts.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_dts.Location = New System.Drawing.Point(84, 12)
        Me.dtp_dts.Name = "dtp_dts"
        Me.dtp_dts.Size = New System.Drawing.Size(109, 23)
        Me.dtp_dts.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "受付日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_query
        '
        Me.cb_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_query.Location = New System.Drawing.Point(354, 74)
        Me.cb_query.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cb_query.Name = "cb_query"
        Me.cb_query.Size = New System.Drawing.Size(82, 29)
        Me.cb_query.TabIndex = 7
        Me.cb_query.Text = "検索"
        Me.cb_query.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.Location = New System.Drawing.Point(258, 44)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(61, 27)
        Me.rb_add.TabIndex = 5
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.Checked = True
        Me.rb_tel.Location = New System.Drawing.Point(158, 44)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(90, 27)
        Me.rb_tel.TabIndex = 4
        Me.rb_tel.TabStop = True
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.Location = New System.Drawing.Point(88, 44)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(61, 27)
        Me.rb_kana.TabIndex = 3
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.Location = New System.Drawing.Point(17, 44)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(61, 27)
        Me.rb_name.TabIndex = 2
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'txb_data
        '
        Me.txb_data.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txb_data.Location = New System.Drawing.Point(17, 77)
        Me.txb_data.MaxLength = 50
        Me.txb_data.Name = "txb_data"
        Me.txb_data.Size = New System.Drawing.Size(331, 23)
        Me.txb_data.TabIndex = 6
        '
        'FrmReservationSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 656)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmReservationSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "予約受付検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.pnl_header.ResumeLayout(False)
        Me.pnl_header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnl_header As System.Windows.Forms.Panel
    Friend WithEvents txb_data As System.Windows.Forms.TextBox
    Friend WithEvents rb_add As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tel As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kana As System.Windows.Forms.RadioButton
    Friend WithEvents rb_name As System.Windows.Forms.RadioButton
    Friend WithEvents cb_query As System.Windows.Forms.Button
    Friend WithEvents dtp_dts As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_dte As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents rb_yoyakuno As System.Windows.Forms.RadioButton
End Class
