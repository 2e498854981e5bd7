Imports GrapeCity.Win.MultiRow
Partial Public Class buy_detail
    Inherits GrapeCity.Win.MultiRow.Template
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim CellStyle38 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border38 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle39 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle40 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle41 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton4 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle42 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border39 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton5 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle43 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border40 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle44 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border41 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle45 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border42 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle46 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border43 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton8 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle47 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border44 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton9 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle48 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border45 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle49 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border46 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem13 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem37 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem38 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem14 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem39 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem40 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem15 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem41 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem42 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn3 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn4 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton10 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle50 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border47 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem16 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem43 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem44 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem17 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem45 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem46 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem18 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem47 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem48 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem19 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem49 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem50 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem20 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem51 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem52 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem21 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem53 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem54 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem22 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem55 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem56 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn5 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn6 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton11 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle51 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border48 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle52 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border49 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle53 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border50 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle54 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border51 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle55 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle56 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border52 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        '
        'LabelCell24
        '
        CellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border38.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle38.Border = Border38
        CellStyle38.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle38.TextAdjustment = CType(6, GrapeCity.Win.MultiRow.TextAdjustment)
        CellStyle38.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        CellStyle38.UseCompatibleTextRendering = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        Me.LabelCell24.Style = CellStyle38
        Me.LabelCell24.TabIndex = 94
        Me.LabelCell24.Value = "配達希望時間"
        '
        'ib_Newcust_mode
        '
        Me.ib_Newcust_mode.Location = New System.Drawing.Point(1263, 109)
        Me.ib_Newcust_mode.Name = "ib_Newcust_mode"
        Me.ib_Newcust_mode.Size = New System.Drawing.Size(53, 21)
        Me.ib_Newcust_mode.TabIndex = 95
        Me.ib_Newcust_mode.Value = False
        Me.ib_Newcust_mode.Visible = False
        '
        'syo_flg1
        '
        Me.syo_flg1.Location = New System.Drawing.Point(1316, 23)
        Me.syo_flg1.Name = "syo_flg1"
        Me.syo_flg1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syo_flg1.Size = New System.Drawing.Size(53, 21)
        CellStyle39.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg1.Style = CellStyle39
        Me.syo_flg1.TabIndex = 96
        Me.syo_flg1.Visible = False
        '
        'syo_flg2
        '
        Me.syo_flg2.Location = New System.Drawing.Point(1316, 44)
        Me.syo_flg2.Name = "syo_flg2"
        Me.syo_flg2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syo_flg2.Size = New System.Drawing.Size(53, 21)
        CellStyle40.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg2.Style = CellStyle40
        Me.syo_flg2.TabIndex = 97
        Me.syo_flg2.Visible = False
        '
        'syo_flg3
        '
        Me.syo_flg3.Location = New System.Drawing.Point(1316, 63)
        Me.syo_flg3.Name = "syo_flg3"
        Me.syo_flg3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syo_flg3.Size = New System.Drawing.Size(53, 21)
        CellStyle41.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg3.Style = CellStyle41
        Me.syo_flg3.TabIndex = 98
        Me.syo_flg3.Visible = False
        '
        'tekiyo_cd
        '
        Me.tekiyo_cd.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tekiyo_cd.AutoComplete.HighlightMatchedText = True
        Me.tekiyo_cd.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tekiyo_cd.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tekiyo_cd.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.tekiyo_cd.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.Contains
        Me.tekiyo_cd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tekiyo_cd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tekiyo_cd.DropDown.AutoDropDown = True
        Me.tekiyo_cd.DropDown.AutoWidth = True
        Me.tekiyo_cd.DropDownMaxHeight = 500
        Me.tekiyo_cd.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.tekiyo_cd.ListHeaderPane.Visible = False
        Me.tekiyo_cd.Location = New System.Drawing.Point(704, 139)
        Me.tekiyo_cd.Name = "tekiyo_cd"
        Me.tekiyo_cd.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.tekiyo_cd.SideButtons.Add(DropDownButton4)
        Me.tekiyo_cd.Size = New System.Drawing.Size(278, 23)
        Border39.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle42.Border = Border39
        CellStyle42.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle42.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle42.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.tekiyo_cd.Style = CellStyle42
        Me.tekiyo_cd.TabIndex = 37
        '
        'soryo
        '
        Me.soryo.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightMatchedText = True
        Me.soryo.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.soryo.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.soryo.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.Contains
        Me.soryo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.soryo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.soryo.DropDown.AutoDropDown = True
        Me.soryo.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.soryo.HighlightText = True
        Me.soryo.ListHeaderPane.Visible = False
        Me.soryo.Location = New System.Drawing.Point(805, 93)
        Me.soryo.Name = "soryo"
        Me.soryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.soryo.SideButtons.Add(DropDownButton5)
        Me.soryo.Size = New System.Drawing.Size(84, 23)
        Me.soryo.Spin.AllowSpin = False
        Border40.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle43.Border = Border40
        CellStyle43.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle43.Format = "N0"
        CellStyle43.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle43.TextAlign = CType(64, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.soryo.Style = CellStyle43
        Me.soryo.TabIndex = 31
        '
        'denname
        '
        Me.denname.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightMatchedText = True
        Me.denname.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.denname.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.denname.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.Contains
        Me.denname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.denname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.denname.DropDown.AutoDropDown = True
        Me.denname.DropDown.AutoWidth = True
        Me.denname.DropDownMaxHeight = 300
        Me.denname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.denname.ListHeaderPane.Visible = False
        Me.denname.Location = New System.Drawing.Point(558, 93)
        Me.denname.Name = "denname"
        Me.denname.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton6.FlatAppearance.BorderSize = 0
        Me.denname.SideButtons.Add(DropDownButton6)
        Me.denname.Size = New System.Drawing.Size(183, 23)
        Border41.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle44.Border = Border41
        CellStyle44.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle44.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle44.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.denname.Style = CellStyle44
        Me.denname.TabIndex = 30
        '
        'noshi_name
        '
        Me.noshi_name.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightMatchedText = True
        Me.noshi_name.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.noshi_name.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.noshi_name.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.Contains
        Me.noshi_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.noshi_name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.noshi_name.DropDown.AutoDropDown = True
        Me.noshi_name.DropDown.AutoWidth = True
        Me.noshi_name.DropDownMaxHeight = 500
        Me.noshi_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.noshi_name.ListHeaderPane.Visible = False
        Me.noshi_name.Location = New System.Drawing.Point(533, 139)
        Me.noshi_name.Name = "noshi_name"
        Me.noshi_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton7.FlatAppearance.BorderSize = 0
        Me.noshi_name.SideButtons.Add(DropDownButton7)
        Me.noshi_name.Size = New System.Drawing.Size(129, 23)
        Border42.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle45.Border = Border42
        CellStyle45.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle45.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle45.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.noshi_name.Style = CellStyle45
        Me.noshi_name.TabIndex = 36
        '
        'RowHeaderCell2
        '
        Me.RowHeaderCell2.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.RowHeaderCell2.Location = New System.Drawing.Point(25, 1)
        Me.RowHeaderCell2.Name = "RowHeaderCell2"
        Me.RowHeaderCell2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.CurrentCell
        Me.RowHeaderCell2.ShowIndicator = False
        Me.RowHeaderCell2.Size = New System.Drawing.Size(31, 161)
        CellStyle46.BackColor = System.Drawing.Color.White
        Border43.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle46.Border = Border43
        CellStyle46.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle46.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.RowHeaderCell2.Style = CellStyle46
        Me.RowHeaderCell2.TabIndex = 99
        Me.RowHeaderCell2.UseVisualStyleBackColor = False
        Me.RowHeaderCell2.ValueFormat = "%1%"
        '
        'is_todokeKen
        '
        Me.is_todokeKen.Location = New System.Drawing.Point(1031, 17)
        Me.is_todokeKen.Name = "is_todokeKen"
        Me.is_todokeKen.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeKen.TabIndex = 101
        Me.is_todokeKen.Visible = False
        '
        'is_todokeCity
        '
        Me.is_todokeCity.Location = New System.Drawing.Point(1031, 45)
        Me.is_todokeCity.Name = "is_todokeCity"
        Me.is_todokeCity.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeCity.TabIndex = 102
        Me.is_todokeCity.Visible = False
        '
        'is_todokeTown
        '
        Me.is_todokeTown.Location = New System.Drawing.Point(1031, 70)
        Me.is_todokeTown.Name = "is_todokeTown"
        Me.is_todokeTown.Size = New System.Drawing.Size(48, 25)
        Me.is_todokeTown.TabIndex = 103
        Me.is_todokeTown.Visible = False
        '
        'keisyo
        '
        Me.keisyo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.keisyo.ListHeaderPane.Visible = False
        Me.keisyo.Location = New System.Drawing.Point(413, 24)
        Me.keisyo.Name = "keisyo"
        Me.keisyo.Selectable = False
        Me.keisyo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton8.FlatAppearance.BorderSize = 0
        Me.keisyo.SideButtons.Add(DropDownButton8)
        Me.keisyo.Size = New System.Drawing.Size(62, 23)
        CellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border44.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle47.Border = Border44
        CellStyle47.SelectionForeColor = System.Drawing.Color.Black
        Me.keisyo.Style = CellStyle47
        Me.keisyo.TabIndex = 4
        Me.keisyo.Value = "001"
        '
        'customer_name
        '
        Me.customer_name.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.customer_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.customer_name.HighlightText = True
        Me.customer_name.ListHeaderPane.Visible = False
        Me.customer_name.Location = New System.Drawing.Point(122, 24)
        Me.customer_name.MaxLength = 50
        Me.customer_name.Name = "customer_name"
        Me.customer_name.Selectable = False
        Me.customer_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton9.FlatAppearance.BorderSize = 0
        Me.customer_name.SideButtons.Add(DropDownButton9)
        Me.customer_name.Size = New System.Drawing.Size(255, 23)
        CellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border45.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle48.Border = Border45
        CellStyle48.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle48.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle48.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.customer_name.Style = CellStyle48
        Me.customer_name.TabIndex = 3
        '
        'ib_zipSearchFocus
        '
        Me.ib_zipSearchFocus.Location = New System.Drawing.Point(1272, 130)
        Me.ib_zipSearchFocus.Name = "ib_zipSearchFocus"
        Me.ib_zipSearchFocus.Size = New System.Drawing.Size(53, 21)
        Me.ib_zipSearchFocus.TabIndex = 104
        Me.ib_zipSearchFocus.Value = False
        Me.ib_zipSearchFocus.Visible = False
        '
        'customer_id
        '
        Me.customer_id.HighlightText = True
        Me.customer_id.Location = New System.Drawing.Point(122, 1)
        Me.customer_id.Name = "customer_id"
        Me.customer_id.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_id.Size = New System.Drawing.Size(50, 23)
        Border46.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle49.Border = Border46
        CellStyle49.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle49.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle49.InputScope = CType(29, GrapeCity.Win.MultiRow.InputScopeNameValue)
        CellStyle49.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.customer_id.Style = CellStyle49
        Me.customer_id.TabIndex = 0
        '
        'coolsoryo
        '
        Me.coolsoryo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        SubItem37.Value = "0"
        SubItem38.Value = "通常で配達"
        ListItem13.SubItems.AddRange(New Object() {SubItem37, SubItem38})
        SubItem39.Value = "1"
        SubItem40.Value = "冷蔵で配達"
        ListItem14.SubItems.AddRange(New Object() {SubItem39, SubItem40})
        SubItem41.Value = "2"
        SubItem42.Value = "冷凍で配達"
        ListItem15.SubItems.AddRange(New Object() {SubItem41, SubItem42})
        Me.coolsoryo.Items.Add(ListItem13)
        Me.coolsoryo.Items.Add(ListItem14)
        Me.coolsoryo.Items.Add(ListItem15)
        ListColumn3.Header.Text = "Column1"
        ListColumn3.Width = CType(0, Integer?)
        ListColumn4.AutoWidth = CType(True, Boolean?)
        ListColumn4.Header.Text = "Column2"
        Me.coolsoryo.ListColumns.Add(ListColumn3)
        Me.coolsoryo.ListColumns.Add(ListColumn4)
        Me.coolsoryo.ListHeaderPane.Visible = False
        Me.coolsoryo.Location = New System.Drawing.Point(889, 93)
        Me.coolsoryo.Name = "coolsoryo"
        Me.coolsoryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton10.FlatAppearance.BorderSize = 0
        Me.coolsoryo.SideButtons.Add(DropDownButton10)
        Me.coolsoryo.Size = New System.Drawing.Size(93, 23)
        Border47.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle50.Border = Border47
        CellStyle50.SelectionForeColor = System.Drawing.Color.Black
        CellStyle50.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.coolsoryo.Style = CellStyle50
        Me.coolsoryo.TabIndex = 32
        Me.coolsoryo.TextSubItemIndex = 1
        Me.coolsoryo.Value = "0"
        '
        'kibo_jikan
        '
        Me.kibo_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ListItem16.SubItems.AddRange(New Object() {SubItem43, SubItem44})
        SubItem45.Value = "9"
        SubItem46.Value = "午前中"
        ListItem17.SubItems.AddRange(New Object() {SubItem45, SubItem46})
        SubItem47.Value = "12"
        SubItem48.Value = "12-14時"
        ListItem18.SubItems.AddRange(New Object() {SubItem47, SubItem48})
        SubItem49.Value = "14"
        SubItem50.Value = "14-16時"
        ListItem19.SubItems.AddRange(New Object() {SubItem49, SubItem50})
        SubItem51.Value = "16"
        SubItem52.Value = "16-18時"
        ListItem20.SubItems.AddRange(New Object() {SubItem51, SubItem52})
        SubItem53.Value = "18"
        SubItem54.Value = "18-20時"
        ListItem21.SubItems.AddRange(New Object() {SubItem53, SubItem54})
        SubItem55.Value = "20"
        SubItem56.Value = "20-21時"
        ListItem22.SubItems.AddRange(New Object() {SubItem55, SubItem56})
        Me.kibo_jikan.Items.Add(ListItem16)
        Me.kibo_jikan.Items.Add(ListItem17)
        Me.kibo_jikan.Items.Add(ListItem18)
        Me.kibo_jikan.Items.Add(ListItem19)
        Me.kibo_jikan.Items.Add(ListItem20)
        Me.kibo_jikan.Items.Add(ListItem21)
        Me.kibo_jikan.Items.Add(ListItem22)
        ListColumn5.Header.Text = "Column1"
        ListColumn5.Width = CType(0, Integer?)
        ListColumn6.AutoWidth = CType(True, Boolean?)
        ListColumn6.Header.Text = "Column2"
        Me.kibo_jikan.ListColumns.Add(ListColumn5)
        Me.kibo_jikan.ListColumns.Add(ListColumn6)
        Me.kibo_jikan.ListHeaderPane.Visible = False
        Me.kibo_jikan.Location = New System.Drawing.Point(889, 70)
        Me.kibo_jikan.Name = "kibo_jikan"
        Me.kibo_jikan.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton11.FlatAppearance.BorderSize = 0
        Me.kibo_jikan.SideButtons.Add(DropDownButton11)
        Me.kibo_jikan.Size = New System.Drawing.Size(93, 23)
        Border48.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle51.Border = Border48
        CellStyle51.SelectionForeColor = System.Drawing.Color.Black
        CellStyle51.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.kibo_jikan.Style = CellStyle51
        Me.kibo_jikan.TabIndex = 29
        Me.kibo_jikan.TextSubItemIndex = 1
        '
        'syohin_id1
        '
        Me.syohin_id1.HighlightText = True
        Me.syohin_id1.Location = New System.Drawing.Point(479, 24)
        Me.syohin_id1.Name = "syohin_id1"
        Me.syohin_id1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syohin_id1.Size = New System.Drawing.Size(40, 23)
        Border49.Bottom = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        Border49.Left = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        Border49.Top = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle52.Border = Border49
        CellStyle52.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle52.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle52.TextAlign = CType(16, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.syohin_id1.Style = CellStyle52
        Me.syohin_id1.TabIndex = 13
        '
        'tipcaption
        '
        Me.tipcaption.Location = New System.Drawing.Point(1031, 93)
        Me.tipcaption.Name = "tipcaption"
        Me.tipcaption.Size = New System.Drawing.Size(48, 25)
        Me.tipcaption.TabIndex = 105
        Me.tipcaption.Visible = False
        '
        'tiptext
        '
        Me.tiptext.Location = New System.Drawing.Point(1031, 118)
        Me.tiptext.Name = "tiptext"
        Me.tiptext.Size = New System.Drawing.Size(48, 25)
        Me.tiptext.TabIndex = 106
        Me.tiptext.Visible = False
        '
        'tipcolor
        '
        Me.tipcolor.Location = New System.Drawing.Point(1088, 118)
        Me.tipcolor.Name = "tipcolor"
        Me.tipcolor.Size = New System.Drawing.Size(48, 25)
        Me.tipcolor.TabIndex = 107
        Me.tipcolor.Visible = False
        '
        'Cpriority
        '
        Me.Cpriority.Location = New System.Drawing.Point(1136, 118)
        Me.Cpriority.Name = "Cpriority"
        Me.Cpriority.Size = New System.Drawing.Size(48, 25)
        Me.Cpriority.TabIndex = 108
        Me.Cpriority.Visible = False
        '
        'cb_row
        '
        Me.cb_row.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_row.Location = New System.Drawing.Point(0, 1)
        Me.cb_row.Name = "cb_row"
        Me.cb_row.ShowIndicator = False
        Me.cb_row.Size = New System.Drawing.Size(25, 161)
        CellStyle53.BackColor = System.Drawing.Color.White
        Border50.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Black)
        CellStyle53.Border = Border50
        CellStyle53.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle53.TextAlign = CType(32, GrapeCity.Win.MultiRow.MultiRowContentAlignment)
        Me.cb_row.Style = CellStyle53
        Me.cb_row.TabIndex = 109
        Me.cb_row.UseVisualStyleBackColor = False
        Me.cb_row.Value = "届け先"
        Me.cb_row.ValueFormat = ""
        '
        'buy_detail
        '
        Me.ColumnFooters.AddRange(New GrapeCity.Win.MultiRow.ColumnFooterSection() {Me.ColumnFooterSection1})
        CellStyle54.BackColor = System.Drawing.Color.Transparent
        CellStyle54.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        Border51.Outline = New GrapeCity.Win.MultiRow.Line(CType(6, GrapeCity.Win.MultiRow.LineStyle), System.Drawing.Color.Silver)
        CellStyle54.Border = Border51
        CellStyle54.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle54.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle54.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle54.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle54.Format = ""
        CellStyle54.GradientDirection = CType(3, GrapeCity.Win.MultiRow.GradientDirection)
        CellStyle54.GradientStyle = CType(1, GrapeCity.Win.MultiRow.GradientStyle)
        CellStyle54.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle54.ImeSentenceMode = CType(1, GrapeCity.Win.MultiRow.ImeSentenceMode)
        CellStyle54.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle54.LineAdjustment = CType(1, GrapeCity.Win.MultiRow.LineAdjustment)
        CellStyle54.Margin = New System.Windows.Forms.Padding(0)
        CellStyle54.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle54.Multiline = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle54.Padding = New System.Windows.Forms.Padding(0)
        CellStyle54.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle54.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle54.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle54.TextAdjustment = CType(1, GrapeCity.Win.MultiRow.TextAdjustment)
        CellStyle54.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle54.TextAngle = 0.0!
        CellStyle54.TextEffect = CType(1, GrapeCity.Win.MultiRow.TextEffect)
        CellStyle54.TextImageRelation = CType(0, GrapeCity.Win.MultiRow.MultiRowTextImageRelation)
        CellStyle54.TextIndent = 0
        CellStyle54.TextVertical = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle54.UseCompatibleTextRendering = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle54.WordWrap = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        Me.DefaultCellStyle = CellStyle54
        Me.Height = 193
        CellStyle55.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RowsDefaultCellStyle = CellStyle55
        CellStyle56.BackColor = System.Drawing.SystemColors.Control
        CellStyle56.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle56.Border = Border52
        CellStyle56.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle56.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle56.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle56.Format = ""
        CellStyle56.GradientDirection = CType(3, GrapeCity.Win.MultiRow.GradientDirection)
        CellStyle56.GradientStyle = CType(1, GrapeCity.Win.MultiRow.GradientStyle)
        CellStyle56.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle56.ImeSentenceMode = CType(1, GrapeCity.Win.MultiRow.ImeSentenceMode)
        CellStyle56.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle56.LineAdjustment = CType(1, GrapeCity.Win.MultiRow.LineAdjustment)
        CellStyle56.Margin = New System.Windows.Forms.Padding(0)
        CellStyle56.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle56.Multiline = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle56.Padding = New System.Windows.Forms.Padding(0)
        CellStyle56.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle56.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        CellStyle56.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle56.SelectionForeColor = System.Drawing.Color.Black
        CellStyle56.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), CType(1, GrapeCity.Win.MultiRow.GradientStyle), CType(3, GrapeCity.Win.MultiRow.GradientDirection))
        CellStyle56.TextAdjustment = CType(1, GrapeCity.Win.MultiRow.TextAdjustment)
        CellStyle56.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle56.TextAngle = 0.0!
        CellStyle56.TextEffect = CType(1, GrapeCity.Win.MultiRow.TextEffect)
        CellStyle56.TextImageRelation = CType(0, GrapeCity.Win.MultiRow.MultiRowTextImageRelation)
        CellStyle56.TextIndent = 0
        CellStyle56.TextVertical = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle56.UseCompatibleTextRendering = CType(2, GrapeCity.Win.MultiRow.MultiRowTriState)
        CellStyle56.WordWrap = CType(1, GrapeCity.Win.MultiRow.MultiRowTriState)
        Me.RowsDefaultHeaderCellStyle = CellStyle56
        Me.Width = 982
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
