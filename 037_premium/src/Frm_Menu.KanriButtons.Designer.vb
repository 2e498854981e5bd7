Partial Class Frm_Menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents cb_kikan As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yoyaku As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents tp_kanri As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_hasou_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_hasou_syokai As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_hasoubi As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_dentuiseki As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_kanryo_mail As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yotei_mail As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yotei_mail_hina As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_toiawase2 As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_kanryo_mail_hina As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents gb_keikaku_premium As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_hassou_keikaku As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_irai_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_info_mail_hina As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_info_mail As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin_mail_hina As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin_mail As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_mail_settei As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_taisyo_kanri As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcShapeButton4 As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yoyaku_mail_hina As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcShapeButton2 As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yoyaku_mail As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_helpmsg As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents gb_soryo As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
End Class
