Partial Public Class buy_detail_syohin
    Inherits GrapeCity.Win.MultiRow.Template

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border11 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton1 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton2 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton3 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border15 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton4 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton5 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem1 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem1 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem2 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem2 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem3 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem4 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem3 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem5 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem6 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn1 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn2 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem4 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem7 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem8 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem5 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem9 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem10 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem6 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem11 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem12 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem7 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem13 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem14 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem8 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem15 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem16 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem9 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem17 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem18 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem10 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem19 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem20 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn3 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn4 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border24 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Border11.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle11.Border = Border11
        CellStyle11.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle11.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle11.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.tekiyo_cd.Style = CellStyle11
        Me.tekiyo_cd.TabIndex = 37
        Me.soryo.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightMatchedText = True
        Me.soryo.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.soryo.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.soryo.AutoComplete.MatchingMode = CType(1, GrapeCity.Win.Editors.AutoCompleteMatchingMode)
        Me.soryo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.soryo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        CType(Me.soryo.DropDown, GrapeCity.Win.MultiRow.InputMan.DropDown).AutoDropDown = True
        Me.soryo.DropDownStyle = CType(0, GrapeCity.Win.MultiRow.MultiRowComboBoxStyle)
        Me.soryo.HighlightText = True
        Me.soryo.ListHeaderPane.Visible = False
        Me.soryo.Location = New System.Drawing.Point(1209, 92)
        Me.soryo.Name = "soryo"
        Me.soryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.soryo.SideButtons.Add(DropDownButton1)
        Me.soryo.Size = New System.Drawing.Size(84, 23)
        Me.soryo.Spin.AllowSpin = False
        Border12.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle12.Border = Border12
        CellStyle12.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle12.Format = "N0"
        CellStyle12.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle12.TextAlign = CType(64, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.soryo.Style = CellStyle12
        Me.soryo.TabIndex = 31
        Me.denname.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightMatchedText = True
        Me.denname.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.denname.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.denname.AutoComplete.MatchingMode = CType(1, GrapeCity.Win.Editors.AutoCompleteMatchingMode)
        Me.denname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.denname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        CType(Me.denname.DropDown, GrapeCity.Win.MultiRow.InputMan.DropDown).AutoDropDown = True
        Me.denname.DropDown.AutoWidth = True
        Me.denname.DropDownMaxHeight = 300
        Me.denname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.denname.ListHeaderPane.Visible = False
        Me.denname.Location = New System.Drawing.Point(1104, 23)
        Me.denname.Name = "denname"
        Me.denname.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton2.FlatAppearance.BorderSize = 0
        Me.denname.SideButtons.Add(DropDownButton2)
        Me.denname.Size = New System.Drawing.Size(183, 23)
        Border13.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle13.Border = Border13
        CellStyle13.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle13.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle13.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.denname.Style = CellStyle13
        Me.denname.TabIndex = 30
        Me.noshi_name.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightMatchedText = True
        Me.noshi_name.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.noshi_name.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.noshi_name.AutoComplete.MatchingMode = CType(1, GrapeCity.Win.Editors.AutoCompleteMatchingMode)
        Me.noshi_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.noshi_name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        CType(Me.noshi_name.DropDown, GrapeCity.Win.MultiRow.InputMan.DropDown).AutoDropDown = True
        Me.noshi_name.DropDown.AutoWidth = True
        Me.noshi_name.DropDownMaxHeight = 500
        Me.noshi_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.noshi_name.ListHeaderPane.Visible = False
        Me.noshi_name.Location = New System.Drawing.Point(974, 163)
        Me.noshi_name.Name = "noshi_name"
        Me.noshi_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton3.FlatAppearance.BorderSize = 0
        Me.noshi_name.SideButtons.Add(DropDownButton3)
        Me.noshi_name.Size = New System.Drawing.Size(129, 23)
        Border14.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle14.Border = Border14
        CellStyle14.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle14.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle14.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.noshi_name.Style = CellStyle14
        Me.noshi_name.TabIndex = 36
        Me.RowHeaderCell2.Location = New System.Drawing.Point(464, 10)
        Me.RowHeaderCell2.Name = "RowHeaderCell2"
        Me.RowHeaderCell2.SelectionMode = CType(0, GrapeCity.Win.MultiRow.MultiRowSelectionMode)
        Me.RowHeaderCell2.ShowIndicator = False
        Me.RowHeaderCell2.Size = New System.Drawing.Size(31, 161)
        CellStyle15.BackColor = System.Drawing.Color.White
        Border15.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle15.Border = Border15
        CellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle15.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.RowHeaderCell2.Style = CellStyle15
        Me.RowHeaderCell2.TabIndex = 99
        Me.RowHeaderCell2.UseVisualStyleBackColor = False
        Me.RowHeaderCell2.ValueFormat = "%1%"
        Me.is_todokeKen.Location = New System.Drawing.Point(1406, 21)
        Me.is_todokeKen.Name = "is_todokeKen"
        Me.is_todokeKen.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeKen.TabIndex = 101
        Me.is_todokeKen.Visible = False
        Me.is_todokeCity.Location = New System.Drawing.Point(1406, 49)
        Me.is_todokeCity.Name = "is_todokeCity"
        Me.is_todokeCity.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeCity.TabIndex = 102
        Me.is_todokeCity.Visible = False
        Me.is_todokeTown.Location = New System.Drawing.Point(1406, 74)
        Me.is_todokeTown.Name = "is_todokeTown"
        Me.is_todokeTown.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeTown.TabIndex = 103
        Me.is_todokeTown.Visible = False
        Me.keisyo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.keisyo.ListHeaderPane.Visible = False
        Me.keisyo.Location = New System.Drawing.Point(852, 33)
        Me.keisyo.Name = "keisyo"
        Me.keisyo.Selectable = False
        Me.keisyo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton4.FlatAppearance.BorderSize = 0
        Me.keisyo.SideButtons.Add(DropDownButton4)
        Me.keisyo.Size = New System.Drawing.Size(62, 23)
        CellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border16.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle16.Border = Border16
        CellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.keisyo.Style = CellStyle16
        Me.keisyo.TabIndex = 4
        Me.keisyo.Value = "001"
        Me.customer_name.DropDownStyle = CType(0, GrapeCity.Win.MultiRow.MultiRowComboBoxStyle)
        Me.customer_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.customer_name.HighlightText = True
        Me.customer_name.ListHeaderPane.Visible = False
        Me.customer_name.Location = New System.Drawing.Point(561, 33)
        Me.customer_name.MaxLength = 50
        Me.customer_name.Name = "customer_name"
        Me.customer_name.Selectable = False
        Me.customer_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton5.FlatAppearance.BorderSize = 0
        Me.customer_name.SideButtons.Add(DropDownButton5)
        Me.customer_name.Size = New System.Drawing.Size(255, 23)
        CellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border17.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle17.Border = Border17
        CellStyle17.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle17.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle17.InputScope = CType(44, GrapeCity.Win.MultiRow.InputScopeNameValue)
        CellStyle17.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.customer_name.Style = CellStyle17
        Me.customer_name.TabIndex = 3
        Me.ib_zipSearchFocus.Location = New System.Drawing.Point(1647, 134)
        Me.ib_zipSearchFocus.Name = "ib_zipSearchFocus"
        Me.ib_zipSearchFocus.Size = New System.Drawing.Size(53, 21)
        Me.ib_zipSearchFocus.TabIndex = 104
        Me.ib_zipSearchFocus.Value = False
        Me.ib_zipSearchFocus.Visible = False
        Me.customer_id.HighlightText = True
        Me.customer_id.Location = New System.Drawing.Point(561, 10)
        Me.customer_id.Name = "customer_id"
        Me.customer_id.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_id.Size = New System.Drawing.Size(50, 23)
        Border18.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle18.Border = Border18
        CellStyle18.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle18.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle18.InputScope = CType(29, GrapeCity.Win.MultiRow.InputScopeNameValue)
        CellStyle18.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.customer_id.Style = CellStyle18
        Me.customer_id.TabIndex = 0
        Me.coolsoryo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        SubItem1.Value = "0"
        SubItem2.Value = "通常で配達"
        ListItem1.SubItems.AddRange(New Object() {SubItem1, SubItem2})
        SubItem3.Value = "1"
        SubItem4.Value = "冷蔵で配達"
        ListItem2.SubItems.AddRange(New Object() {SubItem3, SubItem4})
        SubItem5.Value = "2"
        SubItem6.Value = "冷凍で配達"
        ListItem3.SubItems.AddRange(New Object() {SubItem5, SubItem6})
        Me.coolsoryo.Items.Add(ListItem1)
        Me.coolsoryo.Items.Add(ListItem2)
        Me.coolsoryo.Items.Add(ListItem3)
        ListColumn1.Header.Text = "Column1"
        ListColumn1.Width = New Integer?(0)
        ListColumn2.AutoWidth = New Boolean?(True)
        ListColumn2.Header.Text = "Column2"
        Me.coolsoryo.ListColumns.Add(ListColumn1)
        Me.coolsoryo.ListColumns.Add(ListColumn2)
        Me.coolsoryo.ListHeaderPane.Visible = False
        Me.coolsoryo.Location = New System.Drawing.Point(1297, 94)
        Me.coolsoryo.Name = "coolsoryo"
        Me.coolsoryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton6.FlatAppearance.BorderSize = 0
        Me.coolsoryo.SideButtons.Add(DropDownButton6)
        Me.coolsoryo.Size = New System.Drawing.Size(93, 23)
        Border19.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle19.Border = Border19
        CellStyle19.SelectionForeColor = System.Drawing.Color.Black
        CellStyle19.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.coolsoryo.Style = CellStyle19
        Me.coolsoryo.TabIndex = 32
        Me.coolsoryo.TextSubItemIndex = 1
        Me.coolsoryo.Value = "0"
        Me.kibo_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ListItem4.SubItems.AddRange(New Object() {SubItem7, SubItem8})
        SubItem9.Value = "9"
        SubItem10.Value = "午前中"
        ListItem5.SubItems.AddRange(New Object() {SubItem9, SubItem10})
        SubItem11.Value = "12"
        SubItem12.Value = "12-14時"
        ListItem6.SubItems.AddRange(New Object() {SubItem11, SubItem12})
        SubItem13.Value = "14"
        SubItem14.Value = "14-16時"
        ListItem7.SubItems.AddRange(New Object() {SubItem13, SubItem14})
        SubItem15.Value = "16"
        SubItem16.Value = "16-18時"
        ListItem8.SubItems.AddRange(New Object() {SubItem15, SubItem16})
        SubItem17.Value = "18"
        SubItem18.Value = "18-20時"
        ListItem9.SubItems.AddRange(New Object() {SubItem17, SubItem18})
        SubItem19.Value = "20"
        SubItem20.Value = "20-21時"
        ListItem10.SubItems.AddRange(New Object() {SubItem19, SubItem20})
        Me.kibo_jikan.Items.Add(ListItem4)
        Me.kibo_jikan.Items.Add(ListItem5)
        Me.kibo_jikan.Items.Add(ListItem6)
        Me.kibo_jikan.Items.Add(ListItem7)
        Me.kibo_jikan.Items.Add(ListItem8)
        Me.kibo_jikan.Items.Add(ListItem9)
        Me.kibo_jikan.Items.Add(ListItem10)
        ListColumn3.Header.Text = "Column1"
        ListColumn3.Width = New Integer?(0)
        ListColumn4.AutoWidth = New Boolean?(True)
        ListColumn4.Header.Text = "Column2"
        Me.kibo_jikan.ListColumns.Add(ListColumn3)
        Me.kibo_jikan.ListColumns.Add(ListColumn4)
        Me.kibo_jikan.ListHeaderPane.Visible = False
        Me.kibo_jikan.Location = New System.Drawing.Point(1297, 71)
        Me.kibo_jikan.Name = "kibo_jikan"
        Me.kibo_jikan.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        DropDownButton7.FlatAppearance.BorderSize = 0
        Me.kibo_jikan.SideButtons.Add(DropDownButton7)
        Me.kibo_jikan.Size = New System.Drawing.Size(93, 23)
        Border20.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle20.Border = Border20
        CellStyle20.SelectionForeColor = System.Drawing.Color.Black
        CellStyle20.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.kibo_jikan.Style = CellStyle20
        Me.kibo_jikan.TabIndex = 29
        Me.kibo_jikan.TextSubItemIndex = 1
        Me.syohin_id1.HighlightText = True
        Me.syohin_id1.Location = New System.Drawing.Point(1, 0)
        Me.syohin_id1.Name = "syohin_id1"
        Me.syohin_id1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_id1.Size = New System.Drawing.Size(40, 23)
        Border21.Bottom = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        Border21.Left = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        Border21.Top = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle21.Border = Border21
        CellStyle21.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle21.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle21.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.syohin_id1.Style = CellStyle21
        Me.syohin_id1.TabIndex = 13
        Me.tipcaption.Location = New System.Drawing.Point(1406, 97)
        Me.tipcaption.Name = "tipcaption"
        Me.tipcaption.Size = New System.Drawing.Size(48, 25)
        Me.tipcaption.TabIndex = 105
        Me.tipcaption.Visible = False
        Me.tiptext.Location = New System.Drawing.Point(1406, 122)
        Me.tiptext.Name = "tiptext"
        Me.tiptext.Size = New System.Drawing.Size(48, 25)
        Me.tiptext.TabIndex = 106
        Me.tiptext.Visible = False
        Me.tipcolor.Location = New System.Drawing.Point(1463, 122)
        Me.tipcolor.Name = "tipcolor"
        Me.tipcolor.Size = New System.Drawing.Size(48, 25)
        Me.tipcolor.TabIndex = 107
        Me.tipcolor.Visible = False
        Me.Cpriority.Location = New System.Drawing.Point(1511, 122)
        Me.Cpriority.Name = "Cpriority"
        Me.Cpriority.Size = New System.Drawing.Size(48, 25)
        Me.Cpriority.TabIndex = 108
        Me.Cpriority.Visible = False
        Me.cb_row.Location = New System.Drawing.Point(439, 10)
        Me.cb_row.Name = "cb_row"
        Me.cb_row.ShowIndicator = False
        Me.cb_row.Size = New System.Drawing.Size(25, 161)
        CellStyle22.BackColor = System.Drawing.Color.White
        Border22.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle22.Border = Border22
        CellStyle22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle22.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.cb_row.Style = CellStyle22
        Me.cb_row.TabIndex = 109
        Me.cb_row.UseVisualStyleBackColor = False
        Me.cb_row.Value = "届け先"
        Me.cb_row.ValueFormat = ""
        Me.ColumnHeaderSection1.Cells.Add(Me.LabelCell17)
        Me.ColumnHeaderSection1.Cells.Add(Me.LabelCell18)
        Me.ColumnHeaderSection1.Cells.Add(Me.LabelCell22)
        Me.ColumnHeaderSection1.Cells.Add(Me.LabelCell16)
        Me.ColumnHeaderSection1.Height = 22
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        Me.ColumnHeaderSection1.Width = 411
        Me.ColumnFooters.AddRange(New GrapeCity.Win.MultiRow.ColumnFooterSection() {Me.ColumnFooterSection1})
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        CellStyle23.BackColor = System.Drawing.Color.Transparent
        CellStyle23.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        Border23.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Silver)
        CellStyle23.Border = Border23
        CellStyle23.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle23.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle23.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle23.Format = ""
        CellStyle23.GradientDirection = CType(3, GrapeCity.Win.MultiRow.GradientDirection)
        CellStyle23.GradientStyle = CType(1, GrapeCity.Win.MultiRow.GradientStyle)
        CellStyle23.ImageAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        CellStyle23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle23.ImeSentenceMode = CType(1, GrapeCity.Win.MultiRow.ImeSentenceMode)
        CellStyle23.InputScope = CType(0, GrapeCity.Win.MultiRow.InputScopeNameValue)
        CellStyle23.LineAdjustment = CType(1, GrapeCity.Win.MultiRow.LineAdjustment)
        CellStyle23.Margin = New System.Windows.Forms.Padding(0)
        CellStyle23.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle23.Multiline = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle23.Padding = New System.Windows.Forms.Padding(0)
        CellStyle23.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle23.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle23.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle23.TextAdjustment = CType(1, GrapeCity.Win.MultiRow.TextAdjustment)
        CellStyle23.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        CellStyle23.TextAngle = 0!
        CellStyle23.TextEffect = CType(1, GrapeCity.Win.MultiRow.TextEffect)
        CellStyle23.TextImageRelation = CType(0, GrapeCity.Win.MultiRow.MultiRowTextImageRelation)
        CellStyle23.TextIndent = 0
        CellStyle23.TextVertical = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle23.UseCompatibleTextRendering = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle23.WordWrap = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        Me.DefaultCellStyle = CellStyle23
        Me.Height = 119
        CellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RowsDefaultCellStyle = CellStyle24
        CellStyle25.BackColor = System.Drawing.SystemColors.Control
        CellStyle25.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle25.Border = Border24
        CellStyle25.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle25.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle25.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle25.Format = ""
        CellStyle25.GradientDirection = CType(3, GrapeCity.Win.MultiRow.GradientDirection)
        CellStyle25.GradientStyle = CType(1, GrapeCity.Win.MultiRow.GradientStyle)
        CellStyle25.ImageAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        CellStyle25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle25.ImeSentenceMode = CType(1, GrapeCity.Win.MultiRow.ImeSentenceMode)
        CellStyle25.InputScope = CType(0, GrapeCity.Win.MultiRow.InputScopeNameValue)
        CellStyle25.LineAdjustment = CType(1, GrapeCity.Win.MultiRow.LineAdjustment)
        CellStyle25.Margin = New System.Windows.Forms.Padding(0)
        CellStyle25.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle25.Multiline = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle25.Padding = New System.Windows.Forms.Padding(0)
        CellStyle25.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle25.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle25.SelectionForeColor = System.Drawing.Color.Black
        CellStyle25.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle25.TextAdjustment = CType(1, GrapeCity.Win.MultiRow.TextAdjustment)
        CellStyle25.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        CellStyle25.TextAngle = 0!
        CellStyle25.TextEffect = CType(1, GrapeCity.Win.MultiRow.TextEffect)
        CellStyle25.TextImageRelation = CType(0, GrapeCity.Win.MultiRow.MultiRowTextImageRelation)
        CellStyle25.TextIndent = 0
        CellStyle25.TextVertical = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle25.UseCompatibleTextRendering = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle25.WordWrap = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        Me.RowsDefaultHeaderCellStyle = CellStyle25
        Me.Width = 411
        CType(Me.yprisize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tekiyo_cd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.soryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.denname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noshi_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.coolsoryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kibo_jikan, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
