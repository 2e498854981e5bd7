Partial Public Class buy_detail_syohin
    Inherits GrapeCity.Win.MultiRow.Template

    '''<summary>
    '''コンポーネント デザイナー サポートに必要なメソッドです。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim CellStyle65 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border65 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle66 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border66 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle67 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border67 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle68 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border68 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle69 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border69 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle70 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border70 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim Expression15 As GrapeCity.Win.MultiRow.Expression = New GrapeCity.Win.MultiRow.Expression()
        Dim CellStyle71 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border71 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle72 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle73 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border72 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim MathStatistics7 As GrapeCity.Win.MultiRow.MathStatistics = New GrapeCity.Win.MultiRow.MathStatistics()
        Dim CellStyle74 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border73 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DateYearDisplayField9 As GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField()
        Dim DateLiteralDisplayField9 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateMonthDisplayField9 As GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField()
        Dim DateLiteralDisplayField10 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateDayDisplayField9 As GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField()
        Dim DateYearField9 As GrapeCity.Win.MultiRow.InputMan.DateYearField = New GrapeCity.Win.MultiRow.InputMan.DateYearField()
        Dim DateLiteralField10 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateMonthField9 As GrapeCity.Win.MultiRow.InputMan.DateMonthField = New GrapeCity.Win.MultiRow.InputMan.DateMonthField()
        Dim DateLiteralField11 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateDayField9 As GrapeCity.Win.MultiRow.InputMan.DateDayField = New GrapeCity.Win.MultiRow.InputMan.DateDayField()
        Dim DropDownButton9 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle75 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border74 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField21 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField21 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton10 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle76 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border75 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField22 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField22 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton11 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle77 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border76 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField23 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField23 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton12 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle78 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border77 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField24 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField24 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton13 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle79 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border78 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField25 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField25 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton14 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle80 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border79 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField26 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField26 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton15 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle81 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border80 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField27 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField27 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton16 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle82 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border81 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField28 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField28 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton17 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle83 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border82 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField29 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField29 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton18 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle84 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border83 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField30 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField30 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        CellStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border65.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle65.Border = Border65
        CellStyle65.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle65.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle65.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle65.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell17.Style = CellStyle65
        Me.LabelCell17.TabIndex = 0
        Me.LabelCell17.Value = "数量"
        Me.LabelCell18.Location = New System.Drawing.Point(326, 0)
        Me.LabelCell18.Name = "LabelCell18"
        Me.LabelCell18.Selectable = False
        Me.LabelCell18.Size = New System.Drawing.Size(84, 23)
        CellStyle66.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border66.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle66.Border = Border66
        CellStyle66.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle66.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle66.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle66.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell18.Style = CellStyle66
        Me.LabelCell18.TabIndex = 1
        Me.LabelCell18.Value = "金額"
        Me.print_flg.Location = New System.Drawing.Point(1297, 117)
        Me.print_flg.Name = "print_flg"
        Me.print_flg.Size = New System.Drawing.Size(93, 23)
        Border67.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle67.Border = Border67
        CellStyle67.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle67.SelectionForeColor = System.Drawing.Color.Black
        Me.print_flg.Style = CellStyle67
        Me.print_flg.TabIndex = 35
        Me.print_flg.Text = "送り状印刷済"
        Me.cb_zip.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_zip.Location = New System.Drawing.Point(800, 79)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(114, 22)
        CellStyle68.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border68.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border68.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border68.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle68.Border = Border68
        CellStyle68.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle68.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle68.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle68.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle68.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_zip.Style = CellStyle68
        Me.cb_zip.TabIndex = 71
        Me.cb_zip.TabStop = False
        Me.cb_zip.UseVisualStyleBackColor = False
        Me.cb_zip.Value = "逆引き検索"
        Me.cb_kibo.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_kibo.Location = New System.Drawing.Point(1297, 2)
        Me.cb_kibo.Name = "cb_kibo"
        Me.cb_kibo.Size = New System.Drawing.Size(93, 22)
        CellStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border69.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border69.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border69.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle69.Border = Border69
        CellStyle69.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle69.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle69.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle69.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle69.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_kibo.Style = CellStyle69
        Me.cb_kibo.TabIndex = 72
        Me.cb_kibo.TabStop = False
        Me.cb_kibo.UseVisualStyleBackColor = False
        Me.cb_kibo.Value = "配達希望日"
        Me.cb_kibo.Visible = False
        Me.cb_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_jikan.Location = New System.Drawing.Point(1297, 48)
        Me.cb_jikan.Name = "cb_jikan"
        Me.cb_jikan.Size = New System.Drawing.Size(93, 22)
        CellStyle70.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border70.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border70.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border70.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle70.Border = Border70
        CellStyle70.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle70.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle70.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle70.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle70.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_jikan.Style = CellStyle70
        Me.cb_jikan.TabIndex = 73
        Me.cb_jikan.TabStop = False
        Me.cb_jikan.UseVisualStyleBackColor = False
        Me.cb_jikan.Value = "配達希望時間"
        Me.cb_jikan.Visible = False
        Expression15.ExpressionString = "syohin_amount1 + syohin_amount2 + syohin_amount3 + soryo"
        Me.total_amount.Calculation = Expression15
        Me.total_amount.Location = New System.Drawing.Point(1209, 115)
        Me.total_amount.Name = "total_amount"
        Me.total_amount.Selectable = False
        Me.total_amount.Size = New System.Drawing.Size(84, 23)
        CellStyle71.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Border71.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle71.Border = Border71
        CellStyle71.Format = "N0"
        CellStyle71.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle71.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle71.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.total_amount.Style = CellStyle71
        Me.total_amount.TabIndex = 77
        Me.ColumnFooterSection1.BackColor = System.Drawing.Color.White
        Me.ColumnFooterSection1.Cells.Add(Me.cb_gokeisu)
        Me.ColumnFooterSection1.Cells.Add(Me.LabelCell20)
        Me.ColumnFooterSection1.Cells.Add(Me.sum_total)
        Me.ColumnFooterSection1.Height = 28
        Me.ColumnFooterSection1.Name = "ColumnFooterSection1"
        Me.ColumnFooterSection1.Width = 411
        Me.cb_gokeisu.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_gokeisu.Location = New System.Drawing.Point(42, 0)
        Me.cb_gokeisu.Name = "cb_gokeisu"
        Me.cb_gokeisu.Size = New System.Drawing.Size(140, 28)
        CellStyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CellStyle72.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle72.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle72.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle72.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_gokeisu.Style = CellStyle72
        Me.cb_gokeisu.TabIndex = 4
        Me.cb_gokeisu.UseVisualStyleBackColor = False
        Me.cb_gokeisu.Value = "商品別合計数量"
        Me.LabelCell20.Location = New System.Drawing.Point(182, 0)
        Me.LabelCell20.Name = "LabelCell20"
        Me.LabelCell20.Size = New System.Drawing.Size(80, 28)
        CellStyle73.Border = Border72
        CellStyle73.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        CellStyle73.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle73.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.LabelCell20.Style = CellStyle73
        Me.LabelCell20.TabIndex = 5
        Me.LabelCell20.Value = "総合計："
        MathStatistics7.CellName = "total_amount"
        Me.sum_total.Calculation = MathStatistics7
        Me.sum_total.Location = New System.Drawing.Point(262, 0)
        Me.sum_total.Name = "sum_total"
        Me.sum_total.Size = New System.Drawing.Size(148, 28)
        CellStyle74.Border = Border73
        CellStyle74.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        CellStyle74.Format = "N0"
        CellStyle74.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle74.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.sum_total.Style = CellStyle74
        Me.sum_total.TabIndex = 6
        DateYearDisplayField9.ShowLeadingZero = True
        DateLiteralDisplayField9.Text = "/"
        DateMonthDisplayField9.ShowLeadingZero = True
        DateLiteralDisplayField10.Text = "/"
        DateDayDisplayField9.ShowLeadingZero = True
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateYearDisplayField9)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField9)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateMonthDisplayField9)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField10)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateDayDisplayField9)
        Me.haitatsu_kibo_dt.DropDownPicker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField10.Text = "/"
        DateLiteralField11.Text = "/"
        Me.haitatsu_kibo_dt.Fields.Add(DateYearField9)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField10)
        Me.haitatsu_kibo_dt.Fields.Add(DateMonthField9)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField11)
        Me.haitatsu_kibo_dt.Fields.Add(DateDayField9)
        Me.haitatsu_kibo_dt.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.haitatsu_kibo_dt.Location = New System.Drawing.Point(1297, 25)
        Me.haitatsu_kibo_dt.Name = "haitatsu_kibo_dt"
        Me.haitatsu_kibo_dt.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F5, "SetNow"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.haitatsu_kibo_dt.SideButtons.Add(DropDownButton9)
        Me.haitatsu_kibo_dt.Size = New System.Drawing.Size(93, 23)
        Border74.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle75.Border = Border74
        CellStyle75.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle75.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle75.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle75.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.haitatsu_kibo_dt.Style = CellStyle75
        Me.haitatsu_kibo_dt.TabIndex = 28
        NumberIntegerPartDisplayField21.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.DisplayFields.Add(NumberSignDisplayField21)
        Me.print_su.DisplayFields.Add(NumberIntegerPartDisplayField21)
        Me.print_su.Fields.DecimalPart.MaxDigits = 0
        Me.print_su.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.Fields.IntegerPart.MaxDigits = 9
        Me.print_su.Fields.IntegerPart.MinDigits = 1
        Me.print_su.HighlightText = True
        Me.print_su.Location = New System.Drawing.Point(1104, 46)
        Me.print_su.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.print_su.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.print_su.Name = "print_su"
        Me.print_su.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.print_su.SideButtons.Add(DropDownButton10)
        Me.print_su.Size = New System.Drawing.Size(57, 23)
        Me.print_su.Spin.AllowSpin = False
        Border75.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle76.Border = Border75
        CellStyle76.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle76.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle76.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle76.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.print_su.Style = CellStyle76
        Me.print_su.TabIndex = 33
        Me.print_su.Value = New Decimal(New Integer() {1, 0, 0, 0})
        NumberIntegerPartDisplayField22.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka1.DisplayFields.Add(NumberSignDisplayField22)
        Me.syohin_tanka1.DisplayFields.Add(NumberIntegerPartDisplayField22)
        Me.syohin_tanka1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka1.HighlightText = True
        Me.syohin_tanka1.Location = New System.Drawing.Point(191, 0)
        Me.syohin_tanka1.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka1.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka1.Name = "syohin_tanka1"
        Me.syohin_tanka1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_tanka1.SideButtons.Add(DropDownButton11)
        Me.syohin_tanka1.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka1.Spin.AllowSpin = False
        Border76.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle77.Border = Border76
        CellStyle77.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle77.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle77.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle77.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka1.Style = CellStyle77
        Me.syohin_tanka1.TabIndex = 15
        Me.syohin_tanka1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField23.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka2.DisplayFields.Add(NumberSignDisplayField23)
        Me.syohin_tanka2.DisplayFields.Add(NumberIntegerPartDisplayField23)
        Me.syohin_tanka2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka2.HighlightText = True
        Me.syohin_tanka2.Location = New System.Drawing.Point(191, 23)
        Me.syohin_tanka2.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka2.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka2.Name = "syohin_tanka2"
        Me.syohin_tanka2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_tanka2.SideButtons.Add(DropDownButton12)
        Me.syohin_tanka2.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka2.Spin.AllowSpin = False
        Border77.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle78.Border = Border77
        CellStyle78.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle78.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle78.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle78.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka2.Style = CellStyle78
        Me.syohin_tanka2.TabIndex = 20
        Me.syohin_tanka2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField24.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka3.DisplayFields.Add(NumberSignDisplayField24)
        Me.syohin_tanka3.DisplayFields.Add(NumberIntegerPartDisplayField24)
        Me.syohin_tanka3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka3.HighlightText = True
        Me.syohin_tanka3.Location = New System.Drawing.Point(191, 46)
        Me.syohin_tanka3.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka3.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka3.Name = "syohin_tanka3"
        Me.syohin_tanka3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_tanka3.SideButtons.Add(DropDownButton13)
        Me.syohin_tanka3.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka3.Spin.AllowSpin = False
        Border78.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle79.Border = Border78
        CellStyle79.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle79.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle79.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle79.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka3.Style = CellStyle79
        Me.syohin_tanka3.TabIndex = 25
        Me.syohin_tanka3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField25.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su1.DisplayFields.Add(NumberSignDisplayField25)
        Me.syohin_su1.DisplayFields.Add(NumberIntegerPartDisplayField25)
        Me.syohin_su1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su1.HighlightText = True
        Me.syohin_su1.Location = New System.Drawing.Point(263, 0)
        Me.syohin_su1.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su1.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su1.Name = "syohin_su1"
        Me.syohin_su1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_su1.SideButtons.Add(DropDownButton14)
        Me.syohin_su1.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su1.Spin.AllowSpin = False
        Border79.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle80.Border = Border79
        CellStyle80.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle80.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle80.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle80.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su1.Style = CellStyle80
        Me.syohin_su1.TabIndex = 16
        Me.syohin_su1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        NumberIntegerPartDisplayField26.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su2.DisplayFields.Add(NumberSignDisplayField26)
        Me.syohin_su2.DisplayFields.Add(NumberIntegerPartDisplayField26)
        Me.syohin_su2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su2.HighlightText = True
        Me.syohin_su2.Location = New System.Drawing.Point(263, 23)
        Me.syohin_su2.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su2.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su2.Name = "syohin_su2"
        Me.syohin_su2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_su2.SideButtons.Add(DropDownButton15)
        Me.syohin_su2.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su2.Spin.AllowSpin = False
        Border80.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle81.Border = Border80
        CellStyle81.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle81.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle81.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle81.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su2.Style = CellStyle81
        Me.syohin_su2.TabIndex = 21
        Me.syohin_su2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField27.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su3.DisplayFields.Add(NumberSignDisplayField27)
        Me.syohin_su3.DisplayFields.Add(NumberIntegerPartDisplayField27)
        Me.syohin_su3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su3.HighlightText = True
        Me.syohin_su3.Location = New System.Drawing.Point(263, 46)
        Me.syohin_su3.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su3.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su3.Name = "syohin_su3"
        Me.syohin_su3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_su3.SideButtons.Add(DropDownButton16)
        Me.syohin_su3.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su3.Spin.AllowSpin = False
        Border81.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle82.Border = Border81
        CellStyle82.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle82.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle82.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle82.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su3.Style = CellStyle82
        Me.syohin_su3.TabIndex = 26
        Me.syohin_su3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField28.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount1.DisplayFields.Add(NumberSignDisplayField28)
        Me.syohin_amount1.DisplayFields.Add(NumberIntegerPartDisplayField28)
        Me.syohin_amount1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount1.HighlightText = True
        Me.syohin_amount1.Location = New System.Drawing.Point(327, 0)
        Me.syohin_amount1.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount1.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount1.Name = "syohin_amount1"
        Me.syohin_amount1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_amount1.SideButtons.Add(DropDownButton17)
        Me.syohin_amount1.Size = New System.Drawing.Size(84, 23)
        Me.syohin_amount1.Spin.AllowSpin = False
        Border82.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle83.Border = Border82
        CellStyle83.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle83.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle83.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle83.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_amount1.Style = CellStyle83
        Me.syohin_amount1.TabIndex = 17
        Me.syohin_amount1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField29.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount2.DisplayFields.Add(NumberSignDisplayField29)
        Me.syohin_amount2.DisplayFields.Add(NumberIntegerPartDisplayField29)
        Me.syohin_amount2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount2.HighlightText = True
        Me.syohin_amount2.Location = New System.Drawing.Point(327, 23)
        Me.syohin_amount2.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount2.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount2.Name = "syohin_amount2"
        Me.syohin_amount2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), "ApplyRecommendedValue")})
        Me.syohin_amount2.SideButtons.Add(DropDownButton18)
        Me.syohin_amount2.Size = New System.Drawing.Size(84, 23)
        Me.syohin_amount2.Spin.AllowSpin = False
        Border83.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle84.Border = Border83
        CellStyle84.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle84.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle84.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle84.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_amount2.Style = CellStyle84
        Me.syohin_amount2.TabIndex = 22
        Me.syohin_amount2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField30.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount3.DisplayFields.Add(NumberSignDisplayField30)
        Me.syohin_amount3.DisplayFields.Add(NumberIntegerPartDisplayField30)
        Me.syohin_amount3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount3.HighlightText = True
        Me.syohin_amount3.Location = New System.Drawing.Point(327, 46)
        Me.syohin_amount3.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount3.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount3.Name = "syohin_amount3"
    End Sub
End Class
