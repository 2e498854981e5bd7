Partial Class buy_detail_todoke
    Inherits GrapeCity.Win.MultiRow.Template

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border10 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border25 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border26 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle28 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border27 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle29 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border28 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle45 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border44 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle46 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border45 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle47 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border46 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle48 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DateYearDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField()
        Dim DateLiteralDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateMonthDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField()
        Dim DateLiteralDisplayField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateDayDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField()
        Dim DateYearField1 As GrapeCity.Win.MultiRow.InputMan.DateYearField = New GrapeCity.Win.MultiRow.InputMan.DateYearField()
        Dim DateLiteralField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateMonthField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthField = New GrapeCity.Win.MultiRow.InputMan.DateMonthField()
        Dim DateLiteralField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateDayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayField = New GrapeCity.Win.MultiRow.InputMan.DateDayField()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle30 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border29 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField1 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField1 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle31 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border30 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField2 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField2 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton8 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle32 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border31 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle33 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border32 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle34 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border33 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle35 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border34 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle36 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border35 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle37 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border36 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle38 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border37 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle39 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border38 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim MaskPatternField1 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim MaskLiteralField1 As GrapeCity.Win.MultiRow.InputMan.MaskLiteralField = New GrapeCity.Win.MultiRow.InputMan.MaskLiteralField()
        Dim MaskPatternField2 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim CellStyle40 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border39 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle41 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border40 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem1 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim ListItem2 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem1 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem3 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem2 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem4 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem3 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem5 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem4 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem6 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem5 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem7 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem6 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ItemTemplate1 As GrapeCity.Win.MultiRow.InputMan.ItemTemplate = New GrapeCity.Win.MultiRow.InputMan.ItemTemplate()
        Dim DropDownButton9 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle42 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border41 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle43 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border42 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle44 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border43 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle49 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle50 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle51 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton12 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle52 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border47 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton13 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle53 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border48 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton14 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle54 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border49 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton15 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle55 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border50 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton16 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle56 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border51 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle57 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border52 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem12 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem13 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem14 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem13 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem15 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem16 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem14 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem17 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem18 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn1 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn2 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton17 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle58 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border53 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim ListItem15 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem19 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem20 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem16 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem21 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem22 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem17 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem23 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem24 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem18 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem25 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem26 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem19 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem27 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem28 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem20 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem29 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem30 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListItem21 As GrapeCity.Win.MultiRow.InputMan.ListItem = New GrapeCity.Win.MultiRow.InputMan.ListItem()
        Dim SubItem31 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim SubItem32 As GrapeCity.Win.MultiRow.InputMan.SubItem = New GrapeCity.Win.MultiRow.InputMan.SubItem()
        Dim ListColumn3 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim ListColumn4 As GrapeCity.Win.MultiRow.InputMan.ListColumn = New GrapeCity.Win.MultiRow.InputMan.ListColumn()
        Dim DropDownButton18 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle59 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border54 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle60 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border55 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle61 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border56 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton19 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle62 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border57 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle63 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle64 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle65 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle66 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle67 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border58 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle68 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle69 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border59 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Me.cb_cust = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_new = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_tel = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_search = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell2 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.cb_name = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell3 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell4 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell5 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell6 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell7 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell8 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell9 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell10 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell11 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell13 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell15 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.print_flg = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.cb_zip = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_kibo = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_jikan = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.ColumnFooterSection1 = New GrapeCity.Win.MultiRow.ColumnFooterSection()
        Me.haitatsu_kibo_dt = New GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell(False)
        Me.print_su = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.print_su_koguti = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.is_okurijo = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_koguti = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_Noshi = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_juryo1 = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.is_juryo2 = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.is_juryo3 = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.is_soryoGroup1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_soryoGroup2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_soryoGroup3 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_kumi1 = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.is_kumi2 = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.is_kumi3 = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.row_no = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.ib_iraidou = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.customer_add2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_add3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_add1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_name2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_tel = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_keitai = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_fax = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_zip = New GrapeCity.Win.MultiRow.InputMan.GcMaskCell(False)
        Me.tel4 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.yprisize = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.LabelCell23 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell24 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.ib_Newcust_mode = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.syo_flg1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syo_flg2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syo_flg3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tekiyo_cd = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.denname = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.noshi_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.is_todokeKen = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_todokeCity = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_todokeTown = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.keisyo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.customer_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.ib_zipSearchFocus = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.customer_id = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.coolsoryo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.kibo_jikan = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.tipcaption = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tiptext = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tipcolor = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.Cpriority = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.cb_row = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.LabelCell12 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.soryo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.cb_calender = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_yotei = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_yoyaku = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_mail = New GrapeCity.Win.MultiRow.ButtonCell()
        CType(Me.yprisize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tekiyo_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.denname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noshi_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.coolsoryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kibo_jikan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.soryo, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Row
        '
        Me.Row.Cells.Add(Me.customer_id)
        Me.Row.Cells.Add(Me.cb_new)
        Me.Row.Cells.Add(Me.cb_tel)
        Me.Row.Cells.Add(Me.customer_tel)
        Me.Row.Cells.Add(Me.cb_search)
        Me.Row.Cells.Add(Me.LabelCell1)
        Me.Row.Cells.Add(Me.LabelCell3)
        Me.Row.Cells.Add(Me.LabelCell4)
        Me.Row.Cells.Add(Me.LabelCell6)
        Me.Row.Cells.Add(Me.customer_zip)
        Me.Row.Cells.Add(Me.customer_name2)
        Me.Row.Cells.Add(Me.LabelCell9)
        Me.Row.Cells.Add(Me.LabelCell10)
        Me.Row.Cells.Add(Me.LabelCell11)
        Me.Row.Cells.Add(Me.LabelCell13)
        Me.Row.Cells.Add(Me.print_su)
        Me.Row.Cells.Add(Me.print_su_koguti)
        Me.Row.Cells.Add(Me.LabelCell15)
        Me.Row.Cells.Add(Me.haitatsu_kibo_dt)
        Me.Row.Cells.Add(Me.kibo_jikan)
        Me.Row.Cells.Add(Me.coolsoryo)
        Me.Row.Cells.Add(Me.print_flg)
        Me.Row.Cells.Add(Me.cb_zip)
        Me.Row.Cells.Add(Me.is_okurijo)
        Me.Row.Cells.Add(Me.is_koguti)
        Me.Row.Cells.Add(Me.is_Noshi)
        Me.Row.Cells.Add(Me.is_juryo1)
        Me.Row.Cells.Add(Me.is_juryo2)
        Me.Row.Cells.Add(Me.is_juryo3)
        Me.Row.Cells.Add(Me.is_soryoGroup1)
        Me.Row.Cells.Add(Me.is_soryoGroup2)
        Me.Row.Cells.Add(Me.is_soryoGroup3)
        Me.Row.Cells.Add(Me.is_kumi1)
        Me.Row.Cells.Add(Me.is_kumi2)
        Me.Row.Cells.Add(Me.is_kumi3)
        Me.Row.Cells.Add(Me.row_no)
        Me.Row.Cells.Add(Me.ib_iraidou)
        Me.Row.Cells.Add(Me.LabelCell23)
        Me.Row.Cells.Add(Me.cb_kibo)
        Me.Row.Cells.Add(Me.LabelCell24)
        Me.Row.Cells.Add(Me.cb_jikan)
        Me.Row.Cells.Add(Me.ib_Newcust_mode)
        Me.Row.Cells.Add(Me.tekiyo_cd)
        Me.Row.Cells.Add(Me.syo_flg1)
        Me.Row.Cells.Add(Me.syo_flg2)
        Me.Row.Cells.Add(Me.syo_flg3)
        Me.Row.Cells.Add(Me.denname)
        Me.Row.Cells.Add(Me.noshi_name)
        Me.Row.Cells.Add(Me.cb_cust)
        Me.Row.Cells.Add(Me.cb_name)
        Me.Row.Cells.Add(Me.tel4)
        Me.Row.Cells.Add(Me.customer_add1)
        Me.Row.Cells.Add(Me.customer_add2)
        Me.Row.Cells.Add(Me.customer_add3)
        Me.Row.Cells.Add(Me.LabelCell5)
        Me.Row.Cells.Add(Me.LabelCell7)
        Me.Row.Cells.Add(Me.customer_keitai)
        Me.Row.Cells.Add(Me.customer_fax)
        Me.Row.Cells.Add(Me.LabelCell8)
        Me.Row.Cells.Add(Me.yprisize)
        Me.Row.Cells.Add(Me.is_todokeKen)
        Me.Row.Cells.Add(Me.is_todokeCity)
        Me.Row.Cells.Add(Me.is_todokeTown)
        Me.Row.Cells.Add(Me.keisyo)
        Me.Row.Cells.Add(Me.customer_name)
        Me.Row.Cells.Add(Me.ib_zipSearchFocus)
        Me.Row.Cells.Add(Me.tipcaption)
        Me.Row.Cells.Add(Me.tiptext)
        Me.Row.Cells.Add(Me.tipcolor)
        Me.Row.Cells.Add(Me.Cpriority)
        Me.Row.Cells.Add(Me.cb_row)
        Me.Row.Cells.Add(Me.LabelCell2)
        Me.Row.Cells.Add(Me.LabelCell12)
        Me.Row.Cells.Add(Me.soryo)
        Me.Row.Cells.Add(Me.cb_calender)
        Me.Row.Cells.Add(Me.cb_yotei)
        Me.Row.Cells.Add(Me.cb_yoyaku)
        Me.Row.Cells.Add(Me.cb_mail)
        Me.Row.Height = 165
        Me.Row.Width = 982
        '
        'cb_cust
        '
        Me.cb_cust.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_cust.Location = New System.Drawing.Point(25, 1)
        Me.cb_cust.Name = "cb_cust"
        Me.cb_cust.Size = New System.Drawing.Size(65, 22)
        CellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Border5.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border5.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle2.Border = Border5
        CellStyle2.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle2.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle2.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_cust.Style = CellStyle2
        Me.cb_cust.TabIndex = 1
        Me.cb_cust.TabStop = False
        Me.cb_cust.UseVisualStyleBackColor = False
        Me.cb_cust.Value = "顧客番号"
        '
        'cb_new
        '
        Me.cb_new.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_new.Location = New System.Drawing.Point(140, 1)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(44, 22)
        CellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border4.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border4.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle4.Border = Border4
        CellStyle4.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle4.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle4.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_new.Style = CellStyle4
        Me.cb_new.TabIndex = 3
        Me.cb_new.TabStop = False
        Me.cb_new.UseVisualStyleBackColor = False
        Me.cb_new.Value = "新規"
        '
        'cb_tel
        '
        Me.cb_tel.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_tel.Location = New System.Drawing.Point(185, 1)
        Me.cb_tel.Name = "cb_tel"
        Me.cb_tel.Size = New System.Drawing.Size(45, 22)
        CellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border7.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border7.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle7.Border = Border7
        CellStyle7.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle7.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle7.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_tel.Style = CellStyle7
        Me.cb_tel.TabIndex = 4
        Me.cb_tel.TabStop = False
        Me.cb_tel.UseVisualStyleBackColor = False
        Me.cb_tel.Value = "電話"
        '
        'cb_search
        '
        Me.cb_search.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_search.Location = New System.Drawing.Point(366, 1)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(78, 22)
        CellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border9.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border9.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border9.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle9.Border = Border9
        CellStyle9.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle9.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle9.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_search.Style = CellStyle9
        Me.cb_search.TabIndex = 7
        Me.cb_search.TabStop = False
        Me.cb_search.UseVisualStyleBackColor = False
        Me.cb_search.Value = "お客様検索"
        '
        'LabelCell1
        '
        Me.LabelCell1.Location = New System.Drawing.Point(25, 70)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Selectable = False
        Me.LabelCell1.Size = New System.Drawing.Size(66, 23)
        CellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border10.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle10.Border = Border10
        CellStyle10.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle10.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell1.Style = CellStyle10
        Me.LabelCell1.TabIndex = 9
        Me.LabelCell1.Value = "郵便番号"
        '
        'LabelCell2
        '
        Me.LabelCell2.Location = New System.Drawing.Point(25, 47)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Selectable = False
        Me.LabelCell2.Size = New System.Drawing.Size(66, 23)
        CellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border12.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle12.Border = Border12
        CellStyle12.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle12.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle12.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell2.Style = CellStyle12
        Me.LabelCell2.TabIndex = 10
        Me.LabelCell2.Value = "会社"
        '
        'cb_name
        '
        Me.cb_name.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_name.Location = New System.Drawing.Point(24, 24)
        Me.cb_name.Name = "cb_name"
        Me.cb_name.Size = New System.Drawing.Size(66, 22)
        CellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border13.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border13.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle14.Border = Border13
        CellStyle14.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle14.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_name.Style = CellStyle14
        Me.cb_name.TabIndex = 11
        Me.cb_name.TabStop = False
        Me.cb_name.UseVisualStyleBackColor = False
        Me.cb_name.Value = "氏名"
        '
        'LabelCell3
        '
        Me.LabelCell3.Location = New System.Drawing.Point(161, 70)
        Me.LabelCell3.Name = "LabelCell3"
        Me.LabelCell3.Selectable = False
        Me.LabelCell3.Size = New System.Drawing.Size(77, 23)
        CellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border14.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle15.Border = Border14
        CellStyle15.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle15.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle15.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell3.Style = CellStyle15
        Me.LabelCell3.TabIndex = 12
        Me.LabelCell3.Value = "都道府県"
        '
        'LabelCell4
        '
        Me.LabelCell4.Location = New System.Drawing.Point(25, 93)
        Me.LabelCell4.Name = "LabelCell4"
        Me.LabelCell4.Selectable = False
        Me.LabelCell4.Size = New System.Drawing.Size(66, 46)
        CellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border16.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle17.Border = Border16
        CellStyle17.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle17.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell4.Style = CellStyle17
        Me.LabelCell4.TabIndex = 13
        Me.LabelCell4.Value = "住所"
        '
        'LabelCell5
        '
        Me.LabelCell5.Location = New System.Drawing.Point(25, 139)
        Me.LabelCell5.Name = "LabelCell5"
        Me.LabelCell5.Selectable = False
        Me.LabelCell5.Size = New System.Drawing.Size(66, 23)
        CellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border17.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle18.Border = Border17
        CellStyle18.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle18.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle18.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell5.Style = CellStyle18
        Me.LabelCell5.TabIndex = 16
        Me.LabelCell5.Value = "ＦＡＸ"
        '
        'LabelCell6
        '
        Me.LabelCell6.Location = New System.Drawing.Point(346, 24)
        Me.LabelCell6.Name = "LabelCell6"
        Me.LabelCell6.Selectable = False
        Me.LabelCell6.Size = New System.Drawing.Size(36, 23)
        CellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border19.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle20.Border = Border19
        CellStyle20.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle20.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle20.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell6.Style = CellStyle20
        Me.LabelCell6.TabIndex = 17
        Me.LabelCell6.Value = "敬称"
        '
        'LabelCell7
        '
        Me.LabelCell7.Location = New System.Drawing.Point(190, 139)
        Me.LabelCell7.Name = "LabelCell7"
        Me.LabelCell7.Selectable = False
        Me.LabelCell7.Size = New System.Drawing.Size(41, 23)
        CellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border20.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle21.Border = Border20
        CellStyle21.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle21.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle21.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle21.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell7.Style = CellStyle21
        Me.LabelCell7.TabIndex = 18
        Me.LabelCell7.Value = "携帯"
        '
        'LabelCell8
        '
        Me.LabelCell8.Location = New System.Drawing.Point(710, 139)
        Me.LabelCell8.Name = "LabelCell8"
        Me.LabelCell8.Selectable = False
        Me.LabelCell8.Size = New System.Drawing.Size(41, 23)
        CellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border22.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle23.Border = Border22
        CellStyle23.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle23.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle23.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell8.Style = CellStyle23
        Me.LabelCell8.TabIndex = 23
        Me.LabelCell8.Value = "サイズ"
        '
        'LabelCell9
        '
        Me.LabelCell9.Location = New System.Drawing.Point(448, 116)
        Me.LabelCell9.Name = "LabelCell9"
        Me.LabelCell9.Selectable = False
        Me.LabelCell9.Size = New System.Drawing.Size(79, 23)
        CellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border23.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle24.Border = Border23
        CellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle24.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle24.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle24.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell9.Style = CellStyle24
        Me.LabelCell9.TabIndex = 37
        Me.LabelCell9.Value = "送り状種類"
        '
        'LabelCell10
        '
        Me.LabelCell10.Location = New System.Drawing.Point(448, 139)
        Me.LabelCell10.Name = "LabelCell10"
        Me.LabelCell10.Selectable = False
        Me.LabelCell10.Size = New System.Drawing.Size(79, 23)
        CellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border25.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle26.Border = Border25
        CellStyle26.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle26.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle26.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell10.Style = CellStyle26
        Me.LabelCell10.TabIndex = 38
        Me.LabelCell10.Value = "印刷枚数"
        '
        'LabelCell11
        '
        Me.LabelCell11.Location = New System.Drawing.Point(448, 24)
        Me.LabelCell11.Name = "LabelCell11"
        Me.LabelCell11.Selectable = False
        Me.LabelCell11.Size = New System.Drawing.Size(54, 23)
        CellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border26.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle27.Border = Border26
        CellStyle27.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle27.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle27.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle27.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell11.Style = CellStyle27
        Me.LabelCell11.TabIndex = 39
        Me.LabelCell11.Value = "のし"
        '
        'LabelCell13
        '
        Me.LabelCell13.Location = New System.Drawing.Point(584, 139)
        Me.LabelCell13.Name = "LabelCell13"
        Me.LabelCell13.Selectable = False
        Me.LabelCell13.Size = New System.Drawing.Size(65, 23)
        CellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border27.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle28.Border = Border27
        CellStyle28.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle28.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle28.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle28.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell13.Style = CellStyle28
        Me.LabelCell13.TabIndex = 52
        Me.LabelCell13.Value = "複数口数"
        '
        'LabelCell15
        '
        Me.LabelCell15.Location = New System.Drawing.Point(448, 1)
        Me.LabelCell15.Name = "LabelCell15"
        Me.LabelCell15.Selectable = False
        Me.LabelCell15.Size = New System.Drawing.Size(42, 23)
        CellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border28.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle29.Border = Border28
        CellStyle29.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle29.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle29.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle29.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell15.Style = CellStyle29
        Me.LabelCell15.TabIndex = 59
        Me.LabelCell15.Value = "摘要"
        '
        'print_flg
        '
        Me.print_flg.Location = New System.Drawing.Point(689, 47)
        Me.print_flg.Name = "print_flg"
        Me.print_flg.Size = New System.Drawing.Size(93, 23)
        Border44.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle45.Border = Border44
        CellStyle45.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle45.SelectionForeColor = System.Drawing.Color.Black
        Me.print_flg.Style = CellStyle45
        Me.print_flg.TabIndex = 35
        Me.print_flg.Text = "送り状印刷済"
        '
        'cb_zip
        '
        Me.cb_zip.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_zip.Location = New System.Drawing.Point(330, 70)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(114, 22)
        CellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border45.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border45.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border45.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle46.Border = Border45
        CellStyle46.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle46.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle46.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle46.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle46.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_zip.Style = CellStyle46
        Me.cb_zip.TabIndex = 71
        Me.cb_zip.TabStop = False
        Me.cb_zip.UseVisualStyleBackColor = False
        Me.cb_zip.Value = "逆引き検索"
        '
        'cb_kibo
        '
        Me.cb_kibo.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_kibo.Location = New System.Drawing.Point(448, 47)
        Me.cb_kibo.Name = "cb_kibo"
        Me.cb_kibo.Size = New System.Drawing.Size(93, 22)
        CellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border46.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border46.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border46.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle47.Border = Border46
        CellStyle47.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle47.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle47.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle47.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle47.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_kibo.Style = CellStyle47
        Me.cb_kibo.TabIndex = 72
        Me.cb_kibo.TabStop = False
        Me.cb_kibo.UseVisualStyleBackColor = False
        Me.cb_kibo.Value = "配達希望日"
        Me.cb_kibo.Visible = False
        '
        'cb_jikan
        '
        Me.cb_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_jikan.Location = New System.Drawing.Point(448, 70)
        Me.cb_jikan.Name = "cb_jikan"
        Me.cb_jikan.Size = New System.Drawing.Size(93, 22)
        CellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border21.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border21.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        Border21.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle48.Border = Border21
        CellStyle48.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle48.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle48.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle48.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle48.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_jikan.Style = CellStyle48
        Me.cb_jikan.TabIndex = 73
        Me.cb_jikan.TabStop = False
        Me.cb_jikan.UseVisualStyleBackColor = False
        Me.cb_jikan.Value = "配達希望時間"
        Me.cb_jikan.Visible = False
        '
        'ColumnFooterSection1
        '
        Me.ColumnFooterSection1.BackColor = System.Drawing.Color.White
        Me.ColumnFooterSection1.Height = 1
        Me.ColumnFooterSection1.Name = "ColumnFooterSection1"
        Me.ColumnFooterSection1.Width = 982
        '
        'haitatsu_kibo_dt
        '
        DateYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField1.Text = "/"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField2.Text = "/"
        DateDayDisplayField1.ShowLeadingZero = True
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateYearDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateMonthDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField2)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateDayDisplayField1)
        Me.haitatsu_kibo_dt.DropDownPicker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "/"
        DateLiteralField2.Text = "/"
        Me.haitatsu_kibo_dt.Fields.Add(DateYearField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateMonthField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField2)
        Me.haitatsu_kibo_dt.Fields.Add(DateDayField1)
        Me.haitatsu_kibo_dt.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.haitatsu_kibo_dt.Location = New System.Drawing.Point(541, 47)
        Me.haitatsu_kibo_dt.Name = "haitatsu_kibo_dt"
        Me.haitatsu_kibo_dt.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F5, "SetNow"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.haitatsu_kibo_dt.SideButtons.Add(DropDownButton6)
        Me.haitatsu_kibo_dt.Size = New System.Drawing.Size(93, 23)
        Border29.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle30.Border = Border29
        CellStyle30.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle30.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle30.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle30.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.haitatsu_kibo_dt.Style = CellStyle30
        Me.haitatsu_kibo_dt.TabIndex = 28
        '
        'print_su
        '
        NumberIntegerPartDisplayField1.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.DisplayFields.Add(NumberSignDisplayField1)
        Me.print_su.DisplayFields.Add(NumberIntegerPartDisplayField1)
        Me.print_su.Fields.DecimalPart.MaxDigits = 0
        Me.print_su.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.Fields.IntegerPart.MaxDigits = 9
        Me.print_su.Fields.IntegerPart.MinDigits = 1
        Me.print_su.HighlightText = True
        Me.print_su.Location = New System.Drawing.Point(527, 139)
        Me.print_su.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.print_su.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.print_su.Name = "print_su"
        Me.print_su.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.print_su.SideButtons.Add(DropDownButton7)
        Me.print_su.Size = New System.Drawing.Size(57, 23)
        Me.print_su.Spin.AllowSpin = False
        Border30.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle31.Border = Border30
        CellStyle31.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle31.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle31.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle31.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.print_su.Style = CellStyle31
        Me.print_su.TabIndex = 33
        Me.print_su.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'print_su_koguti
        '
        NumberIntegerPartDisplayField2.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su_koguti.DisplayFields.Add(NumberSignDisplayField2)
        Me.print_su_koguti.DisplayFields.Add(NumberIntegerPartDisplayField2)
        Me.print_su_koguti.Fields.DecimalPart.MaxDigits = 0
        Me.print_su_koguti.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su_koguti.Fields.IntegerPart.MaxDigits = 9
        Me.print_su_koguti.Fields.IntegerPart.MinDigits = 1
        Me.print_su_koguti.HighlightText = True
        Me.print_su_koguti.Location = New System.Drawing.Point(649, 139)
        Me.print_su_koguti.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.print_su_koguti.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.print_su_koguti.Name = "print_su_koguti"
        Me.print_su_koguti.Selectable = False
        Me.print_su_koguti.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.print_su_koguti.SideButtons.Add(DropDownButton8)
        Me.print_su_koguti.Size = New System.Drawing.Size(61, 23)
        CellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border31.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle32.Border = Border31
        CellStyle32.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle32.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle32.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle32.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.print_su_koguti.Style = CellStyle32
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
        Me.is_kumi1.Value = False
        Me.is_kumi1.Visible = False
        '
        'is_kumi2
        '
        Me.is_kumi2.Location = New System.Drawing.Point(1263, 42)
        Me.is_kumi2.Name = "is_kumi2"
        Me.is_kumi2.Size = New System.Drawing.Size(53, 21)
        Me.is_kumi2.TabIndex = 88
        Me.is_kumi2.Value = False
        Me.is_kumi2.Visible = False
        '
        'is_kumi3
        '
        Me.is_kumi3.Location = New System.Drawing.Point(1263, 61)
        Me.is_kumi3.Name = "is_kumi3"
        Me.is_kumi3.Size = New System.Drawing.Size(53, 21)
        Me.is_kumi3.TabIndex = 89
        Me.is_kumi3.Value = False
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
        Me.ib_iraidou.Value = False
        Me.ib_iraidou.Visible = False
        '
        'customer_add2
        '
        Me.customer_add2.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add2.AutoComplete.HighlightMatchedText = True
        Me.customer_add2.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add2.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add2.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add2.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.customer_add2.DropDown.AllowDrop = False
        Me.customer_add2.HighlightText = True
        Me.customer_add2.Location = New System.Drawing.Point(91, 93)
        Me.customer_add2.Name = "customer_add2"
        Me.customer_add2.Selectable = False
        Me.customer_add2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add2.Size = New System.Drawing.Size(353, 23)
        CellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border32.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle33.Border = Border32
        CellStyle33.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle33.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle33.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle33.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add2.Style = CellStyle33
        Me.customer_add2.TabIndex = 8
        '
        'customer_add3
        '
        Me.customer_add3.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add3.AutoComplete.HighlightMatchedText = True
        Me.customer_add3.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add3.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add3.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add3.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.customer_add3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.customer_add3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.customer_add3.DropDown.AllowDrop = False
        Me.customer_add3.HighlightText = True
        Me.customer_add3.Location = New System.Drawing.Point(91, 116)
        Me.customer_add3.Name = "customer_add3"
        Me.customer_add3.Selectable = False
        Me.customer_add3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add3.Size = New System.Drawing.Size(353, 23)
        CellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border33.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle34.Border = Border33
        CellStyle34.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle34.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle34.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle34.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add3.Style = CellStyle34
        Me.customer_add3.TabIndex = 9
        '
        'customer_add1
        '
        Me.customer_add1.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add1.AutoComplete.HighlightMatchedText = True
        Me.customer_add1.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.customer_add1.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.customer_add1.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.customer_add1.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.customer_add1.DropDown.AllowDrop = False
        Me.customer_add1.HighlightText = True
        Me.customer_add1.Location = New System.Drawing.Point(238, 70)
        Me.customer_add1.Name = "customer_add1"
        Me.customer_add1.Selectable = False
        Me.customer_add1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add1.Size = New System.Drawing.Size(92, 23)
        CellStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border34.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle35.Border = Border34
        CellStyle35.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle35.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle35.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle35.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add1.Style = CellStyle35
        Me.customer_add1.TabIndex = 7
        '
        'customer_name2
        '
        Me.customer_name2.DropDown.AllowDrop = False
        Me.customer_name2.HighlightText = True
        Me.customer_name2.Location = New System.Drawing.Point(91, 47)
        Me.customer_name2.Name = "customer_name2"
        Me.customer_name2.Selectable = False
        Me.customer_name2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_name2.Size = New System.Drawing.Size(353, 23)
        CellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border35.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle36.Border = Border35
        CellStyle36.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle36.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle36.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle36.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_name2.Style = CellStyle36
        Me.customer_name2.TabIndex = 5
        '
        'customer_tel
        '
        Me.customer_tel.HighlightText = True
        Me.customer_tel.Location = New System.Drawing.Point(231, 1)
        Me.customer_tel.Name = "customer_tel"
        Me.customer_tel.Selectable = False
        Me.customer_tel.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_tel.Size = New System.Drawing.Size(99, 23)
        CellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border36.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle37.Border = Border36
        CellStyle37.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle37.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle37.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle37.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_tel.Style = CellStyle37
        Me.customer_tel.TabIndex = 1
        '
        'customer_keitai
        '
        Me.customer_keitai.DropDown.AllowDrop = False
        Me.customer_keitai.HighlightText = True
        Me.customer_keitai.Location = New System.Drawing.Point(231, 139)
        Me.customer_keitai.Name = "customer_keitai"
        Me.customer_keitai.Selectable = False
        Me.customer_keitai.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_keitai.Size = New System.Drawing.Size(99, 23)
        CellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border37.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle38.Border = Border37
        CellStyle38.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle38.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle38.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle38.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_keitai.Style = CellStyle38
        Me.customer_keitai.TabIndex = 11
        '
        'customer_fax
        '
        Me.customer_fax.DropDown.AllowDrop = False
        Me.customer_fax.HighlightText = True
        Me.customer_fax.Location = New System.Drawing.Point(91, 139)
        Me.customer_fax.Name = "customer_fax"
        Me.customer_fax.Selectable = False
        Me.customer_fax.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_fax.Size = New System.Drawing.Size(99, 23)
        CellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border38.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle39.Border = Border38
        CellStyle39.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle39.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle39.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle39.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_fax.Style = CellStyle39
        Me.customer_fax.TabIndex = 10
        '
        'customer_zip
        '
        MaskPatternField1.MaxLength = 3
        MaskPatternField1.MinLength = 3
        MaskPatternField1.Pattern = "\D"
        MaskLiteralField1.Text = "-"
        MaskPatternField2.MaxLength = 4
        MaskPatternField2.MinLength = 4
        MaskPatternField2.Pattern = "\D"
        Me.customer_zip.Fields.Add(MaskPatternField1)
        Me.customer_zip.Fields.Add(MaskLiteralField1)
        Me.customer_zip.Fields.Add(MaskPatternField2)
        Me.customer_zip.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.customer_zip.Location = New System.Drawing.Point(91, 70)
        Me.customer_zip.Name = "customer_zip"
        Me.customer_zip.Selectable = False
        Me.customer_zip.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.customer_zip.Size = New System.Drawing.Size(70, 23)
        CellStyle40.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border39.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle40.Border = Border39
        CellStyle40.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle40.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle40.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle40.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_zip.Style = CellStyle40
        Me.customer_zip.TabIndex = 6
        '
        'tel4
        '
        Me.tel4.HighlightText = True
        Me.tel4.Location = New System.Drawing.Point(329, 1)
        Me.tel4.Name = "tel4"
        Me.tel4.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.tel4.Size = New System.Drawing.Size(37, 23)
        CellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border40.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle41.Border = Border40
        CellStyle41.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle41.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle41.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle41.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.tel4.Style = CellStyle41
        Me.tel4.TabIndex = 2
        '
        'yprisize
        '
        Me.yprisize.DropDown.AllowResize = False
        Me.yprisize.DropDown.AutoDropDown = True
        Me.yprisize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        SubItem1.Value = "60"
        ListItem2.SubItems.AddRange(New Object() {SubItem1})
        SubItem2.Value = "80"
        ListItem3.SubItems.AddRange(New Object() {SubItem2})
        SubItem3.Value = "100"
        ListItem4.SubItems.AddRange(New Object() {SubItem3})
        SubItem4.Value = "120"
        ListItem5.SubItems.AddRange(New Object() {SubItem4})
        SubItem5.Value = "140"
        ListItem6.SubItems.AddRange(New Object() {SubItem5})
        SubItem6.Value = "160"
        ListItem7.SubItems.AddRange(New Object() {SubItem6})
        Me.yprisize.Items.Add(ListItem1)
        Me.yprisize.Items.Add(ListItem2)
        Me.yprisize.Items.Add(ListItem3)
        Me.yprisize.Items.Add(ListItem4)
        Me.yprisize.Items.Add(ListItem5)
        Me.yprisize.Items.Add(ListItem6)
        Me.yprisize.Items.Add(ListItem7)
        Me.yprisize.ListHeaderPane.Visible = False
        ItemTemplate1.BackColor = System.Drawing.Color.Empty
        ItemTemplate1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.yprisize.ListItemTemplates.Add(ItemTemplate1)
        Me.yprisize.Location = New System.Drawing.Point(751, 139)
        Me.yprisize.Name = "yprisize"
        Me.yprisize.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton9.FlatAppearance.BorderSize = 0
        Me.yprisize.SideButtons.Add(DropDownButton9)
        Me.yprisize.Size = New System.Drawing.Size(73, 23)
        Border41.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle42.Border = Border41
        CellStyle42.SelectionForeColor = System.Drawing.Color.Black
        Me.yprisize.Style = CellStyle42
        Me.yprisize.TabIndex = 12
        '
        'LabelCell23
        '
        Me.LabelCell23.Location = New System.Drawing.Point(448, 47)
        Me.LabelCell23.Name = "LabelCell23"
        Me.LabelCell23.Selectable = False
        Me.LabelCell23.Size = New System.Drawing.Size(93, 23)
        CellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border42.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle43.Border = Border42
        CellStyle43.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle43.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle43.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle43.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell23.Style = CellStyle43
        Me.LabelCell23.TabIndex = 93
        Me.LabelCell23.Value = "配達希望日"
        '
        'LabelCell24
        '
        Me.LabelCell24.Location = New System.Drawing.Point(448, 70)
        Me.LabelCell24.Name = "LabelCell24"
        Me.LabelCell24.Selectable = False
        Me.LabelCell24.Size = New System.Drawing.Size(93, 23)
        CellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border43.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle44.Border = Border43
        CellStyle44.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle44.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle44.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle44.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell24.Style = CellStyle44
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
        CellStyle49.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg1.Style = CellStyle49
        Me.syo_flg1.TabIndex = 96
        Me.syo_flg1.Visible = False
        '
        'syo_flg2
        '
        Me.syo_flg2.Location = New System.Drawing.Point(1316, 44)
        Me.syo_flg2.Name = "syo_flg2"
        Me.syo_flg2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syo_flg2.Size = New System.Drawing.Size(53, 21)
        CellStyle50.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg2.Style = CellStyle50
        Me.syo_flg2.TabIndex = 97
        Me.syo_flg2.Visible = False
        '
        'syo_flg3
        '
        Me.syo_flg3.Location = New System.Drawing.Point(1316, 63)
        Me.syo_flg3.Name = "syo_flg3"
        Me.syo_flg3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.syo_flg3.Size = New System.Drawing.Size(53, 21)
        CellStyle51.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.syo_flg3.Style = CellStyle51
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
        Me.tekiyo_cd.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.tekiyo_cd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tekiyo_cd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tekiyo_cd.DropDown.AutoDropDown = True
        Me.tekiyo_cd.DropDown.AutoWidth = True
        Me.tekiyo_cd.DropDownMaxHeight = 500
        Me.tekiyo_cd.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.tekiyo_cd.ListHeaderPane.Visible = False
        Me.tekiyo_cd.Location = New System.Drawing.Point(490, 1)
        Me.tekiyo_cd.Name = "tekiyo_cd"
        Me.tekiyo_cd.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.tekiyo_cd.SideButtons.Add(DropDownButton12)
        Me.tekiyo_cd.Size = New System.Drawing.Size(278, 23)
        Border47.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle52.Border = Border47
        CellStyle52.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle52.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle52.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.tekiyo_cd.Style = CellStyle52
        Me.tekiyo_cd.TabIndex = 37
        '
        'denname
        '
        Me.denname.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightMatchedText = True
        Me.denname.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.denname.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.denname.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.denname.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.denname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.denname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.denname.DropDown.AutoDropDown = True
        Me.denname.DropDown.AutoWidth = True
        Me.denname.DropDownMaxHeight = 300
        Me.denname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.denname.ListHeaderPane.Visible = False
        Me.denname.Location = New System.Drawing.Point(527, 116)
        Me.denname.Name = "denname"
        Me.denname.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton13.FlatAppearance.BorderSize = 0
        Me.denname.SideButtons.Add(DropDownButton13)
        Me.denname.Size = New System.Drawing.Size(297, 23)
        Border48.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle53.Border = Border48
        CellStyle53.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle53.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle53.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.denname.Style = CellStyle53
        Me.denname.TabIndex = 30
        '
        'noshi_name
        '
        Me.noshi_name.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightMatchedText = True
        Me.noshi_name.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.noshi_name.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noshi_name.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.noshi_name.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.noshi_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.noshi_name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.noshi_name.DropDown.AutoDropDown = True
        Me.noshi_name.DropDown.AutoWidth = True
        Me.noshi_name.DropDownMaxHeight = 500
        Me.noshi_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.noshi_name.ListHeaderPane.Visible = False
        Me.noshi_name.Location = New System.Drawing.Point(502, 24)
        Me.noshi_name.Name = "noshi_name"
        Me.noshi_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton14.FlatAppearance.BorderSize = 0
        Me.noshi_name.SideButtons.Add(DropDownButton14)
        Me.noshi_name.Size = New System.Drawing.Size(129, 23)
        Border49.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle54.Border = Border49
        CellStyle54.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle54.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle54.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.noshi_name.Style = CellStyle54
        Me.noshi_name.TabIndex = 36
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
        Me.keisyo.Location = New System.Drawing.Point(382, 24)
        Me.keisyo.Name = "keisyo"
        Me.keisyo.Selectable = False
        Me.keisyo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton15.FlatAppearance.BorderSize = 0
        Me.keisyo.SideButtons.Add(DropDownButton15)
        Me.keisyo.Size = New System.Drawing.Size(62, 23)
        CellStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border50.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle55.Border = Border50
        CellStyle55.SelectionForeColor = System.Drawing.Color.Black
        Me.keisyo.Style = CellStyle55
        Me.keisyo.TabIndex = 4
        Me.keisyo.Value = "001"
        '
        'customer_name
        '
        Me.customer_name.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.customer_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.customer_name.HighlightText = True
        Me.customer_name.ListHeaderPane.Visible = False
        Me.customer_name.Location = New System.Drawing.Point(91, 24)
        Me.customer_name.MaxLength = 50
        Me.customer_name.Name = "customer_name"
        Me.customer_name.Selectable = False
        Me.customer_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton16.FlatAppearance.BorderSize = 0
        Me.customer_name.SideButtons.Add(DropDownButton16)
        Me.customer_name.Size = New System.Drawing.Size(255, 23)
        CellStyle56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border51.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle56.Border = Border51
        CellStyle56.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle56.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle56.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle56.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_name.Style = CellStyle56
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
        Me.customer_id.Location = New System.Drawing.Point(91, 1)
        Me.customer_id.Name = "customer_id"
        Me.customer_id.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_id.Size = New System.Drawing.Size(50, 23)
        Border52.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle57.Border = Border52
        CellStyle57.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle57.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle57.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle57.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_id.Style = CellStyle57
        Me.customer_id.TabIndex = 0
        '
        'coolsoryo
        '
        Me.coolsoryo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        SubItem13.Value = "0"
        SubItem14.Value = "通常で配達"
        ListItem12.SubItems.AddRange(New Object() {SubItem13, SubItem14})
        SubItem15.Value = "1"
        SubItem16.Value = "冷蔵で配達"
        ListItem13.SubItems.AddRange(New Object() {SubItem15, SubItem16})
        SubItem17.Value = "2"
        SubItem18.Value = "冷凍で配達"
        ListItem14.SubItems.AddRange(New Object() {SubItem17, SubItem18})
        Me.coolsoryo.Items.Add(ListItem12)
        Me.coolsoryo.Items.Add(ListItem13)
        Me.coolsoryo.Items.Add(ListItem14)
        ListColumn1.Header.Text = "Column1"
        ListColumn1.Width = New Integer?(0)
        ListColumn2.AutoWidth = New Boolean?(True)
        ListColumn2.Header.Text = "Column2"
        Me.coolsoryo.ListColumns.Add(ListColumn1)
        Me.coolsoryo.ListColumns.Add(ListColumn2)
        Me.coolsoryo.ListHeaderPane.Visible = False
        Me.coolsoryo.Location = New System.Drawing.Point(448, 93)
        Me.coolsoryo.Name = "coolsoryo"
        Me.coolsoryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton17.FlatAppearance.BorderSize = 0
        Me.coolsoryo.SideButtons.Add(DropDownButton17)
        Me.coolsoryo.Size = New System.Drawing.Size(93, 23)
        Border53.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle58.Border = Border53
        CellStyle58.SelectionForeColor = System.Drawing.Color.Black
        CellStyle58.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.coolsoryo.Style = CellStyle58
        Me.coolsoryo.TabIndex = 32
        Me.coolsoryo.TextSubItemIndex = 1
        Me.coolsoryo.Value = "0"
        '
        'kibo_jikan
        '
        Me.kibo_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ListItem15.SubItems.AddRange(New Object() {SubItem19, SubItem20})
        SubItem21.Value = "9"
        SubItem22.Value = "午前中"
        ListItem16.SubItems.AddRange(New Object() {SubItem21, SubItem22})
        SubItem23.Value = "12"
        SubItem24.Value = "12-14時"
        ListItem17.SubItems.AddRange(New Object() {SubItem23, SubItem24})
        SubItem25.Value = "14"
        SubItem26.Value = "14-16時"
        ListItem18.SubItems.AddRange(New Object() {SubItem25, SubItem26})
        SubItem27.Value = "16"
        SubItem28.Value = "16-18時"
        ListItem19.SubItems.AddRange(New Object() {SubItem27, SubItem28})
        SubItem29.Value = "18"
        SubItem30.Value = "18-20時"
        ListItem20.SubItems.AddRange(New Object() {SubItem29, SubItem30})
        SubItem31.Value = "20"
        SubItem32.Value = "20-21時"
        ListItem21.SubItems.AddRange(New Object() {SubItem31, SubItem32})
        Me.kibo_jikan.Items.Add(ListItem15)
        Me.kibo_jikan.Items.Add(ListItem16)
        Me.kibo_jikan.Items.Add(ListItem17)
        Me.kibo_jikan.Items.Add(ListItem18)
        Me.kibo_jikan.Items.Add(ListItem19)
        Me.kibo_jikan.Items.Add(ListItem20)
        Me.kibo_jikan.Items.Add(ListItem21)
        ListColumn3.Header.Text = "Column1"
        ListColumn3.Width = New Integer?(0)
        ListColumn4.AutoWidth = New Boolean?(True)
        ListColumn4.Header.Text = "Column2"
        Me.kibo_jikan.ListColumns.Add(ListColumn3)
        Me.kibo_jikan.ListColumns.Add(ListColumn4)
        Me.kibo_jikan.ListHeaderPane.Visible = False
        Me.kibo_jikan.Location = New System.Drawing.Point(541, 70)
        Me.kibo_jikan.Name = "kibo_jikan"
        Me.kibo_jikan.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        DropDownButton18.FlatAppearance.BorderSize = 0
        Me.kibo_jikan.SideButtons.Add(DropDownButton18)
        Me.kibo_jikan.Size = New System.Drawing.Size(93, 23)
        Border54.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle59.Border = Border54
        CellStyle59.SelectionForeColor = System.Drawing.Color.Black
        CellStyle59.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.kibo_jikan.Style = CellStyle59
        Me.kibo_jikan.TabIndex = 29
        Me.kibo_jikan.TextSubItemIndex = 1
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
        Me.cb_row.Location = New System.Drawing.Point(0, 1)
        Me.cb_row.Name = "cb_row"
        Me.cb_row.ShowIndicator = False
        Me.cb_row.Size = New System.Drawing.Size(25, 161)
        CellStyle60.BackColor = System.Drawing.Color.White
        Border55.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle60.Border = Border55
        CellStyle60.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle60.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_row.Style = CellStyle60
        Me.cb_row.TabIndex = 109
        Me.cb_row.UseVisualStyleBackColor = False
        Me.cb_row.Value = "届け先"
        Me.cb_row.ValueFormat = ""
        '
        'LabelCell12
        '
        Me.LabelCell12.Location = New System.Drawing.Point(541, 93)
        Me.LabelCell12.Name = "LabelCell12"
        Me.LabelCell12.Selectable = False
        Me.LabelCell12.Size = New System.Drawing.Size(64, 23)
        CellStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border56.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle61.Border = Border56
        CellStyle61.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle61.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleLeft
        CellStyle61.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle61.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell12.Style = CellStyle61
        Me.LabelCell12.TabIndex = 110
        Me.LabelCell12.Value = "送料"
        '
        'soryo
        '
        Me.soryo.AutoComplete.CandidateListItemFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightMatchedText = True
        Me.soryo.AutoComplete.HighlightStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.soryo.AutoComplete.HighlightStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.soryo.AutoComplete.HighlightStyle.ForeColor = System.Drawing.Color.DarkOrange
        Me.soryo.AutoComplete.MatchingMode = GrapeCity.Win.Editors.AutoCompleteMatchingMode.ContainsAdditive
        Me.soryo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.soryo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.soryo.DropDown.AutoDropDown = True
        Me.soryo.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDown
        Me.soryo.HighlightText = True
        Me.soryo.ListHeaderPane.Visible = False
        Me.soryo.Location = New System.Drawing.Point(605, 93)
        Me.soryo.Name = "soryo"
        Me.soryo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        Me.soryo.SideButtons.Add(DropDownButton19)
        Me.soryo.Size = New System.Drawing.Size(84, 23)
        Me.soryo.Spin.AllowSpin = False
        Border57.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Black)
        CellStyle62.Border = Border57
        CellStyle62.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle62.Format = "N0"
        CellStyle62.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle62.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.soryo.Style = CellStyle62
        Me.soryo.TabIndex = 111
        '
        'cb_calender
        '
        Me.cb_calender.Location = New System.Drawing.Point(824, 1)
        Me.cb_calender.Name = "cb_calender"
        Me.cb_calender.Size = New System.Drawing.Size(140, 28)
        CellStyle63.BackColor = System.Drawing.SystemColors.Control
        CellStyle63.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle63.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle63.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle63.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_calender.Style = CellStyle63
        Me.cb_calender.TabIndex = 112
        Me.cb_calender.Value = "予定入力"
        '
        'cb_yotei
        '
        Me.cb_yotei.Location = New System.Drawing.Point(824, 29)
        Me.cb_yotei.Name = "cb_yotei"
        Me.cb_yotei.Size = New System.Drawing.Size(140, 28)
        CellStyle64.BackColor = System.Drawing.SystemColors.Control
        CellStyle64.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle64.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle64.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle64.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_yotei.Style = CellStyle64
        Me.cb_yotei.TabIndex = 113
        Me.cb_yotei.Value = "予定日設定"
        '
        'cb_yoyaku
        '
        Me.cb_yoyaku.Location = New System.Drawing.Point(824, 57)
        Me.cb_yoyaku.Name = "cb_yoyaku"
        Me.cb_yoyaku.Size = New System.Drawing.Size(140, 28)
        CellStyle65.BackColor = System.Drawing.SystemColors.Control
        CellStyle65.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle65.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle65.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle65.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_yoyaku.Style = CellStyle65
        Me.cb_yoyaku.TabIndex = 114
        Me.cb_yoyaku.Value = "予約入力確認"
        '
        'cb_mail
        '
        Me.cb_mail.Location = New System.Drawing.Point(824, 85)
        Me.cb_mail.Name = "cb_mail"
        Me.cb_mail.Size = New System.Drawing.Size(140, 28)
        CellStyle66.BackColor = System.Drawing.SystemColors.Control
        CellStyle66.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle66.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle66.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle66.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_mail.Style = CellStyle66
        Me.cb_mail.TabIndex = 115
        Me.cb_mail.Value = "メール内容確認"
        '
        'buy_detail_todoke
        '
        Me.ColumnFooters.AddRange(New GrapeCity.Win.MultiRow.ColumnFooterSection() {Me.ColumnFooterSection1})
        CellStyle67.BackColor = System.Drawing.Color.Transparent
        CellStyle67.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        Border58.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Hair, System.Drawing.Color.Silver)
        CellStyle67.Border = Border58
        CellStyle67.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle67.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle67.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle67.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle67.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle67.Format = ""
        CellStyle67.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal
        CellStyle67.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Solid
        CellStyle67.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle67.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.Recognizing
        CellStyle67.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.[Default]
        CellStyle67.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.Disable
        CellStyle67.Margin = New System.Windows.Forms.Padding(0)
        CellStyle67.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle67.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        CellStyle67.Padding = New System.Windows.Forms.Padding(0)
        CellStyle67.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle67.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Undefined
        CellStyle67.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle67.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle67.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle67.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.ForceMiddleCenter
        CellStyle67.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle67.TextAngle = 0.0!
        CellStyle67.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        CellStyle67.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle67.TextIndent = 0
        CellStyle67.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        CellStyle67.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        CellStyle67.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.DefaultCellStyle = CellStyle67
        Me.Height = 166
        CellStyle68.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RowsDefaultCellStyle = CellStyle68
        CellStyle69.BackColor = System.Drawing.SystemColors.Control
        CellStyle69.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle69.Border = Border59
        CellStyle69.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle69.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle69.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle69.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle69.Format = ""
        CellStyle69.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal
        CellStyle69.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Solid
        CellStyle69.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle69.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.Recognizing
        CellStyle69.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.[Default]
        CellStyle69.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.Disable
        CellStyle69.Margin = New System.Windows.Forms.Padding(0)
        CellStyle69.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle69.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        CellStyle69.Padding = New System.Windows.Forms.Padding(0)
        CellStyle69.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle69.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Undefined
        CellStyle69.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle69.SelectionForeColor = System.Drawing.Color.Black
        CellStyle69.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Solid, GrapeCity.Win.MultiRow.GradientDirection.ForwardDiagonal)
        CellStyle69.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.ForceMiddleCenter
        CellStyle69.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle69.TextAngle = 0.0!
        CellStyle69.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        CellStyle69.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle69.TextIndent = 0
        CellStyle69.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        CellStyle69.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        CellStyle69.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.RowsDefaultHeaderCellStyle = CellStyle69
        Me.Width = 982
        CType(Me.yprisize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tekiyo_cd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.denname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noshi_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.coolsoryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kibo_jikan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.soryo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
