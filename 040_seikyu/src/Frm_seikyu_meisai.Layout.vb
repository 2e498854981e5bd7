''' <summary>
''' The layout of the invoice print screen: the buttons on top, the invoice settings below them,
''' and the preview filling the rest.
''' </summary>
Partial Class Frm_seikyu_meisai

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.cb_lastpage = New System.Windows.Forms.Button()
        Me.cb_nextpage = New System.Windows.Forms.Button()
        Me.cb_previouspage = New System.Windows.Forms.Button()
        Me.cb_firstpage = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_zoom = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_t_dt = New System.Windows.Forms.Label()
        Me.lbl_dt_e = New System.Windows.Forms.Label()
        Me.lbl_dt_s = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_seikyu_type = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb_yubin_print = New System.Windows.Forms.Button()
        Me.gb_title = New System.Windows.Forms.GroupBox()
        Me.rb_title_nohin = New System.Windows.Forms.RadioButton()
        Me.gb_keisyo = New System.Windows.Forms.GroupBox()
        Me.gb_dt = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rb_title_seikyu = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rb_keisyo_on = New System.Windows.Forms.RadioButton()
        Me.rb_keisyo_off = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rb_dt_hihyoji = New System.Windows.Forms.RadioButton()
        Me.rb_dt_uketuke = New System.Windows.Forms.RadioButton()
        Me.rb_dt_hassou = New System.Windows.Forms.RadioButton()
        Me.gb_tel = New System.Windows.Forms.GroupBox()
        Me.rb_tel_on = New System.Windows.Forms.RadioButton()
        Me.rb_tel_off = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cb_calendar = New System.Windows.Forms.Button()
        Me.txt_seikyu_dt = New ExTextBoxs.ExTextBox()
        Me.txt_nebiki = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cb_biko = New System.Windows.Forms.Button()
        Me.chk_hikae = New System.Windows.Forms.CheckBox()
        Me.rb_dt_yotei = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cb_modify_seikyu = New System.Windows.Forms.Button()
        Me.cb_label_select = New System.Windows.Forms.Button()
        Me.cb_label_print = New System.Windows.Forms.Button()
        Me.cm_dentype = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_tax_rate = New System.Windows.Forms.Label()
        Me.lbl_tax_per = New System.Windows.Forms.Label()
        Me.txt_tax_rates = New ExTextBoxs.ExTextBox()
        Me.cms_toriatukai = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.郵便取扱票印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.電信払込請求書ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cb_hassou = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.gb_yohaku = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_topmargin = New ExTextBoxs.ExTextBox()
        Me.txt_leftmargin = New ExTextBoxs.ExTextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb_nebiki = New System.Windows.Forms.Button()
        Me.コンビニ収納ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_atena = New System.Windows.Forms.ComboBox()
        Me.cb_galdenex_cvs = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.Panel1.Name = "Panel1"
        Me.cb_print.Name = "cb_print"
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.cb_lastpage.Name = "cb_lastpage"
        Me.cb_nextpage.Name = "cb_nextpage"
        Me.cb_previouspage.Name = "cb_previouspage"
        Me.cb_firstpage.Name = "cb_firstpage"
        Me.cb_close.Name = "cb_close"
        Me.cb_zoom.Name = "cb_zoom"
        Me.Panel2.Name = "Panel2"
        Me.lbl_t_dt.Name = "lbl_t_dt"
        Me.lbl_dt_e.Name = "lbl_dt_e"
        Me.lbl_dt_s.Name = "lbl_dt_s"
        Me.Label5.Name = "Label5"
        Me.cbo_seikyu_type.Name = "cbo_seikyu_type"
        Me.Label4.Name = "Label4"
        Me.cb_yubin_print.Name = "cb_yubin_print"
        Me.gb_title.Name = "gb_title"
        Me.rb_title_nohin.Name = "rb_title_nohin"
        Me.gb_keisyo.Name = "gb_keisyo"
        Me.gb_dt.Name = "gb_dt"
        Me.Label6.Name = "Label6"
        Me.rb_title_seikyu.Name = "rb_title_seikyu"
        Me.Label7.Name = "Label7"
        Me.rb_keisyo_on.Name = "rb_keisyo_on"
        Me.rb_keisyo_off.Name = "rb_keisyo_off"
        Me.Label8.Name = "Label8"
        Me.rb_dt_hihyoji.Name = "rb_dt_hihyoji"
        Me.rb_dt_uketuke.Name = "rb_dt_uketuke"
        Me.rb_dt_hassou.Name = "rb_dt_hassou"
        Me.gb_tel.Name = "gb_tel"
        Me.rb_tel_on.Name = "rb_tel_on"
        Me.rb_tel_off.Name = "rb_tel_off"
        Me.Label9.Name = "Label9"
        Me.Label10.Name = "Label10"
        Me.cb_calendar.Name = "cb_calendar"
        Me.txt_seikyu_dt.Name = "txt_seikyu_dt"
        Me.txt_nebiki.Name = "txt_nebiki"
        Me.Label11.Name = "Label11"
        Me.cb_biko.Name = "cb_biko"
        Me.chk_hikae.Name = "chk_hikae"
        Me.rb_dt_yotei.Name = "rb_dt_yotei"
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.cb_modify_seikyu.Name = "cb_modify_seikyu"
        Me.cb_label_select.Name = "cb_label_select"
        Me.cb_label_print.Name = "cb_label_print"
        Me.cm_dentype.Name = "cm_dentype"
        Me.Button1.Name = "Button1"
        Me.lbl_tax_rate.Name = "lbl_tax_rate"
        Me.lbl_tax_per.Name = "lbl_tax_per"
        Me.txt_tax_rates.Name = "txt_tax_rates"
        Me.cms_toriatukai.Name = "cms_toriatukai"
        Me.郵便取扱票印刷ToolStripMenuItem.Name = "郵便取扱票印刷ToolStripMenuItem"
        Me.電信払込請求書ToolStripMenuItem.Name = "電信払込請求書ToolStripMenuItem"
        Me.cb_hassou.Name = "cb_hassou"
        Me.Panel3.Name = "Panel3"
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.gb_yohaku.Name = "gb_yohaku"
        Me.Label3.Name = "Label3"
        Me.Label2.Name = "Label2"
        Me.txt_topmargin.Name = "txt_topmargin"
        Me.txt_leftmargin.Name = "txt_leftmargin"
        Me.Button2.Name = "Button2"
        Me.cb_nebiki.Name = "cb_nebiki"
        Me.コンビニ収納ToolStripMenuItem.Name = "コンビニ収納ToolStripMenuItem"
        Me.Label1.Name = "Label1"
        Me.cbo_atena.Name = "cbo_atena"
        Me.cb_galdenex_cvs.Name = "cb_galdenex_cvs"
        Me.cb_print.Text = "印刷"
        Me.cb_close.Text = "閉じる"
        Me.cb_zoom.Text = "ズーム"
        Me.cb_firstpage.Text = "|<"
        Me.cb_previouspage.Text = "<"
        Me.cb_nextpage.Text = ">"
        Me.cb_lastpage.Text = ">|"
        Me.cb_yubin_print.Text = "郵便取扱票印刷"
        Me.Button1.Text = "▼"
        Me.cb_galdenex_cvs.Text = "ヤマト収納代行出力"
        Me.cb_label_select.Text = "▼"
        Me.cb_label_print.Text = "ラベル印刷"
        Me.cb_hassou.Text = "発送名簿"
        Me.cb_modify_seikyu.Text = "請求データ修正"
        Me.cb_nebiki.Text = "値引額計算"
        Me.cb_biko.Text = "備考入力"
        Me.cb_calendar.Text = "..."
        Me.Button2.Text = "余白保存"
        Me.chk_hikae.Text = "控えも印刷"
        Me.rb_title_seikyu.Text = "請求書"
        Me.rb_title_nohin.Text = "納品書"
        Me.rb_keisyo_on.Text = "あり"
        Me.rb_keisyo_off.Text = "なし"
        Me.rb_dt_hassou.Text = "発送日"
        Me.rb_dt_uketuke.Text = "受付日"
        Me.rb_dt_yotei.Text = "予定日"
        Me.rb_dt_hihyoji.Text = "表示しない"
        Me.rb_tel_on.Text = "あり"
        Me.rb_tel_off.Text = "なし"
        Me.gb_title.Text = "タイトル"
        Me.gb_keisyo.Text = "敬称"
        Me.gb_dt.Text = "日付"
        Me.gb_tel.Text = "電話番号"
        Me.gb_yohaku.Text = "余白(mm)"
        Me.Label4.Text = "請求書の種類"
        Me.Label10.Text = "請求日"
        Me.Label11.Text = "値引額"
        Me.lbl_tax_rate.Text = "消費税率"
        Me.lbl_tax_per.Text = "%"
        Me.Label1.Text = "宛名"
        Me.lbl_t_dt.Text = "受付日:"
        Me.Label5.Text = "～"
        Me.Label2.Text = "左"
        Me.Label3.Text = "上"
        Me.Label6.Text = ""
        Me.Label7.Text = ""
        Me.Label8.Text = ""
        Me.Label9.Text = ""
        Me.lbl_dt_s.Text = ""
        Me.lbl_dt_e.Text = ""
        Me.郵便取扱票印刷ToolStripMenuItem.Text = "郵便取扱票印刷"
        Me.電信払込請求書ToolStripMenuItem.Text = "電信払込請求書"
        Me.コンビニ収納ToolStripMenuItem.Text = "コンビニ収納"
        Me.郵便取扱票印刷ToolStripMenuItem.Checked = True
        Me.cms_toriatukai.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.郵便取扱票印刷ToolStripMenuItem, Me.電信払込請求書ToolStripMenuItem, Me.コンビニ収納ToolStripMenuItem})
        Me.cb_label_select.ContextMenuStrip = Me.cm_dentype
        Me.cb_print.AutoSize = True
        Me.chk_hikae.AutoSize = True
        Me.cb_yubin_print.AutoSize = True
        Me.Button1.AutoSize = True
        Me.cb_galdenex_cvs.AutoSize = True
        Me.cb_label_print.AutoSize = True
        Me.cb_label_select.AutoSize = True
        Me.cb_hassou.AutoSize = True
        Me.cb_modify_seikyu.AutoSize = True
        Me.cb_nebiki.AutoSize = True
        Me.cb_biko.AutoSize = True
        Me.cb_firstpage.AutoSize = True
        Me.cb_previouspage.AutoSize = True
        Me.cb_nextpage.AutoSize = True
        Me.cb_lastpage.AutoSize = True
        Me.cb_zoom.AutoSize = True
        Me.cb_close.AutoSize = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cb_print, Me.chk_hikae, Me.cb_yubin_print, Me.Button1, Me.cb_galdenex_cvs, Me.cb_label_print, Me.cb_label_select, Me.cb_hassou, Me.cb_modify_seikyu, Me.cb_nebiki, Me.cb_biko, Me.cb_firstpage, Me.cb_previouspage, Me.cb_nextpage, Me.cb_lastpage, Me.cb_zoom, Me.cb_close})
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.SetBounds(5, 8, 90, 20)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.cbo_seikyu_type.SetBounds(95, 5, 230, 20)
        Me.Panel2.Controls.Add(Me.cbo_seikyu_type)
        Me.cbo_seikyu_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl_t_dt.SetBounds(335, 8, 60, 20)
        Me.Panel2.Controls.Add(Me.lbl_t_dt)
        Me.lbl_dt_s.SetBounds(395, 8, 80, 20)
        Me.Panel2.Controls.Add(Me.lbl_dt_s)
        Me.Label5.SetBounds(475, 8, 20, 20)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.lbl_dt_e.SetBounds(495, 8, 80, 20)
        Me.Panel2.Controls.Add(Me.lbl_dt_e)
        Me.Label1.SetBounds(585, 8, 40, 20)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.cbo_atena.SetBounds(625, 5, 150, 20)
        Me.Panel2.Controls.Add(Me.cbo_atena)
        Me.cbo_atena.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_atena.Items.AddRange(New Object() {"氏名", "会社名"})
        Me.gb_title.SetBounds(5, 32, 170, 44)
        Me.Panel2.Controls.Add(Me.gb_title)
        Me.rb_title_seikyu.SetBounds(8, 16, 75, 22)
        Me.gb_title.Controls.Add(Me.rb_title_seikyu)
        Me.rb_title_nohin.SetBounds(85, 16, 80, 22)
        Me.gb_title.Controls.Add(Me.rb_title_nohin)
        Me.gb_keisyo.SetBounds(180, 32, 130, 44)
        Me.Panel2.Controls.Add(Me.gb_keisyo)
        Me.rb_keisyo_on.SetBounds(8, 16, 55, 22)
        Me.gb_keisyo.Controls.Add(Me.rb_keisyo_on)
        Me.rb_keisyo_off.SetBounds(65, 16, 55, 22)
        Me.gb_keisyo.Controls.Add(Me.rb_keisyo_off)
        Me.gb_tel.SetBounds(315, 32, 130, 44)
        Me.Panel2.Controls.Add(Me.gb_tel)
        Me.rb_tel_on.SetBounds(8, 16, 55, 22)
        Me.gb_tel.Controls.Add(Me.rb_tel_on)
        Me.rb_tel_off.SetBounds(65, 16, 55, 22)
        Me.gb_tel.Controls.Add(Me.rb_tel_off)
        Me.gb_dt.SetBounds(450, 32, 340, 44)
        Me.Panel2.Controls.Add(Me.gb_dt)
        Me.rb_dt_hassou.SetBounds(8, 16, 75, 22)
        Me.gb_dt.Controls.Add(Me.rb_dt_hassou)
        Me.rb_dt_uketuke.SetBounds(85, 16, 75, 22)
        Me.gb_dt.Controls.Add(Me.rb_dt_uketuke)
        Me.rb_dt_yotei.SetBounds(162, 16, 75, 22)
        Me.gb_dt.Controls.Add(Me.rb_dt_yotei)
        Me.rb_dt_hihyoji.SetBounds(239, 16, 95, 22)
        Me.gb_dt.Controls.Add(Me.rb_dt_hihyoji)
        Me.Label10.SetBounds(5, 86, 50, 20)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.txt_seikyu_dt.SetBounds(55, 83, 100, 20)
        Me.Panel2.Controls.Add(Me.txt_seikyu_dt)
        Me.cb_calendar.SetBounds(157, 82, 30, 22)
        Me.Panel2.Controls.Add(Me.cb_calendar)
        Me.Label11.SetBounds(195, 86, 50, 20)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.txt_nebiki.SetBounds(245, 83, 90, 20)
        Me.Panel2.Controls.Add(Me.txt_nebiki)
        Me.lbl_tax_rate.SetBounds(345, 86, 60, 20)
        Me.Panel2.Controls.Add(Me.lbl_tax_rate)
        Me.txt_tax_rates.SetBounds(405, 83, 40, 20)
        Me.Panel2.Controls.Add(Me.txt_tax_rates)
        Me.lbl_tax_per.SetBounds(447, 86, 20, 20)
        Me.Panel2.Controls.Add(Me.lbl_tax_per)
        Me.gb_yohaku.SetBounds(480, 78, 310, 44)
        Me.Panel2.Controls.Add(Me.gb_yohaku)
        Me.Label2.SetBounds(8, 19, 25, 20)
        Me.gb_yohaku.Controls.Add(Me.Label2)
        Me.txt_leftmargin.SetBounds(33, 16, 50, 20)
        Me.gb_yohaku.Controls.Add(Me.txt_leftmargin)
        Me.Label3.SetBounds(90, 19, 25, 20)
        Me.gb_yohaku.Controls.Add(Me.Label3)
        Me.txt_topmargin.SetBounds(115, 16, 50, 20)
        Me.gb_yohaku.Controls.Add(Me.txt_topmargin)
        Me.Button2.SetBounds(175, 14, 80, 24)
        Me.gb_yohaku.Controls.Add(Me.Button2)
        Me.Label6.Visible = False
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Label7.Visible = False
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Label8.Visible = False
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Label9.Visible = False
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Visible = False
        Me.Panel3.Controls.Add(Me.CrystalReportViewer1)
        Me.Panel3.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Name = "Frm_seikyu_meisai"
        Me.Text = "請求書印刷"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
    End Sub
End Class
