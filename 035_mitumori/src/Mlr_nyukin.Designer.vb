<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.ComponentModel.ToolboxItem(True)> _
Partial Public Class Mlr_nyukin
    Inherits GrapeCity.Win.MultiRow.Template

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateYearField_1 As GrapeCity.Win.MultiRow.InputMan.DateYearField = New GrapeCity.Win.MultiRow.InputMan.DateYearField()
        Dim DateLiteralField_1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateMonthField_1 As GrapeCity.Win.MultiRow.InputMan.DateMonthField = New GrapeCity.Win.MultiRow.InputMan.DateMonthField()
        Dim DateLiteralField_2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateDayField_1 As GrapeCity.Win.MultiRow.InputMan.DateDayField = New GrapeCity.Win.MultiRow.InputMan.DateDayField()
        Dim DropDownButton_1 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle_22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim NumberSignDisplayField_1 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField_1 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim CellStyle_25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle_24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim MathStatistics_1 As GrapeCity.Win.MultiRow.MathStatistics = New GrapeCity.Win.MultiRow.MathStatistics()
        Dim CellStyle_5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField_2 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField_2 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim CellStyle_8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle_6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle_7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle_11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_8 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle_19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border_5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        Me.ColumnHeaderCell7 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell4 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell5 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell6 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.nyukin_dt = New GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell(False)
        Me.nyukin_amount = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.ColumnFooterSection1 = New GrapeCity.Win.MultiRow.ColumnFooterSection()
        Me.nyukin_gokei = New GrapeCity.Win.MultiRow.SummaryCell()
        Me.LabelCell2 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.seikyu_amount = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.biko = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.row_no = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.nyukin_cd = New GrapeCity.Win.MultiRow.ComboBoxCell()
        Me.ColumnFooterSection2 = New GrapeCity.Win.MultiRow.ColumnFooterSection()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.minyukin_amount = New GrapeCity.Win.MultiRow.SummaryCell()
        '
        'Row
        '
        Me.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Row.Cells.Add(Me.nyukin_cd)
        Me.Row.Cells.Add(Me.row_no)
        Me.Row.Cells.Add(Me.nyukin_dt)
        Me.Row.Cells.Add(Me.nyukin_amount)
        Me.Row.Cells.Add(Me.biko)
        Me.Row.Height = 26
        Me.Row.Width = 754
        '
        'ColumnHeaderSection1
        '
        Me.ColumnHeaderSection1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell7)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell4)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell5)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell6)
        Me.ColumnHeaderSection1.Height = 26
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        Me.ColumnHeaderSection1.Width = 754
        '
        'ColumnHeaderCell7
        '
        Me.ColumnHeaderCell7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColumnHeaderCell7.Location = New System.Drawing.Point(0, 0)
        Me.ColumnHeaderCell7.Name = "ColumnHeaderCell7"
        Me.ColumnHeaderCell7.Size = New System.Drawing.Size(219, 26)
        Me.ColumnHeaderCell7.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("HeaderCellStyle1")
        Me.ColumnHeaderCell7.TabIndex = 7
        Me.ColumnHeaderCell7.Value = "入金方法"
        '
        'ColumnHeaderCell1
        '
        Me.ColumnHeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColumnHeaderCell1.Location = New System.Drawing.Point(219, 0)
        Me.ColumnHeaderCell1.Name = "ColumnHeaderCell1"
        Me.ColumnHeaderCell1.Size = New System.Drawing.Size(103, 26)
        Me.ColumnHeaderCell1.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("HeaderCellStyle1")
        Me.ColumnHeaderCell1.TabIndex = 0
        Me.ColumnHeaderCell1.Value = "入金日"
        '
        'ColumnHeaderCell4
        '
        Me.ColumnHeaderCell4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColumnHeaderCell4.Location = New System.Drawing.Point(322, 0)
        Me.ColumnHeaderCell4.Name = "ColumnHeaderCell4"
        Me.ColumnHeaderCell4.Size = New System.Drawing.Size(116, 26)
        Me.ColumnHeaderCell4.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("HeaderCellStyle1")
        Me.ColumnHeaderCell4.TabIndex = 3
        Me.ColumnHeaderCell4.Value = "入金額"
        '
        'ColumnHeaderCell5
        '
        Me.ColumnHeaderCell5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColumnHeaderCell5.Location = New System.Drawing.Point(438, 0)
        Me.ColumnHeaderCell5.Name = "ColumnHeaderCell5"
        Me.ColumnHeaderCell5.Size = New System.Drawing.Size(316, 26)
        Me.ColumnHeaderCell5.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("HeaderCellStyle1")
        Me.ColumnHeaderCell5.TabIndex = 4
        Me.ColumnHeaderCell5.Value = "備考"
        '
        'ColumnHeaderCell6
        '
        Me.ColumnHeaderCell6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColumnHeaderCell6.Location = New System.Drawing.Point(754, 0)
        Me.ColumnHeaderCell6.Name = "ColumnHeaderCell6"
        Me.ColumnHeaderCell6.Size = New System.Drawing.Size(64, 26)
        Me.ColumnHeaderCell6.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("HeaderCellStyle1")
        Me.ColumnHeaderCell6.TabIndex = 5
        Me.ColumnHeaderCell6.Value = "DBｺｰﾄﾞ"
        '
        'nyukin_dt
        '
        Me.nyukin_dt.DropDownPicker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nyukin_dt.ExitOnArrowKey = True
        DateLiteralField_1.Text = "/"
        DateLiteralField_2.Text = "/"
        Me.nyukin_dt.Fields.Add(DateYearField_1)
        Me.nyukin_dt.Fields.Add(DateLiteralField_1)
        Me.nyukin_dt.Fields.Add(DateMonthField_1)
        Me.nyukin_dt.Fields.Add(DateLiteralField_2)
        Me.nyukin_dt.Fields.Add(DateDayField_1)
        Me.nyukin_dt.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.nyukin_dt.Location = New System.Drawing.Point(219, 0)
        Me.nyukin_dt.Name = "nyukin_dt"
        Me.nyukin_dt.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F5, "SetNow"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Enter Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.nyukin_dt.SideButtons.Add(DropDownButton_1)
        Me.nyukin_dt.Size = New System.Drawing.Size(103, 26)
        Me.nyukin_dt.Spin.SpinOnKeys = False
        Me.nyukin_dt.Spin.SpinOnWheel = False
        CellStyle_22.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle_22.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.nyukin_dt.Style = CellStyle_22
        Me.nyukin_dt.TabIndex = 1
        '
        'nyukin_amount
        '
        NumberIntegerPartDisplayField_1.GroupSizes = New Integer() {3}
        Me.nyukin_amount.DisplayFields.Add(NumberSignDisplayField_1)
        Me.nyukin_amount.DisplayFields.Add(NumberIntegerPartDisplayField_1)
        Me.nyukin_amount.ExitOnArrowKey = True
        Me.nyukin_amount.Fields.IntegerPart.MinDigits = 1
        Me.nyukin_amount.HighlightText = True
        Me.nyukin_amount.Location = New System.Drawing.Point(322, 0)
        Me.nyukin_amount.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.nyukin_amount.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.nyukin_amount.Name = "nyukin_amount"
        Me.nyukin_amount.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Enter Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.nyukin_amount.Size = New System.Drawing.Size(116, 26)
        Me.nyukin_amount.Spin.SpinOnKeys = False
        Me.nyukin_amount.Spin.SpinOnWheel = False
        CellStyle_25.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle_25.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.nyukin_amount.Style = CellStyle_25
        Me.nyukin_amount.TabIndex = 3
        '
        'ColumnFooterSection1
        '
        Me.ColumnFooterSection1.Cells.Add(Me.nyukin_gokei)
        Me.ColumnFooterSection1.Cells.Add(Me.LabelCell2)
        Me.ColumnFooterSection1.Cells.Add(Me.seikyu_amount)
        CellStyle_24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ColumnFooterSection1.DefaultCellStyle = CellStyle_24
        Me.ColumnFooterSection1.Height = 26
        Me.ColumnFooterSection1.Name = "ColumnFooterSection1"
        Me.ColumnFooterSection1.Width = 754
        '
        'nyukin_gokei
        '
        MathStatistics_1.CellName = "nyukin_amount"
        Me.nyukin_gokei.Calculation = MathStatistics_1
        Me.nyukin_gokei.Location = New System.Drawing.Point(322, 0)
        Me.nyukin_gokei.Name = "nyukin_gokei"
        Me.nyukin_gokei.Size = New System.Drawing.Size(116, 26)
        Border_17.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        Border_17.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_5.Border = Border_17
        CellStyle_5.Format = "N0"
        CellStyle_5.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle_5.NullValue = "0"
        CellStyle_5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.nyukin_gokei.Style = CellStyle_5
        Me.nyukin_gokei.TabIndex = 0
        '
        'LabelCell2
        '
        Me.LabelCell2.Location = New System.Drawing.Point(0, 0)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Size = New System.Drawing.Size(322, 26)
        Border_18.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_23.Border = Border_18
        CellStyle_23.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle_23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.LabelCell2.Style = CellStyle_23
        Me.LabelCell2.TabIndex = 1
        Me.LabelCell2.Value = "入金合計"
        '
        'seikyu_amount
        '
        NumberIntegerPartDisplayField_2.GroupSizes = New Integer() {3}
        Me.seikyu_amount.DisplayFields.Add(NumberSignDisplayField_2)
        Me.seikyu_amount.DisplayFields.Add(NumberIntegerPartDisplayField_2)
        Me.seikyu_amount.ExitOnArrowKey = True
        Me.seikyu_amount.Fields.IntegerPart.MinDigits = 1
        Me.seikyu_amount.HighlightText = True
        Me.seikyu_amount.Location = New System.Drawing.Point(754, 0)
        Me.seikyu_amount.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.seikyu_amount.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.seikyu_amount.Name = "seikyu_amount"
        Me.seikyu_amount.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Enter Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.seikyu_amount.Size = New System.Drawing.Size(116, 26)
        Me.seikyu_amount.Spin.SpinOnKeys = False
        Me.seikyu_amount.Spin.SpinOnWheel = False
        CellStyle_8.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle_8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.seikyu_amount.Style = CellStyle_8
        Me.seikyu_amount.TabIndex = 2
        '
        'biko
        '
        Me.biko.Location = New System.Drawing.Point(438, 0)
        Me.biko.Name = "biko"
        Me.biko.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.biko.Size = New System.Drawing.Size(316, 26)
        CellStyle_6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.biko.Style = CellStyle_6
        Me.biko.TabIndex = 4
        '
        'row_no
        '
        Me.row_no.Location = New System.Drawing.Point(754, 0)
        Me.row_no.Name = "row_no"
        Me.row_no.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.row_no.Size = New System.Drawing.Size(64, 26)
        Me.row_no.TabIndex = 5
        Me.row_no.TabStop = False
        '
        'nyukin_cd
        '
        Me.nyukin_cd.Location = New System.Drawing.Point(0, 0)
        Me.nyukin_cd.Name = "nyukin_cd"
        Me.nyukin_cd.Size = New System.Drawing.Size(219, 26)
        CellStyle_7.EditingBackColor = System.Drawing.Color.White
        CellStyle_7.SelectionForeColor = System.Drawing.Color.Black
        Me.nyukin_cd.Style = CellStyle_7
        Me.nyukin_cd.TabIndex = 0
        '
        'ColumnFooterSection2
        '
        Border_19.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        Me.ColumnFooterSection2.Border = Border_19
        Me.ColumnFooterSection2.Cells.Add(Me.LabelCell1)
        Me.ColumnFooterSection2.Cells.Add(Me.minyukin_amount)
        CellStyle_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ColumnFooterSection2.DefaultCellStyle = CellStyle_14
        Me.ColumnFooterSection2.Height = 26
        Me.ColumnFooterSection2.Name = "ColumnFooterSection2"
        Me.ColumnFooterSection2.Width = 754
        '
        'LabelCell1
        '
        Me.LabelCell1.Location = New System.Drawing.Point(0, 0)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Size = New System.Drawing.Size(322, 26)
        Border_2.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_11.Border = Border_2
        CellStyle_11.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle_11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.LabelCell1.Style = CellStyle_11
        Me.LabelCell1.TabIndex = 0
        Me.LabelCell1.Value = "未入金額"
        '
        'minyukin_amount
        '
        Me.minyukin_amount.Location = New System.Drawing.Point(322, 0)
        Me.minyukin_amount.Name = "minyukin_amount"
        Me.minyukin_amount.Size = New System.Drawing.Size(116, 26)
        Border_3.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        Border_3.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_12.Border = Border_3
        CellStyle_12.Format = "N0"
        CellStyle_12.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle_12.NullValue = "0"
        CellStyle_12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.minyukin_amount.Style = CellStyle_12
        Me.minyukin_amount.TabIndex = 1
        '
        'Mlr_nyukin
        '
        Me.AlternatingRowsDefaultCellStyle = New GrapeCity.Win.MultiRow.NamedCellStyle("AlternatingRowsDefaultCellStyle1")
        Me.ColumnFooters.AddRange(New GrapeCity.Win.MultiRow.ColumnFooterSection() {Me.ColumnFooterSection1, Me.ColumnFooterSection2})
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        CellStyle_15.BackColor = System.Drawing.SystemColors.Control
        CellStyle_15.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_15.Border = Border_8
        CellStyle_15.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle_15.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle_15.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_15.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle_15.Format = ""
        CellStyle_15.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.Horizontal
        CellStyle_15.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Vertical
        CellStyle_15.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle_15.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.Conversational
        CellStyle_15.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle_15.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.All
        CellStyle_15.Margin = New System.Windows.Forms.Padding(0)
        CellStyle_15.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_15.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.True
        CellStyle_15.Padding = New System.Windows.Forms.Padding(0)
        CellStyle_15.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle_15.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle_15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle_15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle_15.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_15.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.LineTop
        CellStyle_15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle_15.TextAngle = 0.0!
        CellStyle_15.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle_15.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle_15.TextIndent = 0
        CellStyle_15.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.False
        CellStyle_15.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.False
        CellStyle_15.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.ColumnHeadersDefaultHeaderCellStyle = CellStyle_15
        CellStyle_17.BackColor = System.Drawing.Color.Transparent
        CellStyle_17.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        Border_13.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Silver)
        CellStyle_17.Border = Border_13
        CellStyle_17.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle_17.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle_17.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle_17.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle_17.Format = ""
        CellStyle_17.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.Horizontal
        CellStyle_17.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Vertical
        CellStyle_17.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle_17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle_17.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.Conversational
        CellStyle_17.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle_17.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.All
        CellStyle_17.Margin = New System.Windows.Forms.Padding(0)
        CellStyle_17.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_17.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.False
        CellStyle_17.Padding = New System.Windows.Forms.Padding(0)
        CellStyle_17.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle_17.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle_17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle_17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle_17.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Horizontal)
        CellStyle_17.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.LineTop
        CellStyle_17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle_17.TextAngle = 0.0!
        CellStyle_17.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle_17.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle_17.TextIndent = 0
        CellStyle_17.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.False
        CellStyle_17.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.False
        CellStyle_17.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.DefaultCellStyle = CellStyle_17
        Me.Height = 104
        CellStyle_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Border_12.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.White)
        CellStyle_13.Border = Border_12
        CellStyle_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle_13.ForeColor = System.Drawing.Color.White
        CellStyle_18.BackColor = System.Drawing.Color.Lavender
        Border_4.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_18.Border = Border_4
        CellStyle_18.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle_18.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle_19.BackColor = System.Drawing.Color.WhiteSmoke
        Border_5.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.DarkGray)
        CellStyle_19.Border = Border_5
        CellStyle_19.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NamedCellStyles.AddRange(New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry() {New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("HeaderCellStyle1", CellStyle_13), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("RowsDefaultCellStyle1", CellStyle_18), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("AlternatingRowsDefaultCellStyle1", CellStyle_19)})
        Me.RowsDefaultCellStyle = New GrapeCity.Win.MultiRow.NamedCellStyle("RowsDefaultCellStyle1")
        Me.Width = 754

    End Sub
    Private ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Private ColumnHeaderCell1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private ColumnHeaderCell4 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private ColumnHeaderCell5 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private ColumnHeaderCell6 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents nyukin_dt As GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell
    Private WithEvents nyukin_amount As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents ColumnFooterSection1 As GrapeCity.Win.MultiRow.ColumnFooterSection
    Friend WithEvents nyukin_gokei As GrapeCity.Win.MultiRow.SummaryCell
    Private WithEvents biko As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Private WithEvents row_no As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Private WithEvents ColumnHeaderCell7 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents nyukin_cd As GrapeCity.Win.MultiRow.ComboBoxCell
    Friend WithEvents ColumnFooterSection2 As GrapeCity.Win.MultiRow.ColumnFooterSection
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents minyukin_amount As GrapeCity.Win.MultiRow.SummaryCell
    Private WithEvents seikyu_amount As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
End Class
