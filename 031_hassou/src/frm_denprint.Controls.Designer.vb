Partial Class frm_denprint
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnl_joken As System.Windows.Forms.Panel
    Friend WithEvents lbl_kara As System.Windows.Forms.Label
    Friend WithEvents cbo_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_tekiyo As System.Windows.Forms.ComboBox
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_custkbn As System.Windows.Forms.GroupBox
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents gb_hiduke As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents cb_uke_calendare As System.Windows.Forms.Button
    Friend WithEvents cb_uke_calendars As System.Windows.Forms.Button
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search_sumi As System.Windows.Forms.Button
    Friend WithEvents cmb_syobun As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_syohin As System.Windows.Forms.ComboBox
    Friend WithEvents rb_syobun As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syohin As System.Windows.Forms.RadioButton
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_manual_clae As System.Windows.Forms.Button

    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox


    Friend WithEvents cb_manual_cals As System.Windows.Forms.Button

    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox


    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt_no1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_off As System.Windows.Forms.Button
    Friend WithEvents cb_on As System.Windows.Forms.Button
    Friend WithEvents cb_search_mi As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents fp_printKensu As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_kibodt As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As Label
    Friend WithEvents cmb_joken As ComboBox
    Friend WithEvents fps_tekiyo As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps_dtsyohin As FarPoint.Win.Spread.SheetView
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents fps_yoteidt As FarPoint.Win.Spread.SheetView
End Class
