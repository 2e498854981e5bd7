<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class buy_detail_syohin
    Inherits GrapeCity.Win.MultiRow.Template

    Private components As System.ComponentModel.IContainer

#Region "コンポーネント デザイナーで必要です。"
    Friend WithEvents cb_cust As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_new As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_tel As GrapeCity.Win.MultiRow.ButtonCell

    Friend WithEvents cb_search As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents cb_name As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell3 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell4 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell5 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell6 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell7 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell8 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents cb_syo1 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_syo2 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_syo3 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell9 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell10 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell11 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell12 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell13 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell14 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell15 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell16 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell17 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell18 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents print_flg As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents cb_zip As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_kibo As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_jikan As GrapeCity.Win.MultiRow.ButtonCell


    Friend WithEvents total_amount As GrapeCity.Win.MultiRow.SummaryCell
    Friend WithEvents ColumnFooterSection1 As GrapeCity.Win.MultiRow.ColumnFooterSection
    Friend WithEvents cb_gokeisu As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell20 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents sum_total As GrapeCity.Win.MultiRow.SummaryCell
    Friend WithEvents haitatsu_kibo_dt As GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell
    Friend WithEvents syohin_tanka1 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_tanka2 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_tanka3 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_su1 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_su2 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_su3 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_amount1 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_amount2 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents syohin_amount3 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents print_su As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents print_su_koguti As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents is_okurijo As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_koguti As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_Noshi As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_juryo1 As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents is_juryo2 As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents is_juryo3 As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents is_soryoGroup1 As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_soryoGroup2 As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_soryoGroup3 As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_kumi1 As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents is_kumi2 As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents is_kumi3 As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents row_no As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents ib_iraidou As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents syohin_name3 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syohin_name2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_tel As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents tel4 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_add2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_add3 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_zip As GrapeCity.Win.MultiRow.InputMan.GcMaskCell
    Friend WithEvents customer_add1 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_keitai As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_fax As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_name2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syohin_id2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syohin_id3 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syohin_name1 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents yprisize As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents LabelCell22 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell23 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell24 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents ib_Newcust_mode As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents syo_flg1 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syo_flg2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents syo_flg3 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents tekiyo_cd As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents soryo As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents denname As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents noshi_name As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents RowHeaderCell2 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents is_todokeKen As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_todokeCity As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents is_todokeTown As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents keisyo As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents customer_name As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents ib_zipSearchFocus As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents customer_id As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents coolsoryo As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents kibo_jikan As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents syohin_id1 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents tipcaption As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents tiptext As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents tipcolor As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents Cpriority As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents cb_row As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
#End Region
End Class
