<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_lookup_meisyo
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
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_name_query = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_name = New ExTextBoxs.ExTextBox()
        Me.cbo_city = New System.Windows.Forms.ComboBox()
        Me.cbo_pref = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(506, 528)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 97)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(500, 385)
        Me.fp_list.TabIndex = 5
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '列数初期設定
        Me.fps_list.ColumnCount = 8
        Me.fps_list.RowCount = 1
        '行ヘッダを初期設定
        Me.fps_list.RowHeader.ColumnCount = 0
        '現在のスキンを設定します。
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "氏名１"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "氏名2"
        CType(Me.fps_list.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "選択"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Label = "氏名１"
        Me.fps_list.Columns.Get(1).Width = 177.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).Label = "電話番号"
        Me.fps_list.Columns.Get(2).Width = 120.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(3).CellType = MaskCellType1
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(3).Label = "郵便番号"
        Me.fps_list.Columns.Get(3).Width = 94.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).CellType = TextCellType2
        Me.fps_list.Columns.Get(4).Label = "県"
        Me.fps_list.Columns.Get(4).Width = 73.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).CellType = TextCellType3
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(5).Label = "住所1"
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 177.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        Me.fps_list.Columns.Get(6).CellType = TextCellType4
        Me.fps_list.Columns.Get(6).Label = "住所2"
        Me.fps_list.Columns.Get(6).Width = 147.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType5
        Me.fps_list.Columns.Get(7).Label = "氏名2"
        Me.fps_list.Columns.Get(7).Width = 147.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行の高さを設定
        CType(Me.fps_list.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_name_query)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txt_name)
        Me.Panel1.Controls.Add(Me.cbo_city)
        Me.Panel1.Controls.Add(Me.cbo_pref)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 88)
        Me.Panel1.TabIndex = 4
        '
        'cb_name_query
        '
        Me.cb_name_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_name_query.Location = New System.Drawing.Point(415, 54)
        Me.cb_name_query.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cb_name_query.Name = "cb_name_query"
        Me.cb_name_query.Size = New System.Drawing.Size(75, 30)
        Me.cb_name_query.TabIndex = 3
        Me.cb_name_query.Text = "検索"
        Me.cb_name_query.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(7, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 22)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "氏名:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(7, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 22)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "市町村:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_name
        '
        Me.txt_name.GetNonFormatText = ""
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(77, 61)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_name.OriginalText = ""
        Me.txt_name.Size = New System.Drawing.Size(332, 23)
        Me.txt_name.TabIndex = 2
        '
        'cbo_city
        '
        Me.cbo_city.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_city.FormattingEnabled = True
        Me.cbo_city.Location = New System.Drawing.Point(77, 33)
        Me.cbo_city.Name = "cbo_city"
        Me.cbo_city.Size = New System.Drawing.Size(332, 24)
        Me.cbo_city.TabIndex = 1
        '
        'cbo_pref
        '
        Me.cbo_pref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_pref.FormattingEnabled = True
        Me.cbo_pref.Location = New System.Drawing.Point(77, 5)
        Me.cbo_pref.Name = "cbo_pref"
        Me.cbo_pref.Size = New System.Drawing.Size(97, 24)
        Me.cbo_pref.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(7, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 22)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "県:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 487)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(500, 39)
        Me.Panel3.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(374, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(126, 39)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Frm_lookup_meisyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 528)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_lookup_meisyo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "名称検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Public WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_name_query As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Public WithEvents txt_name As ExTextBoxs.ExTextBox
    Public WithEvents cbo_city As ComboBox
    Public WithEvents cbo_pref As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cb_close As Button
End Class
