<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_add_ikkatu_henkan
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
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_update = New System.Windows.Forms.Button
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_count = New System.Windows.Forms.Label
        Me.pBar1 = New System.Windows.Forms.ProgressBar
        Me.cb_ikkatu = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rb_add2 = New System.Windows.Forms.RadioButton
        Me.rb_add1 = New System.Windows.Forms.RadioButton
        Me.rb_zip = New System.Windows.Forms.RadioButton
        Me.rb_all = New System.Windows.Forms.RadioButton
        Me.cb_search = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbl_kensu = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 127.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1020, 416)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 3
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, 現住所"
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 191)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1014, 192)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '表示する列数を設定する
        Me.fps_list.ColumnCount = 10
        '表示する行数を設定する
        Me.fps_list.RowCount = 2
        '行ヘッダを見えなくする
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Count = 4
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(2).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.AlternatingRows.Get(3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 0).CellType = TextCellType1
        Me.fps_list.Cells.Get(0, 0).Locked = True
        Me.fps_list.Cells.Get(0, 0).Value = "現住所"
        Me.fps_list.Cells.Get(0, 1).CellType = TextCellType2
        Me.fps_list.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 1).Locked = True
        Me.fps_list.Cells.Get(0, 1).Value = "000000"
        Me.fps_list.Cells.Get(0, 2).CellType = TextCellType3
        Me.fps_list.Cells.Get(0, 2).Locked = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Cells.Get(0, 3).CellType = MaskCellType1
        Me.fps_list.Cells.Get(0, 3).Locked = True
        Me.fps_list.Cells.Get(0, 4).CellType = TextCellType4
        Me.fps_list.Cells.Get(0, 4).Locked = True
        Me.fps_list.Cells.Get(0, 5).CellType = TextCellType5
        Me.fps_list.Cells.Get(0, 5).Locked = True
        Me.fps_list.Cells.Get(0, 6).CellType = TextCellType6
        Me.fps_list.Cells.Get(0, 6).Locked = True
        Me.fps_list.Cells.Get(0, 7).CellType = TextCellType7
        Me.fps_list.Cells.Get(0, 7).Locked = True
        Me.fps_list.Cells.Get(0, 9).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        DirectCast(Me.fps_list.Cells.Get(0, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(0, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(0, 9).Value = 0
        Me.fps_list.Cells.Get(1, 0).CellType = TextCellType8
        Me.fps_list.Cells.Get(1, 0).Locked = True
        Me.fps_list.Cells.Get(1, 0).Value = "電話帳辞書住所"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "反映"
        Me.fps_list.Cells.Get(1, 1).CellType = ButtonCellType1
        Me.fps_list.Cells.Get(1, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(1, 1).Locked = False
        Me.fps_list.Cells.Get(1, 2).CellType = TextCellType9
        Me.fps_list.Cells.Get(1, 2).Locked = True
        MaskCellType2.Mask = "###-####"
        MaskCellType2.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Cells.Get(1, 3).CellType = MaskCellType2
        TextCellType10.MaxLength = 50
        Me.fps_list.Cells.Get(1, 4).CellType = TextCellType10
        TextCellType11.MaxLength = 50
        Me.fps_list.Cells.Get(1, 5).CellType = TextCellType11
        TextCellType12.MaxLength = 50
        Me.fps_list.Cells.Get(1, 6).CellType = TextCellType12
        TextCellType13.MaxLength = 15
        Me.fps_list.Cells.Get(1, 7).CellType = TextCellType13
        Me.fps_list.Cells.Get(1, 8).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        DirectCast(Me.fps_list.Cells.Get(1, 8).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(1, 8).ParseFormatString = "n"
        Me.fps_list.Cells.Get(1, 8).Value = 0
        Me.fps_list.Cells.Get(1, 9).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        DirectCast(Me.fps_list.Cells.Get(1, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(1, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(1, 9).Value = 1
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "DBｺｰﾄﾞ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "行区分"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).Width = 106.0!
        Me.fps_list.Columns.Get(1).Label = "お客様番号"
        Me.fps_list.Columns.Get(1).Width = 85.0!
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[General]
        Me.fps_list.Columns.Get(2).Label = "お客様名"
        Me.fps_list.Columns.Get(2).Width = 218.0!
        Me.fps_list.Columns.Get(3).Label = "郵便番号"
        Me.fps_list.Columns.Get(3).Width = 69.0!
        Me.fps_list.Columns.Get(4).Label = "県"
        Me.fps_list.Columns.Get(4).Width = 64.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999999.0R
        NumberCellType1.MinimumValue = -9999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(5).CellType = NumberCellType1
        Me.fps_list.Columns.Get(5).Label = "住所1"
        Me.fps_list.Columns.Get(5).Locked = False
        Me.fps_list.Columns.Get(5).Width = 281.0!
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[General]
        Me.fps_list.Columns.Get(6).Label = "住所2"
        Me.fps_list.Columns.Get(6).Width = 281.0!
        Me.fps_list.Columns.Get(7).Label = "電話番号"
        Me.fps_list.Columns.Get(7).Width = 99.0!
        Me.fps_list.Columns.Get(8).Label = "DBｺｰﾄﾞ"
        Me.fps_list.Columns.Get(8).Width = 67.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = True
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.Resizable = True
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.Rows.Default.Resizable = True
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_count)
        Me.Panel2.Controls.Add(Me.pBar1)
        Me.Panel2.Controls.Add(Me.cb_ikkatu)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1014, 121)
        Me.Panel2.TabIndex = 0
        '
        'lbl_count
        '
        Me.lbl_count.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_count.Location = New System.Drawing.Point(149, 5)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(103, 35)
        Me.lbl_count.TabIndex = 1
        Me.lbl_count.Text = "0/0"
        Me.lbl_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pBar1
        '
        Me.pBar1.Location = New System.Drawing.Point(256, 5)
        Me.pBar1.Name = "pBar1"
        Me.pBar1.Size = New System.Drawing.Size(417, 35)
        Me.pBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pBar1.TabIndex = 2
        '
        'cb_ikkatu
        '
        Me.cb_ikkatu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ikkatu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ikkatu.Location = New System.Drawing.Point(4, 83)
        Me.cb_ikkatu.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_ikkatu.Name = "cb_ikkatu"
        Me.cb_ikkatu.Size = New System.Drawing.Size(138, 37)
        Me.cb_ikkatu.TabIndex = 4
        Me.cb_ikkatu.Text = "一括反映"
        Me.cb_ikkatu.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb_add2)
        Me.Panel3.Controls.Add(Me.rb_add1)
        Me.Panel3.Controls.Add(Me.rb_zip)
        Me.Panel3.Controls.Add(Me.rb_all)
        Me.Panel3.Location = New System.Drawing.Point(6, 48)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(391, 28)
        Me.Panel3.TabIndex = 3
        '
        'rb_add2
        '
        Me.rb_add2.AutoSize = True
        Me.rb_add2.Location = New System.Drawing.Point(321, 4)
        Me.rb_add2.Name = "rb_add2"
        Me.rb_add2.Size = New System.Drawing.Size(66, 20)
        Me.rb_add2.TabIndex = 3
        Me.rb_add2.Text = "住所2"
        Me.rb_add2.UseVisualStyleBackColor = True
        '
        'rb_add1
        '
        Me.rb_add1.AutoSize = True
        Me.rb_add1.Location = New System.Drawing.Point(231, 4)
        Me.rb_add1.Name = "rb_add1"
        Me.rb_add1.Size = New System.Drawing.Size(66, 20)
        Me.rb_add1.TabIndex = 2
        Me.rb_add1.Text = "住所1"
        Me.rb_add1.UseVisualStyleBackColor = True
        '
        'rb_zip
        '
        Me.rb_zip.AutoSize = True
        Me.rb_zip.Location = New System.Drawing.Point(85, 4)
        Me.rb_zip.Name = "rb_zip"
        Me.rb_zip.Size = New System.Drawing.Size(122, 20)
        Me.rb_zip.TabIndex = 1
        Me.rb_zip.Text = "郵便番号・県"
        Me.rb_zip.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(3, 4)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全体"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(4, 4)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 0
        Me.cb_search.Text = "実行"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbl_kensu)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 389)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1014, 24)
        Me.Panel4.TabIndex = 3
        '
        'lbl_kensu
        '
        Me.lbl_kensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kensu.Location = New System.Drawing.Point(105, 1)
        Me.lbl_kensu.Name = "lbl_kensu"
        Me.lbl_kensu.Size = New System.Drawing.Size(96, 24)
        Me.lbl_kensu.TabIndex = 5
        Me.lbl_kensu.Text = "0"
        Me.lbl_kensu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ヒット件数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_add_ikkatu_henkan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 416)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Frm_add_ikkatu_henkan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "住所変換補助"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rb_add2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_add1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_zip As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents cb_ikkatu As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbl_kensu As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents pBar1 As System.Windows.Forms.ProgressBar
End Class
