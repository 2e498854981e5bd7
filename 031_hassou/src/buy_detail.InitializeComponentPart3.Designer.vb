Partial Class buy_detail
    Inherits GrapeCity.Win.MultiRow.Template

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim dropDownButton141 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim cellStyle141 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border141 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim numberSignDisplayField21 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim numberIntegerPartDisplayField21 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim dropDownButton142 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim cellStyle142 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border142 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim numberSignDisplayField22 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim numberIntegerPartDisplayField22 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim dropDownButton143 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim cellStyle143 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border143 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim numberSignDisplayField23 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim numberIntegerPartDisplayField23 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim dropDownButton144 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim cellStyle144 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border144 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle145 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border145 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle146 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border146 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle147 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border147 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle148 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border148 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle149 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border149 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle150 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border150 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle151 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border151 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim maskPatternField21 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim maskLiteralField21 As GrapeCity.Win.MultiRow.InputMan.MaskLiteralField = New GrapeCity.Win.MultiRow.InputMan.MaskLiteralField()
        Dim maskPatternField22 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim cellStyle152 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border152 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle153 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border153 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle154 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border154 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle155 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border155 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle156 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border156 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle157 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border157 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle158 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border158 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim listItem1 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim listItem2 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem1 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim listItem3 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem2 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim listItem4 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem3 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim listItem5 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem4 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim listItem6 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem5 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim listItem7 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim subItem6 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim itemTemplate1 As GrapeCity.Win.MultiRow.InputMan.ItemTemplate = New GrapeCity.Win.MultiRow.InputMan.ItemTemplate()
        Dim dropDownButton145 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim cellStyle159 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border159 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle160 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border160 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle161 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border161 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Me.syohin_amount1.SideButtons.Add(dropDownButton141)
        Me.syohin_amount1.Size = New System.Drawing.Size(84, 23)
        Me.syohin_amount1.Spin.AllowSpin = False
        border141.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle141.Border = border141
        cellStyle141.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle141.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle141.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle141.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_amount1.Style = cellStyle141
        Me.syohin_amount1.TabIndex = 17
        Me.syohin_amount1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'syohin_amount2
        '
        numberIntegerPartDisplayField21.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount2.DisplayFields.Add(numberSignDisplayField21)
        Me.syohin_amount2.DisplayFields.Add(numberIntegerPartDisplayField21)
        Me.syohin_amount2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount2.HighlightText = True
        Me.syohin_amount2.Location = New System.Drawing.Point(805, 47)
        Me.syohin_amount2.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount2.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount2.Name = "syohin_amount2"
        Me.syohin_amount2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.LButton Or (System.Windows.Forms.Keys.MButton Or (System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control))), "ApplyRecommendedValue")})
        Me.syohin_amount2.SideButtons.Add(dropDownButton142)
        Me.syohin_amount2.Size = New System.Drawing.Size(84, 23)
        Me.syohin_amount2.Spin.AllowSpin = False
        border142.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle142.Border = border142
        cellStyle142.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle142.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle142.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle142.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_amount2.Style = cellStyle142
        Me.syohin_amount2.TabIndex = 22
        Me.syohin_amount2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'syohin_amount3
        '
        numberIntegerPartDisplayField22.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount3.DisplayFields.Add(numberSignDisplayField22)
        Me.syohin_amount3.DisplayFields.Add(numberIntegerPartDisplayField22)
        Me.syohin_amount3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount3.HighlightText = True
        Me.syohin_amount3.Location = New System.Drawing.Point(805, 70)
        Me.syohin_amount3.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount3.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount3.Name = "syohin_amount3"
        Me.syohin_amount3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.LButton Or (System.Windows.Forms.Keys.MButton Or (System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control))), "ApplyRecommendedValue")})
        Me.syohin_amount3.SideButtons.Add(dropDownButton143)
        Me.syohin_amount3.Size = New System.Drawing.Size(84, 23)
        Me.syohin_amount3.Spin.AllowSpin = False
        border143.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle143.Border = border143
        cellStyle143.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle143.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle143.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle143.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_amount3.Style = cellStyle143
        Me.syohin_amount3.TabIndex = 27
        Me.syohin_amount3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'print_su_koguti
        '
        numberIntegerPartDisplayField23.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su_koguti.DisplayFields.Add(numberSignDisplayField23)
        Me.print_su_koguti.DisplayFields.Add(numberIntegerPartDisplayField23)
        Me.print_su_koguti.Fields.DecimalPart.MaxDigits = 0
        Me.print_su_koguti.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su_koguti.Fields.IntegerPart.MaxDigits = 9
        Me.print_su_koguti.Fields.IntegerPart.MinDigits = 1
        Me.print_su_koguti.HighlightText = True
        Me.print_su_koguti.Location = New System.Drawing.Point(680, 116)
        Me.print_su_koguti.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.print_su_koguti.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.print_su_koguti.Name = "print_su_koguti"
        Me.print_su_koguti.Selectable = False
        Me.print_su_koguti.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.LButton Or (System.Windows.Forms.Keys.MButton Or (System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control))), "ApplyRecommendedValue")})
        Me.print_su_koguti.SideButtons.Add(dropDownButton144)
        Me.print_su_koguti.Size = New System.Drawing.Size(61, 23)
        cellStyle144.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border144.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle144.Border = border144
        cellStyle144.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle144.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle144.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle144.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.print_su_koguti.Style = cellStyle144
        Me.print_su_koguti.TabIndex = 34
        Me.print_su_koguti.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'is_okurijo
        '
        Me.is_okurijo.Location = New System.Drawing.Point(1114, 21)
        Me.is_okurijo.Name = "is_okurijo"
        Me.is_okurijo.Size = New System.Drawing.Size(48, 25)
        Me.is_okurijo.TabIndex = 78
        Me.is_okurijo.Visible = False
        '
        'is_koguti
        '
        Me.is_koguti.Location = New System.Drawing.Point(1114, 46)
        Me.is_koguti.Name = "is_koguti"
        Me.is_koguti.Size = New System.Drawing.Size(48, 25)
        Me.is_koguti.TabIndex = 79
        Me.is_koguti.Visible = False
        '
        'is_Noshi
        '
        Me.is_Noshi.Location = New System.Drawing.Point(1114, 71)
        Me.is_Noshi.Name = "is_Noshi"
        Me.is_Noshi.Size = New System.Drawing.Size(48, 25)
        Me.is_Noshi.TabIndex = 80
        Me.is_Noshi.Visible = False
        '
        'is_juryo1
        '
        Me.is_juryo1.DecimalPlaces = 2
        Me.is_juryo1.HighlightText = True
        Me.is_juryo1.Location = New System.Drawing.Point(1162, 17)
        Me.is_juryo1.Name = "is_juryo1"
        Me.is_juryo1.Size = New System.Drawing.Size(61, 29)
        Me.is_juryo1.TabIndex = 81
        Me.is_juryo1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.is_juryo1.Visible = False
        '
        'is_juryo2
        '
        Me.is_juryo2.DecimalPlaces = 2
        Me.is_juryo2.Location = New System.Drawing.Point(1162, 46)
        Me.is_juryo2.Name = "is_juryo2"
        Me.is_juryo2.Size = New System.Drawing.Size(61, 29)
        Me.is_juryo2.TabIndex = 82
        Me.is_juryo2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.is_juryo2.Visible = False
        '
        'is_juryo3
        '
        Me.is_juryo3.DecimalPlaces = 2
        Me.is_juryo3.Location = New System.Drawing.Point(1162, 75)
        Me.is_juryo3.Name = "is_juryo3"
        Me.is_juryo3.Size = New System.Drawing.Size(61, 29)
        Me.is_juryo3.TabIndex = 83
        Me.is_juryo3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.is_juryo3.Visible = False
        '
        'is_soryoGroup1
        '
        Me.is_soryoGroup1.Location = New System.Drawing.Point(1223, 21)
        Me.is_soryoGroup1.Name = "is_soryoGroup1"
        Me.is_soryoGroup1.Size = New System.Drawing.Size(40, 25)
        Me.is_soryoGroup1.TabIndex = 84
        Me.is_soryoGroup1.Visible = False
        '
        'is_soryoGroup2
        '
        Me.is_soryoGroup2.Location = New System.Drawing.Point(1223, 46)
        Me.is_soryoGroup2.Name = "is_soryoGroup2"
        Me.is_soryoGroup2.Size = New System.Drawing.Size(40, 25)
        Me.is_soryoGroup2.TabIndex = 85
        Me.is_soryoGroup2.Visible = False
        '
        'is_soryoGroup3
        '
        Me.is_soryoGroup3.Location = New System.Drawing.Point(1223, 71)
        Me.is_soryoGroup3.Name = "is_soryoGroup3"
        Me.is_soryoGroup3.Size = New System.Drawing.Size(40, 25)
        Me.is_soryoGroup3.TabIndex = 86
        Me.is_soryoGroup3.Visible = False
        '
        'is_kumi1
        '
        Me.is_kumi1.Location = New System.Drawing.Point(1263, 21)
        Me.is_kumi1.Name = "is_kumi1"
        Me.is_kumi1.Size = New System.Drawing.Size(53, 21)
        Me.is_kumi1.TabIndex = 87
        Me.is_kumi1.Value = CType(CType(False, Byte), Boolean)
        Me.is_kumi1.Visible = False
        '
        'is_kumi2
        '
        Me.is_kumi2.Location = New System.Drawing.Point(1263, 42)
        Me.is_kumi2.Name = "is_kumi2"
        Me.is_kumi2.Size = New System.Drawing.Size(53, 21)
        Me.is_kumi2.TabIndex = 88
        Me.is_kumi2.Value = CType(CType(False, Byte), Boolean)
        Me.is_kumi2.Visible = False
        '
        'is_kumi3
        '
        Me.is_kumi3.Location = New System.Drawing.Point(1263, 61)
        Me.is_kumi3.Name = "is_kumi3"
        Me.is_kumi3.Size = New System.Drawing.Size(53, 21)
        Me.is_kumi3.TabIndex = 89
        Me.is_kumi3.Value = CType(CType(False, Byte), Boolean)
        Me.is_kumi3.Visible = False
        '
        'row_no
        '
        Me.row_no.Location = New System.Drawing.Point(1186, 118)
        Me.row_no.Name = "row_no"
        Me.row_no.Size = New System.Drawing.Size(48, 25)
        Me.row_no.TabIndex = 90
        Me.row_no.Visible = False
        '
        'ib_iraidou
        '
        Me.ib_iraidou.Location = New System.Drawing.Point(1263, 82)
        Me.ib_iraidou.Name = "ib_iraidou"
        Me.ib_iraidou.Size = New System.Drawing.Size(53, 21)
        Me.ib_iraidou.TabIndex = 91
        Me.ib_iraidou.Value = CType(CType(False, Byte), Boolean)
        Me.ib_iraidou.Visible = False
        '
        'customer_add2
        '
        Me.customer_add2.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add2.AutoComplete.HighlightMatchedText = True
        Me.customer_add2.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add2.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add2.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add2.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.AllPartialMatch
        Me.customer_add2.DropDown.AllowDrop = False
        Me.customer_add2.HighlightText = True
        Me.customer_add2.Location = New System.Drawing.Point(122, 93)
        Me.customer_add2.Name = "customer_add2"
        Me.customer_add2.Selectable = False
        Me.customer_add2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add2.Size = New System.Drawing.Size(353, 23)
        cellStyle145.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border145.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle145.Border = border145
        cellStyle145.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle145.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle145.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add2.Style = cellStyle145
        Me.customer_add2.TabIndex = 8
        '
        'customer_add3
        '
        Me.customer_add3.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add3.AutoComplete.HighlightMatchedText = True
        Me.customer_add3.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add3.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add3.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add3.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.AllPartialMatch
        Me.customer_add3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.customer_add3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.customer_add3.DropDown.AllowDrop = False
        Me.customer_add3.HighlightText = True
        Me.customer_add3.Location = New System.Drawing.Point(122, 116)
        Me.customer_add3.Name = "customer_add3"
        Me.customer_add3.Selectable = False
        Me.customer_add3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add3.Size = New System.Drawing.Size(353, 23)
        cellStyle146.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border146.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle146.Border = border146
        cellStyle146.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle146.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle146.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add3.Style = cellStyle146
        Me.customer_add3.TabIndex = 9
        '
        'customer_add1
        '
        Me.customer_add1.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add1.AutoComplete.HighlightMatchedText = True
        Me.customer_add1.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add1.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add1.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add1.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.AllPartialMatch
        Me.customer_add1.DropDown.AllowDrop = False
        Me.customer_add1.HighlightText = True
        Me.customer_add1.Location = New System.Drawing.Point(269, 70)
        Me.customer_add1.Name = "customer_add1"
        Me.customer_add1.Selectable = False
        Me.customer_add1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add1.Size = New System.Drawing.Size(92, 23)
        cellStyle147.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border147.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle147.Border = border147
        cellStyle147.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle147.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle147.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add1.Style = cellStyle147
        Me.customer_add1.TabIndex = 7
        '
        'customer_name2
        '
        Me.customer_name2.DropDown.AllowDrop = False
        Me.customer_name2.HighlightText = True
        Me.customer_name2.Location = New System.Drawing.Point(122, 47)
        Me.customer_name2.Name = "customer_name2"
        Me.customer_name2.Selectable = False
        Me.customer_name2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_name2.Size = New System.Drawing.Size(353, 23)
        cellStyle148.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border148.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle148.Border = border148
        cellStyle148.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle148.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle148.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_name2.Style = cellStyle148
        Me.customer_name2.TabIndex = 5
        '
        'customer_tel
        '
        Me.customer_tel.HighlightText = True
        Me.customer_tel.Location = New System.Drawing.Point(262, 1)
        Me.customer_tel.Name = "customer_tel"
        Me.customer_tel.Selectable = False
        Me.customer_tel.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_tel.Size = New System.Drawing.Size(99, 23)
        cellStyle149.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border149.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle149.Border = border149
        cellStyle149.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle149.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle149.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        cellStyle149.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_tel.Style = cellStyle149
        Me.customer_tel.TabIndex = 1
        '
        'customer_keitai
        '
        Me.customer_keitai.DropDown.AllowDrop = False
        Me.customer_keitai.HighlightText = True
        Me.customer_keitai.Location = New System.Drawing.Point(262, 139)
        Me.customer_keitai.Name = "customer_keitai"
        Me.customer_keitai.Selectable = False
        Me.customer_keitai.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_keitai.Size = New System.Drawing.Size(99, 23)
        cellStyle150.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border150.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle150.Border = border150
        cellStyle150.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle150.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle150.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        cellStyle150.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_keitai.Style = cellStyle150
        Me.customer_keitai.TabIndex = 11
        '
        'customer_fax
        '
        Me.customer_fax.DropDown.AllowDrop = False
        Me.customer_fax.HighlightText = True
        Me.customer_fax.Location = New System.Drawing.Point(122, 139)
        Me.customer_fax.Name = "customer_fax"
        Me.customer_fax.Selectable = False
        Me.customer_fax.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_fax.Size = New System.Drawing.Size(99, 23)
        cellStyle151.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border151.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle151.Border = border151
        cellStyle151.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle151.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle151.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        cellStyle151.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_fax.Style = cellStyle151
        Me.customer_fax.TabIndex = 10
        '
        'customer_zip
        '
        maskPatternField21.MaxLength = 3
        maskPatternField21.MinLength = 3
        maskPatternField21.Pattern = "\D"
        maskLiteralField21.Text = "-"
        maskPatternField22.MaxLength = 4
        maskPatternField22.MinLength = 4
        maskPatternField22.Pattern = "\D"
        Me.customer_zip.Fields.Add(maskPatternField21)
        Me.customer_zip.Fields.Add(maskLiteralField21)
        Me.customer_zip.Fields.Add(maskPatternField22)
        Me.customer_zip.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.customer_zip.Location = New System.Drawing.Point(122, 70)
        Me.customer_zip.Name = "customer_zip"
        Me.customer_zip.Selectable = False
        Me.customer_zip.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.LButton Or (System.Windows.Forms.Keys.MButton Or (System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control))), "ApplyRecommendedValue")})
        Me.customer_zip.Size = New System.Drawing.Size(70, 23)
        cellStyle152.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border152.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle152.Border = border152
        cellStyle152.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle152.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle152.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle152.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_zip.Style = cellStyle152
        Me.customer_zip.TabIndex = 6
        '
        'syohin_name3
        '
        Me.syohin_name3.HighlightText = True
        Me.syohin_name3.Location = New System.Drawing.Point(537, 70)
        Me.syohin_name3.Name = "syohin_name3"
        Me.syohin_name3.Selectable = False
        Me.syohin_name3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_name3.Size = New System.Drawing.Size(132, 23)
        cellStyle153.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border153.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle153.Border = border153
        cellStyle153.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle153.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle153.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        cellStyle153.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        cellStyle153.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.syohin_name3.Style = cellStyle153
        Me.syohin_name3.TabIndex = 24
        '
        'syohin_name2
        '
        Me.syohin_name2.HighlightText = True
        Me.syohin_name2.Location = New System.Drawing.Point(537, 47)
        Me.syohin_name2.Name = "syohin_name2"
        Me.syohin_name2.Selectable = False
        Me.syohin_name2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_name2.Size = New System.Drawing.Size(132, 23)
        cellStyle154.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border154.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle154.Border = border154
        cellStyle154.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle154.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle154.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        cellStyle154.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        cellStyle154.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.syohin_name2.Style = cellStyle154
        Me.syohin_name2.TabIndex = 19
        '
        'syohin_name1
        '
        Me.syohin_name1.HighlightText = True
        Me.syohin_name1.Location = New System.Drawing.Point(537, 24)
        Me.syohin_name1.Name = "syohin_name1"
        Me.syohin_name1.Selectable = False
        Me.syohin_name1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_name1.Size = New System.Drawing.Size(132, 23)
        cellStyle155.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border155.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle155.Border = border155
        cellStyle155.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle155.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        cellStyle155.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        cellStyle155.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        cellStyle155.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle155.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.syohin_name1.Style = cellStyle155
        Me.syohin_name1.TabIndex = 14
        '
        'tel4
        '
        Me.tel4.HighlightText = True
        Me.tel4.Location = New System.Drawing.Point(360, 1)
        Me.tel4.Name = "tel4"
        Me.tel4.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.tel4.Size = New System.Drawing.Size(37, 23)
        cellStyle156.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        border156.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle156.Border = border156
        cellStyle156.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle156.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle156.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        cellStyle156.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.tel4.Style = cellStyle156
        Me.tel4.TabIndex = 2
        '
        'syohin_id2
        '
        Me.syohin_id2.HighlightText = True
        Me.syohin_id2.Location = New System.Drawing.Point(479, 47)
        Me.syohin_id2.Name = "syohin_id2"
        Me.syohin_id2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_id2.Size = New System.Drawing.Size(40, 23)
        border157.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        border157.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        border157.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle157.Border = border157
        cellStyle157.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle157.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle157.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.syohin_id2.Style = cellStyle157
        Me.syohin_id2.TabIndex = 18
        '
        'syohin_id3
        '
        Me.syohin_id3.HighlightText = True
        Me.syohin_id3.Location = New System.Drawing.Point(479, 70)
        Me.syohin_id3.Name = "syohin_id3"
        Me.syohin_id3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_id3.Size = New System.Drawing.Size(40, 23)
        border158.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        border158.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        border158.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle158.Border = border158
        cellStyle158.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle158.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle158.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.syohin_id3.Style = cellStyle158
        Me.syohin_id3.TabIndex = 23
        '
        'yprisize
        '
        Me.yprisize.DropDown.AllowResize = False
        Me.yprisize.DropDown.AutoDropDown = True
        Me.yprisize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        subItem1.Value = "60"
        listItem2.SubItems.AddRange(New Object() {subItem1})
        subItem2.Value = "80"
        listItem3.SubItems.AddRange(New Object() {subItem2})
        subItem3.Value = "100"
        listItem4.SubItems.AddRange(New Object() {subItem3})
        subItem4.Value = "120"
        listItem5.SubItems.AddRange(New Object() {subItem4})
        subItem5.Value = "140"
        listItem6.SubItems.AddRange(New Object() {subItem5})
        subItem6.Value = "160"
        listItem7.SubItems.AddRange(New Object() {subItem6})
        Me.yprisize.Items.Add(listItem1)
        Me.yprisize.Items.Add(listItem2)
        Me.yprisize.Items.Add(listItem3)
        Me.yprisize.Items.Add(listItem4)
        Me.yprisize.Items.Add(listItem5)
        Me.yprisize.Items.Add(listItem6)
        Me.yprisize.Items.Add(listItem7)
        Me.yprisize.ListHeaderPane.Visible = False
        itemTemplate1.BackColor = System.Drawing.Color.Empty
        itemTemplate1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.yprisize.ListItemTemplates.Add(itemTemplate1)
        Me.yprisize.Location = New System.Drawing.Point(402, 139)
        Me.yprisize.Name = "yprisize"
        Me.yprisize.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((System.Windows.Forms.Keys.LButton Or (System.Windows.Forms.Keys.MButton Or (System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control))), "ApplyRecommendedValue")})
        dropDownButton145.FlatAppearance.BorderSize = 0
        Me.yprisize.SideButtons.Add(dropDownButton145)
        Me.yprisize.Size = New System.Drawing.Size(73, 23)
        border159.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle159.Border = border159
        cellStyle159.SelectionForeColor = System.Drawing.Color.Black
        Me.yprisize.Style = cellStyle159
        Me.yprisize.TabIndex = 12
        '
        'LabelCell22
        '
        Me.LabelCell22.Location = New System.Drawing.Point(479, 1)
        Me.LabelCell22.Name = "LabelCell22"
        Me.LabelCell22.Selectable = False
        Me.LabelCell22.Size = New System.Drawing.Size(191, 23)
        cellStyle160.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border160.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle160.Border = border160
        cellStyle160.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle160.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.DistributedText
        cellStyle160.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle160.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell22.Style = cellStyle160
        Me.LabelCell22.TabIndex = 92
        Me.LabelCell22.Value = "商品"
        '
        'LabelCell23
        '
        Me.LabelCell23.Location = New System.Drawing.Point(889, 1)
        Me.LabelCell23.Name = "LabelCell23"
        Me.LabelCell23.Selectable = False
        Me.LabelCell23.Size = New System.Drawing.Size(93, 23)
        cellStyle161.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        border161.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        cellStyle161.Border = border161
        cellStyle161.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle161.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.DistributedText
        cellStyle161.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle161.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell23.Style = cellStyle161
        Me.LabelCell23.TabIndex = 93
        Me.LabelCell23.Value = "配達希望日"
        '
        'LabelCell24
        '
        Me.LabelCell24.Location = New System.Drawing.Point(889, 47)
        Me.LabelCell24.Name = "LabelCell24"
        Me.LabelCell24.Selectable = False
        Me.LabelCell24.Size = New System.Drawing.Size(93, 23)

    End Sub

End Class
