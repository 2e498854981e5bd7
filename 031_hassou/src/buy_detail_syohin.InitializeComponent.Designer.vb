Partial Class buy_detail_syohin
    Inherits GrapeCity.Win.MultiRow.Template

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border6 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border10 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border11 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border15 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border24 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border25 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border26 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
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
        Me.cb_syo1 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_syo2 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_syo3 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell9 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell10 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell11 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell12 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell13 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell14 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell15 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell16 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell17 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell18 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.print_flg = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.cb_zip = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_kibo = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_jikan = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.total_amount = New GrapeCity.Win.MultiRow.SummaryCell()
        Me.ColumnFooterSection1 = New GrapeCity.Win.MultiRow.ColumnFooterSection()
        Me.cb_gokeisu = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell20 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.sum_total = New GrapeCity.Win.MultiRow.SummaryCell()
        Me.haitatsu_kibo_dt = New GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell(False)
        Me.print_su = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_tanka1 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_tanka2 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_tanka3 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_su1 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_su2 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_su3 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_amount1 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_amount2 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syohin_amount3 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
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
        Me.syohin_name3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syohin_name2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syohin_name1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tel4 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syohin_id2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syohin_id3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.yprisize = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.LabelCell22 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell23 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell24 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.ib_Newcust_mode = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.syo_flg1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syo_flg2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.syo_flg3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tekiyo_cd = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.soryo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.denname = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.noshi_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.RowHeaderCell2 = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.is_todokeKen = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_todokeCity = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.is_todokeTown = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.keisyo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.customer_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.ib_zipSearchFocus = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.customer_id = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.coolsoryo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.kibo_jikan = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.syohin_id1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tipcaption = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tiptext = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tipcolor = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.Cpriority = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.cb_row = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        CType(Me.yprisize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tekiyo_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.soryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.denname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noshi_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.coolsoryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kibo_jikan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_id)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_name3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_name2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_new)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_tel)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_tel)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_search)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell4)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell6)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_zip)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_name2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_id2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_id3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_syo2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_syo3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_name1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell9)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell10)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell11)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_tanka1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_tanka2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_tanka3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_su1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_su2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_su3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_amount1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_amount2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_amount3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell12)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell13)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.print_su)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.print_su_koguti)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell14)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell15)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.haitatsu_kibo_dt)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.kibo_jikan)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.coolsoryo)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.print_flg)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_zip)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.total_amount)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_okurijo)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_koguti)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_Noshi)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_juryo1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_juryo2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_juryo3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_soryoGroup1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_soryoGroup2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_soryoGroup3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_kumi1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_kumi2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_kumi3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.row_no)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.ib_iraidou)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell23)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_kibo)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell24)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_jikan)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.ib_Newcust_mode)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.tekiyo_cd)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syo_flg1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syo_flg2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syo_flg3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.soryo)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.denname)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.noshi_name)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_cust)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_name)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.tel4)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_add1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_add2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_add3)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell5)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell7)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_keitai)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_fax)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell8)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.yprisize)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.syohin_id1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_syo1)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.RowHeaderCell2)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_todokeKen)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_todokeCity)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.is_todokeTown)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.keisyo)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.customer_name)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.ib_zipSearchFocus)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.tipcaption)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.tiptext)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.tipcolor)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.Cpriority)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.cb_row)
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.Add(Me.LabelCell2)
        Me.Row.Height = 69
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Width = 411
        CType(Me.cb_cust, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_cust.Location = New System.Drawing.Point(495, 10)
        Me.cb_cust.Name = "cb_cust"
        Me.cb_cust.Size = New System.Drawing.Size(65, 22)
        CellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Border1.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border1.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle2.Border = Border1
        CellStyle2.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle2.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle2.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_cust.Style = CellStyle2
        Me.cb_cust.TabIndex = 1
        Me.cb_cust.TabStop = False
        CType(Me.cb_cust, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_cust.Value = "顧客番号"
        CType(Me.cb_new, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_new.Location = New System.Drawing.Point(610, 10)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(44, 22)
        CellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border2.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border2.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle3.Border = Border2
        CellStyle3.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle3.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle3.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle3.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_new.Style = CellStyle3
        Me.cb_new.TabIndex = 3
        Me.cb_new.TabStop = False
        CType(Me.cb_new, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_new.Value = "新規"
        CType(Me.cb_tel, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_tel.Location = New System.Drawing.Point(655, 10)
        Me.cb_tel.Name = "cb_tel"
        Me.cb_tel.Size = New System.Drawing.Size(45, 22)
        CellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border3.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border3.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle4.Border = Border3
        CellStyle4.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle4.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle4.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_tel.Style = CellStyle4
        Me.cb_tel.TabIndex = 4
        Me.cb_tel.TabStop = False
        CType(Me.cb_tel, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_tel.Value = "電話"
        CType(Me.cb_search, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_search.Location = New System.Drawing.Point(836, 10)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(78, 22)
        CellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border4.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border4.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border4.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle5.Border = Border4
        CellStyle5.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle5.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle5.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_search.Style = CellStyle5
        Me.cb_search.TabIndex = 7
        Me.cb_search.TabStop = False
        CType(Me.cb_search, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_search.Value = "お客様検索"
        Me.LabelCell1.Location = New System.Drawing.Point(495, 79)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Selectable = False
        Me.LabelCell1.Size = New System.Drawing.Size(66, 23)
        CellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border5.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle6.Border = Border5
        CellStyle6.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle6.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle6.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle6.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell1.Style = CellStyle6
        Me.LabelCell1.TabIndex = 9
        Me.LabelCell1.Value = "郵便番号"
        Me.LabelCell2.Location = New System.Drawing.Point(495, 56)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Selectable = False
        Me.LabelCell2.Size = New System.Drawing.Size(66, 23)
        CellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border6.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle7.Border = Border6
        CellStyle7.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle7.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle7.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell2.Style = CellStyle7
        Me.LabelCell2.TabIndex = 10
        Me.LabelCell2.Value = "会社"
        CType(Me.cb_name, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_name.Location = New System.Drawing.Point(494, 33)
        Me.cb_name.Name = "cb_name"
        Me.cb_name.Size = New System.Drawing.Size(66, 22)
        CellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border7.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border7.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle8.Border = Border7
        CellStyle8.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle8.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle8.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_name.Style = CellStyle8
        Me.cb_name.TabIndex = 11
        Me.cb_name.TabStop = False
        CType(Me.cb_name, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_name.Value = "氏名"
        Me.LabelCell3.Location = New System.Drawing.Point(631, 79)
        Me.LabelCell3.Name = "LabelCell3"
        Me.LabelCell3.Selectable = False
        Me.LabelCell3.Size = New System.Drawing.Size(77, 23)
        CellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border9.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle10.Border = Border9
        CellStyle10.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle10.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell3.Style = CellStyle10
        Me.LabelCell3.TabIndex = 12
        Me.LabelCell3.Value = "都道府県"
        Me.LabelCell4.Location = New System.Drawing.Point(495, 102)
        Me.LabelCell4.Name = "LabelCell4"
        Me.LabelCell4.Selectable = False
        Me.LabelCell4.Size = New System.Drawing.Size(66, 46)
        CellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border10.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle11.Border = Border10
        CellStyle11.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle11.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle11.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell4.Style = CellStyle11
        Me.LabelCell4.TabIndex = 13
        Me.LabelCell4.Value = "住所"
        Me.LabelCell5.Location = New System.Drawing.Point(495, 148)
        Me.LabelCell5.Name = "LabelCell5"
        Me.LabelCell5.Selectable = False
        Me.LabelCell5.Size = New System.Drawing.Size(66, 23)
        CellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border11.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle12.Border = Border11
        CellStyle12.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle12.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle12.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell5.Style = CellStyle12
        Me.LabelCell5.TabIndex = 16
        Me.LabelCell5.Value = "ＦＡＸ"
        Me.LabelCell6.Location = New System.Drawing.Point(816, 33)
        Me.LabelCell6.Name = "LabelCell6"
        Me.LabelCell6.Selectable = False
        Me.LabelCell6.Size = New System.Drawing.Size(36, 23)
        CellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border13.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle14.Border = Border13
        CellStyle14.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle14.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell6.Style = CellStyle14
        Me.LabelCell6.TabIndex = 17
        Me.LabelCell6.Value = "敬称"
        Me.LabelCell7.Location = New System.Drawing.Point(660, 148)
        Me.LabelCell7.Name = "LabelCell7"
        Me.LabelCell7.Selectable = False
        Me.LabelCell7.Size = New System.Drawing.Size(41, 23)
        CellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border14.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle15.Border = Border14
        CellStyle15.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle15.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle15.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell7.Style = CellStyle15
        Me.LabelCell7.TabIndex = 18
        Me.LabelCell7.Value = "携帯"
        Me.LabelCell8.Location = New System.Drawing.Point(800, 148)
        Me.LabelCell8.Name = "LabelCell8"
        Me.LabelCell8.Selectable = False
        Me.LabelCell8.Size = New System.Drawing.Size(41, 23)
        CellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border15.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle16.Border = Border15
        CellStyle16.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle16.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle16.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle16.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell8.Style = CellStyle16
        Me.LabelCell8.TabIndex = 23
        Me.LabelCell8.Value = "サイズ"
        CType(Me.cb_syo1, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_syo1.Location = New System.Drawing.Point(41, 0)
        Me.cb_syo1.Name = "cb_syo1"
        Me.cb_syo1.Size = New System.Drawing.Size(17, 22)
        CellStyle17.BackColor = System.Drawing.SystemColors.Control
        Border16.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle17.Border = Border16
        CellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle17.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle17.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_syo1.Style = CellStyle17
        Me.cb_syo1.TabIndex = 17
        Me.cb_syo1.TabStop = False
        CType(Me.cb_syo1, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_syo1.Value = "▼"
        CType(Me.cb_syo2, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_syo2.Location = New System.Drawing.Point(41, 23)
        Me.cb_syo2.Name = "cb_syo2"
        Me.cb_syo2.Size = New System.Drawing.Size(17, 22)
        CellStyle18.BackColor = System.Drawing.SystemColors.Control
        Border17.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle18.Border = Border17
        CellStyle18.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle18.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle18.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle18.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_syo2.Style = CellStyle18
        Me.cb_syo2.TabIndex = 18
        Me.cb_syo2.TabStop = False
        CType(Me.cb_syo2, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_syo2.Value = "▼"
        CType(Me.cb_syo3, GrapeCity.Win.MultiRow.ButtonCellBase).FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_syo3.Location = New System.Drawing.Point(41, 46)
        Me.cb_syo3.Name = "cb_syo3"
        Me.cb_syo3.Size = New System.Drawing.Size(17, 22)
        CellStyle19.BackColor = System.Drawing.SystemColors.Control
        Border18.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle19.Border = Border18
        CellStyle19.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle19.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle19.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle19.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle19.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle19.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_syo3.Style = CellStyle19
        Me.cb_syo3.TabIndex = 19
        Me.cb_syo3.TabStop = False
        CType(Me.cb_syo3, GrapeCity.Win.MultiRow.ButtonCellBase).UseVisualStyleBackColor = False
        Me.cb_syo3.Value = "▼"
        Me.LabelCell9.Location = New System.Drawing.Point(1025, 23)
        Me.LabelCell9.Name = "LabelCell9"
        Me.LabelCell9.Selectable = False
        Me.LabelCell9.Size = New System.Drawing.Size(79, 23)
        CellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border19.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle20.Border = Border19
        CellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle20.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle20.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle20.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell9.Style = CellStyle20
        Me.LabelCell9.TabIndex = 37
        Me.LabelCell9.Value = "送り状種類"
        Me.LabelCell10.Location = New System.Drawing.Point(1025, 46)
        Me.LabelCell10.Name = "LabelCell10"
        Me.LabelCell10.Selectable = False
        Me.LabelCell10.Size = New System.Drawing.Size(79, 23)
        CellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border20.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle21.Border = Border20
        CellStyle21.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle21.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle21.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle21.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell10.Style = CellStyle21
        Me.LabelCell10.TabIndex = 38
        Me.LabelCell10.Value = "印刷枚数"
        Me.LabelCell11.Location = New System.Drawing.Point(920, 163)
        Me.LabelCell11.Name = "LabelCell11"
        Me.LabelCell11.Selectable = False
        Me.LabelCell11.Size = New System.Drawing.Size(54, 23)
        CellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border21.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle22.Border = Border21
        CellStyle22.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle22.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle22.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle22.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell11.Style = CellStyle22
        Me.LabelCell11.TabIndex = 39
        Me.LabelCell11.Value = "のし"
        Me.LabelCell12.Location = New System.Drawing.Point(1145, 92)
        Me.LabelCell12.Name = "LabelCell12"
        Me.LabelCell12.Selectable = False
        Me.LabelCell12.Size = New System.Drawing.Size(64, 23)
        CellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border22.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle23.Border = Border22
        CellStyle23.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle23.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle23.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell12.Style = CellStyle23
        Me.LabelCell12.TabIndex = 50
        Me.LabelCell12.Value = "送料"
        Me.LabelCell13.Location = New System.Drawing.Point(1161, 46)
        Me.LabelCell13.Name = "LabelCell13"
        Me.LabelCell13.Selectable = False
        Me.LabelCell13.Size = New System.Drawing.Size(65, 23)
        CellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border23.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle24.Border = Border23
        CellStyle24.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle24.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle24.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell13.Style = CellStyle24
        Me.LabelCell13.TabIndex = 52
        Me.LabelCell13.Value = "複数口数"
        Me.LabelCell14.Location = New System.Drawing.Point(1145, 115)
        Me.LabelCell14.Name = "LabelCell14"
        Me.LabelCell14.Selectable = False
        Me.LabelCell14.Size = New System.Drawing.Size(64, 23)
        CellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border24.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle25.Border = Border24
        CellStyle25.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle25.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle25.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle25.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell14.Style = CellStyle25
        Me.LabelCell14.TabIndex = 55
        Me.LabelCell14.Value = "合計"
        Me.LabelCell15.Location = New System.Drawing.Point(1103, 163)
        Me.LabelCell15.Name = "LabelCell15"
        Me.LabelCell15.Selectable = False
        Me.LabelCell15.Size = New System.Drawing.Size(42, 23)
        CellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border25.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle26.Border = Border25
        CellStyle26.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle26.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle26.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell15.Style = CellStyle26
        Me.LabelCell15.TabIndex = 59
        Me.LabelCell15.Value = "摘要"
        Me.LabelCell16.Location = New System.Drawing.Point(190, 0)
        Me.LabelCell16.Name = "LabelCell16"
        Me.LabelCell16.Selectable = False
        Me.LabelCell16.Size = New System.Drawing.Size(72, 23)
        CellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border26.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle27.Border = Border26
        CellStyle27.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle27.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle27.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle27.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell16.Style = CellStyle27
        Me.LabelCell16.TabIndex = 4
        Me.LabelCell16.Value = "単価"
        Me.LabelCell17.Location = New System.Drawing.Point(262, 0)
        Me.LabelCell17.Name = "LabelCell17"
        Me.LabelCell17.Selectable = False
        Me.LabelCell17.Size = New System.Drawing.Size(64, 23)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
