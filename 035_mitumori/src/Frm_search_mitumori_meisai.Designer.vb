<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_search_mitumori_meisai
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
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_search_mitumori_meisai))
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_search = New GrapeCity.Win.Buttons.GcSplitButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolmenu_detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_cust_cd = New System.Windows.Forms.Label()
        Me.txt_hinmoku = New ExTextBoxs.ExTextBox()
        Me.cb_clear = New GrapeCity.Win.Buttons.GcButton()
        Me.lbl_cust_name = New System.Windows.Forms.Label()
        Me.cb_cust = New GrapeCity.Win.Buttons.GcButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(960, 594)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.Location = New System.Drawing.Point(3, 102)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(954, 432)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 13
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 3).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fps_list.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 1
        Me.fps_list.Cells.Get(0, 3).ParseFormatString = "N"
        Me.fps_list.Cells.Get(0, 3).Value = 12.1R
        Me.fps_list.Cells.Get(0, 5).Value = 1234567
        Me.fps_list.Cells.Get(0, 6).Value = 1234567890
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "選択"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "作成日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "品目"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "単位"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "見積№"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "登録日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "行番号"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "選択"
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 65.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2012, 4, 10, 9, 35, 25, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2012, 4, 10, 9, 35, 25, 0)
        Me.fps_list.Columns.Get(1).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "作成日"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).Width = 89.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(2).Label = "品目"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).Width = 314.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        NumberCellType3.DecimalPlaces = 1
        NumberCellType3.DecimalSeparator = "."
        NumberCellType3.MaximumValue = 999999999.9R
        NumberCellType3.MinimumValue = -999999999.9R
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(3).CellType = NumberCellType3
        Me.fps_list.Columns.Get(3).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(3).Label = "数量"
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).Width = 66.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).CellType = TextCellType4
        Me.fps_list.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(4).Label = "単位"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).Width = 65.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999.0R
        NumberCellType5.MinimumValue = -99999999999.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.fps_list.Columns.Get(5).CellType = NumberCellType5
        Me.fps_list.Columns.Get(5).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(5).Label = "単価"
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).Width = 85.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999.0R
        NumberCellType6.MinimumValue = -99999999999.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.fps_list.Columns.Get(6).CellType = NumberCellType6
        Me.fps_list.Columns.Get(6).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(6).Label = "金額"
        Me.fps_list.Columns.Get(6).Locked = True
        Me.fps_list.Columns.Get(6).Width = 113.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllMultiByte
        TextCellType7.MaxLength = 30
        Me.fps_list.Columns.Get(7).CellType = TextCellType7
        Me.fps_list.Columns.Get(7).ForeColor = System.Drawing.Color.Black
        Me.fps_list.Columns.Get(7).Label = "お客様名"
        Me.fps_list.Columns.Get(7).Locked = True
        Me.fps_list.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(7).Width = 255.0!
        Me.fps_list.Columns.Get(8).CellType = TextCellType8
        Me.fps_list.Columns.Get(8).Label = "見積№"
        Me.fps_list.Columns.Get(8).Locked = True
        Me.fps_list.Columns.Get(8).Visible = False
        Me.fps_list.Columns.Get(8).Width = 82.0!
        Me.fps_list.Columns.Get(9).CellType = TextCellType9
        Me.fps_list.Columns.Get(9).Label = "登録日"
        Me.fps_list.Columns.Get(9).Locked = True
        Me.fps_list.Columns.Get(9).Visible = False
        Me.fps_list.Columns.Get(9).Width = 72.0!
        Me.fps_list.Columns.Get(10).CellType = TextCellType10
        Me.fps_list.Columns.Get(10).Label = "行番号"
        Me.fps_list.Columns.Get(10).Locked = True
        Me.fps_list.Columns.Get(10).Visible = False
        Me.fps_list.Columns.Get(10).Width = 77.0!
        Me.fps_list.Columns.Get(11).CellType = TextCellType11
        Me.fps_list.Columns.Get(11).Visible = False
        Me.fps_list.Columns.Get(12).CellType = TextCellType12
        Me.fps_list.Columns.Get(12).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(954, 93)
        Me.Panel1.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.DropDown = Me.ContextMenuStrip1
        Me.cb_search.Location = New System.Drawing.Point(497, 49)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(120, 34)
        Me.cb_search.TabIndex = 32
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolmenu_detail})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(141, 26)
        '
        'toolmenu_detail
        '
        Me.toolmenu_detail.Name = "toolmenu_detail"
        Me.toolmenu_detail.Size = New System.Drawing.Size(140, 22)
        Me.toolmenu_detail.Text = "詳細検索"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_cust_cd)
        Me.Panel2.Controls.Add(Me.txt_hinmoku)
        Me.Panel2.Controls.Add(Me.cb_clear)
        Me.Panel2.Controls.Add(Me.lbl_cust_name)
        Me.Panel2.Controls.Add(Me.cb_cust)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(644, 93)
        Me.Panel2.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "お客様:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "品目:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_cust_cd
        '
        Me.lbl_cust_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cust_cd.Location = New System.Drawing.Point(577, 17)
        Me.lbl_cust_cd.Name = "lbl_cust_cd"
        Me.lbl_cust_cd.Size = New System.Drawing.Size(60, 23)
        Me.lbl_cust_cd.TabIndex = 31
        Me.lbl_cust_cd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_cust_cd.Visible = False
        '
        'txt_hinmoku
        '
        Me.txt_hinmoku.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.FullChar
        Me.txt_hinmoku.GetNonFormatText = ""
        Me.txt_hinmoku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_hinmoku.Location = New System.Drawing.Point(71, 55)
        Me.txt_hinmoku.MaxLength = 50
        Me.txt_hinmoku.Name = "txt_hinmoku"
        Me.txt_hinmoku.OriginalText = ""
        Me.txt_hinmoku.Size = New System.Drawing.Size(419, 23)
        Me.txt_hinmoku.TabIndex = 0
        '
        'cb_clear
        '
        Me.cb_clear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_clear.Location = New System.Drawing.Point(497, 11)
        Me.cb_clear.Name = "cb_clear"
        Me.cb_clear.Size = New System.Drawing.Size(74, 29)
        Me.cb_clear.TabIndex = 22
        Me.cb_clear.TabStop = False
        Me.cb_clear.Text = "クリア"
        Me.cb_clear.UseVisualStyleBackColor = True
        '
        'lbl_cust_name
        '
        Me.lbl_cust_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cust_name.Location = New System.Drawing.Point(71, 14)
        Me.lbl_cust_name.Name = "lbl_cust_name"
        Me.lbl_cust_name.Size = New System.Drawing.Size(346, 23)
        Me.lbl_cust_name.TabIndex = 20
        Me.lbl_cust_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_cust
        '
        Me.cb_cust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust.Location = New System.Drawing.Point(421, 11)
        Me.cb_cust.Name = "cb_cust"
        Me.cb_cust.Size = New System.Drawing.Size(74, 29)
        Me.cb_cust.TabIndex = 4
        Me.cb_cust.TabStop = False
        Me.cb_cust.Text = "検索"
        Me.cb_cust.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Controls.Add(Me.cb_ok)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 540)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(954, 51)
        Me.Panel3.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(829, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 1
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.BackColor = System.Drawing.SystemColors.Control
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(125, 51)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "選択"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Frm_search_mitumori_meisai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 594)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_search_mitumori_meisai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txt_hinmoku As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_cust_name As System.Windows.Forms.Label
    Friend WithEvents cb_clear As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_cust As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents lbl_cust_cd As System.Windows.Forms.Label
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_search As GrapeCity.Win.Buttons.GcSplitButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolmenu_detail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
