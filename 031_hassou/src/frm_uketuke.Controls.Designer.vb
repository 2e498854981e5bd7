Partial Class frm_uketuke
    Inherits System.Windows.Forms.Form


    Friend WithEvents cb_ukedt As System.Windows.Forms.Button
    Friend WithEvents txt_uke_dt As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no As ExTextBoxs.ExTextBox
    Friend WithEvents Uc_header1 As GrapeCity.Win.MultiRow.GcMultiRow
    Friend WithEvents Uc_detail1 As GrapeCity.Win.MultiRow.GcMultiRow

End Class
