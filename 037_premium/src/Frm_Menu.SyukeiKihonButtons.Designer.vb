Partial Class Frm_Menu
    Inherits System.Windows.Forms.Form

    Friend WithEvents cb_minyukin_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin_gokei As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin_gokei_month As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_syukei As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_zennenhi As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_kenbetuhasou As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_tyumonsyo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_kokyaku_meibo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_toriatukai As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_hagaki_label As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_customer As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_priority As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_kensaku_taisyo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_cust_bunrui As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_syohin As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_syo_bunrui As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_soryo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_ken_soryo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_company As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_denpyo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_m_nyukin As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_import As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nosi As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_option As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_tekiyo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cms_hasou_check As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 発送一覧表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 発送時注意リストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cb_hasou_tyui As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents tp_etc As GrapeCity.Win.Containers.GcTabPage
End Class
