Partial Public Class Frm_orenraku
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl_kensu As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_tag3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tag2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tag1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_print As System.Windows.Forms.RadioButton
    Friend WithEvents cb_on As System.Windows.Forms.Button
    Friend WithEvents cb_off As System.Windows.Forms.Button
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_print_taisyo As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
