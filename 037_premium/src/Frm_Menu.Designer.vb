Partial Class Frm_Menu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Menu))
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp_hassou = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_export_seikyu = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cb_denprint = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_re_denprint = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_koguti_print = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_toiawase = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_hasou_tyui = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_repeater = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_tyumon_new = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_tyumon_modify = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_hassou_v3 = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_irai_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_denprint_v3 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_re_denprint_v3 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_toiawase2 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_hassou_seal = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.cb_Seal_meibo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seal_tuiseki = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seal_iraiList = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seal_print = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_kanri = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cb_hasoubi = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_hasou_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_dentuiseki = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_hasou_syokai = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_kanryo_mail_hina = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_kanryo_mail = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.gb_keikaku_premium = New System.Windows.Forms.GroupBox()
        Me.cb_hassou_keikaku = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_hasouyotei_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yotei_mail_hina = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yotei_mail = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_seikyu = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cb_nyukin = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin_gokei = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin_mail_hina = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_minyukin_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin_mail = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin_gokei_month = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cb_seikyusyo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seikyu_itiran = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seikyubi = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_syukei = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_kenbetuhasou = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_zennenhi = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_syukei = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_season = New GrapeCity.Win.Containers.GcTabPage()
        Me.GcShapeButton1 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_taisyo_kanri = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_info_mail_hina = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_info_mail = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_kokyaku_meibo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_toriatukai = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_hagaki_label = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_tyumonsyo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_etc = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_mailimportconf = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_mailimport = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GcShapeButton4 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yoyaku_mail_hina = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GcShapeButton2 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yoyaku_mail = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_kikan = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yoyaku = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_kihon = New GrapeCity.Win.Containers.GcTabPage()
        Me.gb_soryo = New System.Windows.Forms.GroupBox()
        Me.cb_soryo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_ken_soryo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cb_syohin = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_syo_bunrui = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_customer = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_priority = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_cust_bunrui = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_kensaku_taisyo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_syoki = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_mail_settei = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_import = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nosi = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_option = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_tekiyo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_denpyo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_m_nyukin = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_company = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_gyosya = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.cb_createYpri = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_yprikihon = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_ypriimport = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GcLabel1 = New GrapeCity.Win.Buttons.GcLabel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.cb_b2toiawase = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_size = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cb_createyotei = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_b2import = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_b2memebers = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cbo_company = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cms_kakutyo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.予約機能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.予約入力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.初期設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.予定管理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.出荷予定計画ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.メール送信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メール送信ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送予定連絡ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送完了連絡ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.入金確認連絡ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.お知らせ連絡ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.メール送信設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メール送信設定ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.受付確認設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送予定設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送完了設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.入金確認設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.お知らせ連絡設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_hasou_check = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送一覧表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.発送時注意リストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_gyomu = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_helpmsg = New System.Windows.Forms.Label()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_hassou.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tp_hassou_v3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tp_hassou_seal.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.tp_kanri.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gb_keikaku_premium.SuspendLayout()
        Me.tp_seikyu.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tp_syukei.SuspendLayout()
        Me.tp_season.SuspendLayout()
        Me.tp_etc.SuspendLayout()
        Me.tp_kihon.SuspendLayout()
        Me.gb_soryo.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tp_syoki.SuspendLayout()
        Me.tp_gyosya.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.cms_kakutyo.SuspendLayout()
        Me.cms_hasou_check.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.Normal
        Me.GcTabControl1.BackColor = System.Drawing.Color.White
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.HotTrack = True
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 54)
        Me.GcTabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.OutLineColor = System.Drawing.Color.White
        Me.GcTabControl1.ShowFocus = False
        Me.GcTabControl1.Size = New System.Drawing.Size(853, 514)
        Me.GcTabControl1.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.GcTabControl1.TabIndex = 0
        Me.GcTabControl1.TabPages.Add(Me.tp_hassou)
        Me.GcTabControl1.TabPages.Add(Me.tp_hassou_v3)
        Me.GcTabControl1.TabPages.Add(Me.tp_hassou_seal)
        Me.GcTabControl1.TabPages.Add(Me.tp_kanri)
        Me.GcTabControl1.TabPages.Add(Me.tp_seikyu)
        Me.GcTabControl1.TabPages.Add(Me.tp_syukei)
        Me.GcTabControl1.TabPages.Add(Me.tp_season)
        Me.GcTabControl1.TabPages.Add(Me.tp_etc)
        Me.GcTabControl1.TabPages.Add(Me.tp_kihon)
        Me.GcTabControl1.TabPages.Add(Me.tp_syoki)
        Me.GcTabControl1.TabPages.Add(Me.tp_gyosya)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.TransparentBackground = True
        '
        'tp_hassou
        '
        Me.tp_hassou.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.tp_hassou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tp_hassou.Controls.Add(Me.cb_export_seikyu)
        Me.tp_hassou.Controls.Add(Me.GroupBox3)
        Me.tp_hassou.Controls.Add(Me.GroupBox2)
        Me.tp_hassou.Location = New System.Drawing.Point(4, 51)
        Me.tp_hassou.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_hassou.Name = "tp_hassou"
        Me.tp_hassou.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_hassou.Size = New System.Drawing.Size(845, 459)
        Me.tp_hassou.TabBackgroundImage = CType(resources.GetObject("tp_hassou.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_hassou.Text = "注文・発送"
        Me.tp_hassou.TabIndex = 7
        Me.tp_hassou.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_hassou.UseVisualStyleBackColor = True
        '
        'cb_export_seikyu
        '
        Me.cb_export_seikyu.AutoSize = True
        Me.cb_export_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_export_seikyu.DefaultImage = CType(resources.GetObject("cb_export_seikyu.DefaultImage"), System.Drawing.Image)
        Me.cb_export_seikyu.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_export_seikyu.Location = New System.Drawing.Point(43, 356)
        Me.cb_export_seikyu.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_export_seikyu.Name = "cb_export_seikyu"
        Me.cb_export_seikyu.PressedImage = CType(resources.GetObject("cb_export_seikyu.PressedImage"), System.Drawing.Image)
        Me.cb_export_seikyu.Size = New System.Drawing.Size(160, 55)
        Me.cb_export_seikyu.TabIndex = 14
        Me.cb_export_seikyu.Text = "請求データ作成"
        Me.cb_export_seikyu.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cb_denprint)
        Me.GroupBox3.Controls.Add(Me.cb_re_denprint)
        Me.GroupBox3.Controls.Add(Me.cb_koguti_print)
        Me.GroupBox3.Controls.Add(Me.cb_toiawase)
        Me.GroupBox3.Controls.Add(Me.cb_hasou_tyui)
        Me.GroupBox3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 156)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(600, 179)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "送り状印刷"
        '
        'cb_denprint
        '
        Me.cb_denprint.AutoSize = True
        Me.cb_denprint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_denprint.DefaultImage = CType(resources.GetObject("cb_denprint.DefaultImage"), System.Drawing.Image)
        Me.cb_denprint.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_denprint.Location = New System.Drawing.Point(17, 58)
        Me.cb_denprint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_denprint.Name = "cb_denprint"
        Me.cb_denprint.PressedImage = CType(resources.GetObject("cb_denprint.PressedImage"), System.Drawing.Image)
        Me.cb_denprint.Size = New System.Drawing.Size(207, 77)
        Me.cb_denprint.TabIndex = 5
        Me.cb_denprint.Text = "　　　送り状印刷"
        Me.cb_denprint.UseVisualStyleBackColor = True
        '
        'cb_re_denprint
        '
        Me.cb_re_denprint.AutoSize = True
        Me.cb_re_denprint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_re_denprint.DefaultImage = CType(resources.GetObject("cb_re_denprint.DefaultImage"), System.Drawing.Image)
        Me.cb_re_denprint.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_re_denprint.Location = New System.Drawing.Point(251, 36)
        Me.cb_re_denprint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_re_denprint.Name = "cb_re_denprint"
        Me.cb_re_denprint.PressedImage = CType(resources.GetObject("cb_re_denprint.PressedImage"), System.Drawing.Image)
        Me.cb_re_denprint.Size = New System.Drawing.Size(160, 55)
        Me.cb_re_denprint.TabIndex = 6
        Me.cb_re_denprint.Text = "送り状再印刷"
        Me.cb_re_denprint.UseVisualStyleBackColor = True
        '
        'cb_koguti_print
        '
        Me.cb_koguti_print.AutoSize = True
        Me.cb_koguti_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_koguti_print.DefaultImage = CType(resources.GetObject("cb_koguti_print.DefaultImage"), System.Drawing.Image)
        Me.cb_koguti_print.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_koguti_print.Location = New System.Drawing.Point(421, 36)
        Me.cb_koguti_print.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_koguti_print.Name = "cb_koguti_print"
        Me.cb_koguti_print.PressedImage = CType(resources.GetObject("cb_koguti_print.PressedImage"), System.Drawing.Image)
        Me.cb_koguti_print.Size = New System.Drawing.Size(160, 55)
        Me.cb_koguti_print.TabIndex = 7
        Me.cb_koguti_print.Text = "小口伝票印刷"
        Me.cb_koguti_print.UseVisualStyleBackColor = True
        '
        'cb_toiawase
        '
        Me.cb_toiawase.AutoSize = True
        Me.cb_toiawase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_toiawase.DefaultImage = CType(resources.GetObject("cb_toiawase.DefaultImage"), System.Drawing.Image)
        Me.cb_toiawase.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_toiawase.Location = New System.Drawing.Point(421, 102)
        Me.cb_toiawase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_toiawase.Name = "cb_toiawase"
        Me.cb_toiawase.PressedImage = CType(resources.GetObject("cb_toiawase.PressedImage"), System.Drawing.Image)
        Me.cb_toiawase.Size = New System.Drawing.Size(160, 55)
        Me.cb_toiawase.TabIndex = 8
        Me.cb_toiawase.Text = "問合せ番号登録"
        Me.cb_toiawase.UseVisualStyleBackColor = True
        '
        'cb_hasou_tyui
        '
        Me.cb_hasou_tyui.AutoSize = True
        Me.cb_hasou_tyui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hasou_tyui.DefaultImage = CType(resources.GetObject("cb_hasou_tyui.DefaultImage"), System.Drawing.Image)
        Me.cb_hasou_tyui.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hasou_tyui.Location = New System.Drawing.Point(251, 102)
        Me.cb_hasou_tyui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hasou_tyui.Name = "cb_hasou_tyui"
        Me.cb_hasou_tyui.PressedImage = CType(resources.GetObject("cb_hasou_tyui.PressedImage"), System.Drawing.Image)
        Me.cb_hasou_tyui.Size = New System.Drawing.Size(160, 55)
        Me.cb_hasou_tyui.TabIndex = 9
        Me.cb_hasou_tyui.Text = "発送時ﾘｽﾄ"
        Me.cb_hasou_tyui.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cb_repeater)
        Me.GroupBox2.Controls.Add(Me.cb_tyumon_new)
        Me.GroupBox2.Controls.Add(Me.cb_tyumon_modify)
        Me.GroupBox2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(600, 135)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "送り状作成"
        '
        'cb_repeater
        '
        Me.cb_repeater.AutoSize = True
        Me.cb_repeater.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_repeater.DefaultImage = CType(resources.GetObject("cb_repeater.DefaultImage"), System.Drawing.Image)
        Me.cb_repeater.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_repeater.Location = New System.Drawing.Point(17, 36)
        Me.cb_repeater.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_repeater.Name = "cb_repeater"
        Me.cb_repeater.PressedImage = CType(resources.GetObject("cb_repeater.PressedImage"), System.Drawing.Image)
        Me.cb_repeater.Size = New System.Drawing.Size(207, 77)
        Me.cb_repeater.TabIndex = 0
        Me.cb_repeater.Text = "　　　　リピーター" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　選択"
        Me.cb_repeater.UseVisualStyleBackColor = True
        '
        'cb_tyumon_new
        '
        Me.cb_tyumon_new.AutoSize = True
        Me.cb_tyumon_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tyumon_new.DefaultImage = CType(resources.GetObject("cb_tyumon_new.DefaultImage"), System.Drawing.Image)
        Me.cb_tyumon_new.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tyumon_new.Location = New System.Drawing.Point(251, 47)
        Me.cb_tyumon_new.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_tyumon_new.Name = "cb_tyumon_new"
        Me.cb_tyumon_new.PressedImage = CType(resources.GetObject("cb_tyumon_new.PressedImage"), System.Drawing.Image)
        Me.cb_tyumon_new.Size = New System.Drawing.Size(160, 55)
        Me.cb_tyumon_new.TabIndex = 1
        Me.cb_tyumon_new.Text = "注文受付登録"
        Me.cb_tyumon_new.UseVisualStyleBackColor = True
        '
        'cb_tyumon_modify
        '
        Me.cb_tyumon_modify.AutoSize = True
        Me.cb_tyumon_modify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tyumon_modify.DefaultImage = CType(resources.GetObject("cb_tyumon_modify.DefaultImage"), System.Drawing.Image)
        Me.cb_tyumon_modify.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tyumon_modify.Location = New System.Drawing.Point(421, 47)
        Me.cb_tyumon_modify.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_tyumon_modify.Name = "cb_tyumon_modify"
        Me.cb_tyumon_modify.PressedImage = CType(resources.GetObject("cb_tyumon_modify.PressedImage"), System.Drawing.Image)
        Me.cb_tyumon_modify.Size = New System.Drawing.Size(160, 55)
        Me.cb_tyumon_modify.TabIndex = 2
        Me.cb_tyumon_modify.Text = "注文受付修正"
        Me.cb_tyumon_modify.UseVisualStyleBackColor = True
        '
        'tp_hassou_v3
        '
        Me.tp_hassou_v3.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.tp_hassou_v3.Controls.Add(Me.GroupBox1)
        Me.tp_hassou_v3.Cursor = System.Windows.Forms.Cursors.Default
        Me.tp_hassou_v3.Location = New System.Drawing.Point(4, 51)
        Me.tp_hassou_v3.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_hassou_v3.Name = "tp_hassou_v3"
        Me.tp_hassou_v3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_hassou_v3.Size = New System.Drawing.Size(845, 459)
        Me.tp_hassou_v3.TabBackgroundImage = CType(resources.GetObject("tp_hassou_v3.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_hassou_v3.Text = "送り状印刷"
        Me.tp_hassou_v3.TabIndex = 0
        Me.tp_hassou_v3.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_hassou_v3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cb_irai_list)
        Me.GroupBox1.Controls.Add(Me.cb_denprint_v3)
        Me.GroupBox1.Controls.Add(Me.cb_re_denprint_v3)
        Me.GroupBox1.Controls.Add(Me.cb_toiawase2)
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(600, 179)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "送り状作成・印刷"
        '
        'cb_irai_list
        '
        Me.cb_irai_list.AutoSize = True
        Me.cb_irai_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_irai_list.DefaultImage = CType(resources.GetObject("cb_irai_list.DefaultImage"), System.Drawing.Image)
        Me.cb_irai_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_irai_list.Location = New System.Drawing.Point(251, 102)
        Me.cb_irai_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_irai_list.Name = "cb_irai_list"
        Me.cb_irai_list.PressedImage = CType(resources.GetObject("cb_irai_list.PressedImage"), System.Drawing.Image)
        Me.cb_irai_list.Size = New System.Drawing.Size(160, 55)
        Me.cb_irai_list.TabIndex = 10
        Me.cb_irai_list.Text = "依頼主一覧表"
        Me.cb_irai_list.UseVisualStyleBackColor = True
        '
        'cb_denprint_v3
        '
        Me.cb_denprint_v3.AutoSize = True
        Me.cb_denprint_v3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_denprint_v3.DefaultImage = CType(resources.GetObject("cb_denprint_v3.DefaultImage"), System.Drawing.Image)
        Me.cb_denprint_v3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_denprint_v3.Location = New System.Drawing.Point(17, 58)
        Me.cb_denprint_v3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_denprint_v3.Name = "cb_denprint_v3"
        Me.cb_denprint_v3.PressedImage = CType(resources.GetObject("cb_denprint_v3.PressedImage"), System.Drawing.Image)
        Me.cb_denprint_v3.Size = New System.Drawing.Size(207, 77)
        Me.cb_denprint_v3.TabIndex = 0
        Me.cb_denprint_v3.Text = "　　　送り状印刷"
        Me.cb_denprint_v3.UseVisualStyleBackColor = True
        '
        'cb_re_denprint_v3
        '
        Me.cb_re_denprint_v3.AutoSize = True
        Me.cb_re_denprint_v3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_re_denprint_v3.DefaultImage = CType(resources.GetObject("cb_re_denprint_v3.DefaultImage"), System.Drawing.Image)
        Me.cb_re_denprint_v3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_re_denprint_v3.Location = New System.Drawing.Point(251, 36)
        Me.cb_re_denprint_v3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_re_denprint_v3.Name = "cb_re_denprint_v3"
        Me.cb_re_denprint_v3.PressedImage = CType(resources.GetObject("cb_re_denprint_v3.PressedImage"), System.Drawing.Image)
        Me.cb_re_denprint_v3.Size = New System.Drawing.Size(160, 55)
        Me.cb_re_denprint_v3.TabIndex = 1
        Me.cb_re_denprint_v3.Text = "売上データ修正"
        Me.cb_re_denprint_v3.UseVisualStyleBackColor = True
        '
        'cb_toiawase2
        '
        Me.cb_toiawase2.AutoSize = True
        Me.cb_toiawase2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_toiawase2.DefaultImage = CType(resources.GetObject("cb_toiawase2.DefaultImage"), System.Drawing.Image)
        Me.cb_toiawase2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_toiawase2.Location = New System.Drawing.Point(421, 36)
        Me.cb_toiawase2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_toiawase2.Name = "cb_toiawase2"
        Me.cb_toiawase2.PressedImage = CType(resources.GetObject("cb_toiawase2.PressedImage"), System.Drawing.Image)
        Me.cb_toiawase2.Size = New System.Drawing.Size(160, 55)
        Me.cb_toiawase2.TabIndex = 9
        Me.cb_toiawase2.Text = "問合せ番号登録"
        Me.cb_toiawase2.UseVisualStyleBackColor = True
        '
        'tp_hassou_seal
        '
        Me.tp_hassou_seal.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.tp_hassou_seal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tp_hassou_seal.Controls.Add(Me.GroupBox12)
        Me.tp_hassou_seal.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tp_hassou_seal.Location = New System.Drawing.Point(4, 51)
        Me.tp_hassou_seal.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_hassou_seal.Name = "tp_hassou_seal"
        Me.tp_hassou_seal.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_hassou_seal.Size = New System.Drawing.Size(845, 459)
        Me.tp_hassou_seal.TabBackgroundImage = CType(resources.GetObject("tp_hassou_seal.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_hassou_seal.Text = "送り状印刷"
        Me.tp_hassou_seal.TabIndex = 11
        Me.tp_hassou_seal.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_hassou_seal.UseVisualStyleBackColor = True
        Me.tp_hassou_seal.Visible = False
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.cb_Seal_meibo)
        Me.GroupBox12.Controls.Add(Me.cb_seal_tuiseki)
        Me.GroupBox12.Controls.Add(Me.cb_seal_iraiList)
        Me.GroupBox12.Controls.Add(Me.cb_seal_print)
        Me.GroupBox12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(19, 19)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox12.Size = New System.Drawing.Size(600, 179)
        Me.GroupBox12.TabIndex = 17
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "送り状作成・印刷"
        '
        'cb_Seal_meibo
        '
        Me.cb_Seal_meibo.AutoSize = True
        Me.cb_Seal_meibo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_Seal_meibo.DefaultImage = CType(resources.GetObject("cb_Seal_meibo.DefaultImage"), System.Drawing.Image)
        Me.cb_Seal_meibo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_Seal_meibo.Location = New System.Drawing.Point(427, 102)
        Me.cb_Seal_meibo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_Seal_meibo.Name = "cb_Seal_meibo"
        Me.cb_Seal_meibo.PressedImage = CType(resources.GetObject("cb_Seal_meibo.PressedImage"), System.Drawing.Image)
        Me.cb_Seal_meibo.Size = New System.Drawing.Size(160, 55)
        Me.cb_Seal_meibo.TabIndex = 19
        Me.cb_Seal_meibo.Text = "お客様名簿印刷"
        Me.cb_Seal_meibo.UseVisualStyleBackColor = True
        '
        'cb_seal_tuiseki
        '
        Me.cb_seal_tuiseki.AutoSize = True
        Me.cb_seal_tuiseki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seal_tuiseki.DefaultImage = CType(resources.GetObject("cb_seal_tuiseki.DefaultImage"), System.Drawing.Image)
        Me.cb_seal_tuiseki.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seal_tuiseki.Location = New System.Drawing.Point(251, 37)
        Me.cb_seal_tuiseki.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seal_tuiseki.Name = "cb_seal_tuiseki"
        Me.cb_seal_tuiseki.PressedImage = CType(resources.GetObject("cb_seal_tuiseki.PressedImage"), System.Drawing.Image)
        Me.cb_seal_tuiseki.Size = New System.Drawing.Size(160, 55)
        Me.cb_seal_tuiseki.TabIndex = 18
        Me.cb_seal_tuiseki.Text = "送り状追跡"
        Me.cb_seal_tuiseki.UseVisualStyleBackColor = True
        '
        'cb_seal_iraiList
        '
        Me.cb_seal_iraiList.AutoSize = True
        Me.cb_seal_iraiList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seal_iraiList.DefaultImage = CType(resources.GetObject("cb_seal_iraiList.DefaultImage"), System.Drawing.Image)
        Me.cb_seal_iraiList.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seal_iraiList.Location = New System.Drawing.Point(251, 102)
        Me.cb_seal_iraiList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seal_iraiList.Name = "cb_seal_iraiList"
        Me.cb_seal_iraiList.PressedImage = CType(resources.GetObject("cb_seal_iraiList.PressedImage"), System.Drawing.Image)
        Me.cb_seal_iraiList.Size = New System.Drawing.Size(160, 55)
        Me.cb_seal_iraiList.TabIndex = 10
        Me.cb_seal_iraiList.Text = "依頼主一覧表"
        Me.cb_seal_iraiList.UseVisualStyleBackColor = True
        '
        'cb_seal_print
        '
        Me.cb_seal_print.AutoSize = True
        Me.cb_seal_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seal_print.DefaultImage = CType(resources.GetObject("cb_seal_print.DefaultImage"), System.Drawing.Image)
        Me.cb_seal_print.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seal_print.Location = New System.Drawing.Point(17, 58)
        Me.cb_seal_print.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seal_print.Name = "cb_seal_print"
        Me.cb_seal_print.PressedImage = CType(resources.GetObject("cb_seal_print.PressedImage"), System.Drawing.Image)
        Me.cb_seal_print.Size = New System.Drawing.Size(207, 77)
        Me.cb_seal_print.TabIndex = 0
        Me.cb_seal_print.Text = "　　　送り状印刷"
        Me.cb_seal_print.UseVisualStyleBackColor = True
        '
        'tp_kanri
        '
        Me.tp_kanri.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.tp_kanri.Controls.Add(Me.GroupBox6)
        Me.tp_kanri.Controls.Add(Me.gb_keikaku_premium)
        Me.tp_kanri.Location = New System.Drawing.Point(4, 51)
        Me.tp_kanri.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_kanri.Name = "tp_kanri"
        Me.tp_kanri.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_kanri.Size = New System.Drawing.Size(845, 459)
        Me.tp_kanri.TabBackgroundImage = CType(resources.GetObject("tp_kanri.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_kanri.Text = "発送管理"
        Me.tp_kanri.TabIndex = 9
        Me.tp_kanri.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_kanri.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.cb_hasoubi)
        Me.GroupBox6.Controls.Add(Me.cb_hasou_list)
        Me.GroupBox6.Controls.Add(Me.cb_dentuiseki)
        Me.GroupBox6.Controls.Add(Me.cb_hasou_syokai)
        Me.GroupBox6.Controls.Add(Me.cb_kanryo_mail_hina)
        Me.GroupBox6.Controls.Add(Me.cb_kanryo_mail)
        Me.GroupBox6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 200)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(600, 245)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "発送完了"
        '
        'cb_hasoubi
        '
        Me.cb_hasoubi.AutoSize = True
        Me.cb_hasoubi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hasoubi.DefaultImage = CType(resources.GetObject("cb_hasoubi.DefaultImage"), System.Drawing.Image)
        Me.cb_hasoubi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hasoubi.Location = New System.Drawing.Point(15, 91)
        Me.cb_hasoubi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hasoubi.Name = "cb_hasoubi"
        Me.cb_hasoubi.PressedImage = CType(resources.GetObject("cb_hasoubi.PressedImage"), System.Drawing.Image)
        Me.cb_hasoubi.Size = New System.Drawing.Size(207, 77)
        Me.cb_hasoubi.TabIndex = 14
        Me.cb_hasoubi.Text = "　　　　発送完了" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　登録"
        Me.cb_hasoubi.UseVisualStyleBackColor = True
        '
        'cb_hasou_list
        '
        Me.cb_hasou_list.AutoSize = True
        Me.cb_hasou_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hasou_list.DefaultImage = CType(resources.GetObject("cb_hasou_list.DefaultImage"), System.Drawing.Image)
        Me.cb_hasou_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hasou_list.Location = New System.Drawing.Point(251, 102)
        Me.cb_hasou_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hasou_list.Name = "cb_hasou_list"
        Me.cb_hasou_list.PressedImage = CType(resources.GetObject("cb_hasou_list.PressedImage"), System.Drawing.Image)
        Me.cb_hasou_list.Size = New System.Drawing.Size(160, 55)
        Me.cb_hasou_list.TabIndex = 16
        Me.cb_hasou_list.Text = "発送一覧表"
        Me.cb_hasou_list.UseVisualStyleBackColor = True
        '
        'cb_dentuiseki
        '
        Me.cb_dentuiseki.AutoSize = True
        Me.cb_dentuiseki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_dentuiseki.DefaultImage = CType(resources.GetObject("cb_dentuiseki.DefaultImage"), System.Drawing.Image)
        Me.cb_dentuiseki.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_dentuiseki.Location = New System.Drawing.Point(421, 36)
        Me.cb_dentuiseki.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_dentuiseki.Name = "cb_dentuiseki"
        Me.cb_dentuiseki.PressedImage = CType(resources.GetObject("cb_dentuiseki.PressedImage"), System.Drawing.Image)
        Me.cb_dentuiseki.Size = New System.Drawing.Size(160, 55)
        Me.cb_dentuiseki.TabIndex = 17
        Me.cb_dentuiseki.Text = "送り状追跡"
        Me.cb_dentuiseki.UseVisualStyleBackColor = True
        '
        'cb_hasou_syokai
        '
        Me.cb_hasou_syokai.AutoSize = True
        Me.cb_hasou_syokai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hasou_syokai.DefaultImage = CType(resources.GetObject("cb_hasou_syokai.DefaultImage"), System.Drawing.Image)
        Me.cb_hasou_syokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hasou_syokai.Location = New System.Drawing.Point(251, 36)
        Me.cb_hasou_syokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hasou_syokai.Name = "cb_hasou_syokai"
        Me.cb_hasou_syokai.PressedImage = CType(resources.GetObject("cb_hasou_syokai.PressedImage"), System.Drawing.Image)
        Me.cb_hasou_syokai.Size = New System.Drawing.Size(160, 55)
        Me.cb_hasou_syokai.TabIndex = 15
        Me.cb_hasou_syokai.Text = "発送状況照会"
        Me.cb_hasou_syokai.UseVisualStyleBackColor = True
        '
        'cb_kanryo_mail_hina
        '
        Me.cb_kanryo_mail_hina.AutoSize = True
        Me.cb_kanryo_mail_hina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kanryo_mail_hina.DefaultImage = CType(resources.GetObject("cb_kanryo_mail_hina.DefaultImage"), System.Drawing.Image)
        Me.cb_kanryo_mail_hina.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kanryo_mail_hina.Location = New System.Drawing.Point(421, 168)
        Me.cb_kanryo_mail_hina.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kanryo_mail_hina.Name = "cb_kanryo_mail_hina"
        Me.cb_kanryo_mail_hina.PressedImage = CType(resources.GetObject("cb_kanryo_mail_hina.PressedImage"), System.Drawing.Image)
        Me.cb_kanryo_mail_hina.Size = New System.Drawing.Size(160, 55)
        Me.cb_kanryo_mail_hina.TabIndex = 19
        Me.cb_kanryo_mail_hina.Text = "発送完了連絡設定"
        Me.cb_kanryo_mail_hina.UseVisualStyleBackColor = True
        '
        'cb_kanryo_mail
        '
        Me.cb_kanryo_mail.AutoSize = True
        Me.cb_kanryo_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kanryo_mail.DefaultImage = CType(resources.GetObject("cb_kanryo_mail.DefaultImage"), System.Drawing.Image)
        Me.cb_kanryo_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kanryo_mail.Location = New System.Drawing.Point(251, 168)
        Me.cb_kanryo_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kanryo_mail.Name = "cb_kanryo_mail"
        Me.cb_kanryo_mail.PressedImage = CType(resources.GetObject("cb_kanryo_mail.PressedImage"), System.Drawing.Image)
        Me.cb_kanryo_mail.Size = New System.Drawing.Size(160, 55)
        Me.cb_kanryo_mail.TabIndex = 18
        Me.cb_kanryo_mail.Text = "発送完了連絡"
        Me.cb_kanryo_mail.UseVisualStyleBackColor = True
        '
        'gb_keikaku_premium
        '
        Me.gb_keikaku_premium.BackColor = System.Drawing.Color.Transparent
        Me.gb_keikaku_premium.Controls.Add(Me.cb_hassou_keikaku)
        Me.gb_keikaku_premium.Controls.Add(Me.cb_hasouyotei_list)
        Me.gb_keikaku_premium.Controls.Add(Me.cb_yotei_mail_hina)
        Me.gb_keikaku_premium.Controls.Add(Me.cb_yotei_mail)
        Me.gb_keikaku_premium.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_keikaku_premium.Location = New System.Drawing.Point(6, 8)
        Me.gb_keikaku_premium.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb_keikaku_premium.Name = "gb_keikaku_premium"
        Me.gb_keikaku_premium.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb_keikaku_premium.Size = New System.Drawing.Size(600, 179)
        Me.gb_keikaku_premium.TabIndex = 14
        Me.gb_keikaku_premium.TabStop = False
        Me.gb_keikaku_premium.Text = "発送計画"
        '
        'cb_hassou_keikaku
        '
        Me.cb_hassou_keikaku.AutoSize = True
        Me.cb_hassou_keikaku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hassou_keikaku.DefaultImage = CType(resources.GetObject("cb_hassou_keikaku.DefaultImage"), System.Drawing.Image)
        Me.cb_hassou_keikaku.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hassou_keikaku.Location = New System.Drawing.Point(17, 58)
        Me.cb_hassou_keikaku.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hassou_keikaku.Name = "cb_hassou_keikaku"
        Me.cb_hassou_keikaku.PressedImage = CType(resources.GetObject("cb_hassou_keikaku.PressedImage"), System.Drawing.Image)
        Me.cb_hassou_keikaku.Size = New System.Drawing.Size(207, 77)
        Me.cb_hassou_keikaku.TabIndex = 3
        Me.cb_hassou_keikaku.Text = "　　　発送予定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　計画"
        Me.cb_hassou_keikaku.UseVisualStyleBackColor = True
        '
        'cb_hasouyotei_list
        '
        Me.cb_hasouyotei_list.AutoSize = True
        Me.cb_hasouyotei_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hasouyotei_list.DefaultImage = CType(resources.GetObject("cb_hasouyotei_list.DefaultImage"), System.Drawing.Image)
        Me.cb_hasouyotei_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hasouyotei_list.Location = New System.Drawing.Point(251, 36)
        Me.cb_hasouyotei_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hasouyotei_list.Name = "cb_hasouyotei_list"
        Me.cb_hasouyotei_list.PressedImage = CType(resources.GetObject("cb_hasouyotei_list.PressedImage"), System.Drawing.Image)
        Me.cb_hasouyotei_list.Size = New System.Drawing.Size(160, 55)
        Me.cb_hasouyotei_list.TabIndex = 4
        Me.cb_hasouyotei_list.Text = "発送予定一覧表"
        Me.cb_hasouyotei_list.UseVisualStyleBackColor = True
        '
        'cb_yotei_mail_hina
        '
        Me.cb_yotei_mail_hina.AutoSize = True
        Me.cb_yotei_mail_hina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yotei_mail_hina.DefaultImage = CType(resources.GetObject("cb_yotei_mail_hina.DefaultImage"), System.Drawing.Image)
        Me.cb_yotei_mail_hina.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yotei_mail_hina.Location = New System.Drawing.Point(421, 102)
        Me.cb_yotei_mail_hina.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yotei_mail_hina.Name = "cb_yotei_mail_hina"
        Me.cb_yotei_mail_hina.PressedImage = CType(resources.GetObject("cb_yotei_mail_hina.PressedImage"), System.Drawing.Image)
        Me.cb_yotei_mail_hina.Size = New System.Drawing.Size(160, 55)
        Me.cb_yotei_mail_hina.TabIndex = 11
        Me.cb_yotei_mail_hina.Text = "発送予定連絡設定"
        Me.cb_yotei_mail_hina.UseVisualStyleBackColor = True
        '
        'cb_yotei_mail
        '
        Me.cb_yotei_mail.AutoSize = True
        Me.cb_yotei_mail.BackColor = System.Drawing.SystemColors.Control
        Me.cb_yotei_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yotei_mail.DefaultImage = CType(resources.GetObject("cb_yotei_mail.DefaultImage"), System.Drawing.Image)
        Me.cb_yotei_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yotei_mail.Location = New System.Drawing.Point(251, 102)
        Me.cb_yotei_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yotei_mail.Name = "cb_yotei_mail"
        Me.cb_yotei_mail.PressedImage = CType(resources.GetObject("cb_yotei_mail.PressedImage"), System.Drawing.Image)
        Me.cb_yotei_mail.Size = New System.Drawing.Size(160, 55)
        Me.cb_yotei_mail.TabIndex = 10
        Me.cb_yotei_mail.Text = "発送予定連絡"
        Me.cb_yotei_mail.UseVisualStyleBackColor = False
        '
        'tp_seikyu
        '
        Me.tp_seikyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.tp_seikyu.Controls.Add(Me.GroupBox8)
        Me.tp_seikyu.Controls.Add(Me.GroupBox7)
        Me.tp_seikyu.Location = New System.Drawing.Point(4, 51)
        Me.tp_seikyu.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_seikyu.Name = "tp_seikyu"
        Me.tp_seikyu.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_seikyu.SingleBorderColor = System.Drawing.SystemColors.Control
        Me.tp_seikyu.Size = New System.Drawing.Size(845, 459)
        Me.tp_seikyu.TabBackgroundImage = CType(resources.GetObject("tp_seikyu.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_seikyu.Text = "請求・入金"
        Me.tp_seikyu.TabIndex = 1
        Me.tp_seikyu.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_seikyu.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cb_nyukin)
        Me.GroupBox8.Controls.Add(Me.cb_nyukin_gokei)
        Me.GroupBox8.Controls.Add(Me.cb_nyukin_mail_hina)
        Me.GroupBox8.Controls.Add(Me.cb_minyukin_list)
        Me.GroupBox8.Controls.Add(Me.cb_nyukin_mail)
        Me.GroupBox8.Controls.Add(Me.cb_nyukin_gokei_month)
        Me.GroupBox8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 156)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(600, 245)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "入金入力"
        '
        'cb_nyukin
        '
        Me.cb_nyukin.AutoSize = True
        Me.cb_nyukin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin.DefaultImage = CType(resources.GetObject("cb_nyukin.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin.Location = New System.Drawing.Point(15, 91)
        Me.cb_nyukin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin.Name = "cb_nyukin"
        Me.cb_nyukin.PressedImage = CType(resources.GetObject("cb_nyukin.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin.Size = New System.Drawing.Size(207, 77)
        Me.cb_nyukin.TabIndex = 4
        Me.cb_nyukin.Text = "　　　入金入力"
        Me.cb_nyukin.UseVisualStyleBackColor = True
        '
        'cb_nyukin_gokei
        '
        Me.cb_nyukin_gokei.AutoSize = True
        Me.cb_nyukin_gokei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_gokei.DefaultImage = CType(resources.GetObject("cb_nyukin_gokei.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin_gokei.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_gokei.Location = New System.Drawing.Point(251, 102)
        Me.cb_nyukin_gokei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_gokei.Name = "cb_nyukin_gokei"
        Me.cb_nyukin_gokei.PressedImage = CType(resources.GetObject("cb_nyukin_gokei.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin_gokei.Size = New System.Drawing.Size(160, 55)
        Me.cb_nyukin_gokei.TabIndex = 6
        Me.cb_nyukin_gokei.Text = "入金方法別" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "合計表"
        Me.cb_nyukin_gokei.UseVisualStyleBackColor = True
        '
        'cb_nyukin_mail_hina
        '
        Me.cb_nyukin_mail_hina.AutoSize = True
        Me.cb_nyukin_mail_hina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_mail_hina.DefaultImage = CType(resources.GetObject("cb_nyukin_mail_hina.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin_mail_hina.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_mail_hina.Location = New System.Drawing.Point(421, 168)
        Me.cb_nyukin_mail_hina.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_mail_hina.Name = "cb_nyukin_mail_hina"
        Me.cb_nyukin_mail_hina.PressedImage = CType(resources.GetObject("cb_nyukin_mail_hina.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin_mail_hina.Size = New System.Drawing.Size(160, 55)
        Me.cb_nyukin_mail_hina.TabIndex = 9
        Me.cb_nyukin_mail_hina.Text = "入金連絡設定"
        Me.cb_nyukin_mail_hina.UseVisualStyleBackColor = True
        '
        'cb_minyukin_list
        '
        Me.cb_minyukin_list.AutoSize = True
        Me.cb_minyukin_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_minyukin_list.DefaultImage = CType(resources.GetObject("cb_minyukin_list.DefaultImage"), System.Drawing.Image)
        Me.cb_minyukin_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_minyukin_list.Location = New System.Drawing.Point(251, 36)
        Me.cb_minyukin_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_minyukin_list.Name = "cb_minyukin_list"
        Me.cb_minyukin_list.PressedImage = CType(resources.GetObject("cb_minyukin_list.PressedImage"), System.Drawing.Image)
        Me.cb_minyukin_list.Size = New System.Drawing.Size(160, 55)
        Me.cb_minyukin_list.TabIndex = 5
        Me.cb_minyukin_list.Text = "未入金一覧表"
        Me.cb_minyukin_list.UseVisualStyleBackColor = True
        '
        'cb_nyukin_mail
        '
        Me.cb_nyukin_mail.AutoSize = True
        Me.cb_nyukin_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_mail.DefaultImage = CType(resources.GetObject("cb_nyukin_mail.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_mail.Location = New System.Drawing.Point(251, 168)
        Me.cb_nyukin_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_mail.Name = "cb_nyukin_mail"
        Me.cb_nyukin_mail.PressedImage = CType(resources.GetObject("cb_nyukin_mail.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin_mail.Size = New System.Drawing.Size(160, 55)
        Me.cb_nyukin_mail.TabIndex = 8
        Me.cb_nyukin_mail.Text = "入金連絡"
        Me.cb_nyukin_mail.UseVisualStyleBackColor = True
        '
        'cb_nyukin_gokei_month
        '
        Me.cb_nyukin_gokei_month.AutoSize = True
        Me.cb_nyukin_gokei_month.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_gokei_month.DefaultImage = CType(resources.GetObject("cb_nyukin_gokei_month.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin_gokei_month.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_gokei_month.Location = New System.Drawing.Point(421, 102)
        Me.cb_nyukin_gokei_month.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_gokei_month.Name = "cb_nyukin_gokei_month"
        Me.cb_nyukin_gokei_month.PressedImage = CType(resources.GetObject("cb_nyukin_gokei_month.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin_gokei_month.Size = New System.Drawing.Size(160, 55)
        Me.cb_nyukin_gokei_month.TabIndex = 7
        Me.cb_nyukin_gokei_month.Text = "月別入金方法別" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "合計表"
        Me.cb_nyukin_gokei_month.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cb_seikyusyo)
        Me.GroupBox7.Controls.Add(Me.cb_seikyu_itiran)
        Me.GroupBox7.Controls.Add(Me.cb_seikyubi)
        Me.GroupBox7.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(600, 135)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "請求書印刷"
        '
        'cb_seikyusyo
        '
        Me.cb_seikyusyo.AutoSize = True
        Me.cb_seikyusyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyusyo.DefaultImage = CType(resources.GetObject("cb_seikyusyo.DefaultImage"), System.Drawing.Image)
        Me.cb_seikyusyo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyusyo.Location = New System.Drawing.Point(17, 36)
        Me.cb_seikyusyo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyusyo.Name = "cb_seikyusyo"
        Me.cb_seikyusyo.PressedImage = CType(resources.GetObject("cb_seikyusyo.PressedImage"), System.Drawing.Image)
        Me.cb_seikyusyo.Size = New System.Drawing.Size(207, 77)
        Me.cb_seikyusyo.TabIndex = 0
        Me.cb_seikyusyo.Text = "　　　請　求　書" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　郵便取扱票印刷"
        Me.cb_seikyusyo.UseVisualStyleBackColor = True
        '
        'cb_seikyu_itiran
        '
        Me.cb_seikyu_itiran.AutoSize = True
        Me.cb_seikyu_itiran.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu_itiran.DefaultImage = CType(resources.GetObject("cb_seikyu_itiran.DefaultImage"), System.Drawing.Image)
        Me.cb_seikyu_itiran.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu_itiran.Location = New System.Drawing.Point(251, 47)
        Me.cb_seikyu_itiran.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyu_itiran.Name = "cb_seikyu_itiran"
        Me.cb_seikyu_itiran.PressedImage = CType(resources.GetObject("cb_seikyu_itiran.PressedImage"), System.Drawing.Image)
        Me.cb_seikyu_itiran.Size = New System.Drawing.Size(160, 55)
        Me.cb_seikyu_itiran.TabIndex = 2
        Me.cb_seikyu_itiran.Text = "請求一覧照会"
        Me.cb_seikyu_itiran.UseVisualStyleBackColor = True
        '
        'cb_seikyubi
        '
        Me.cb_seikyubi.AutoSize = True
        Me.cb_seikyubi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyubi.DefaultImage = CType(resources.GetObject("cb_seikyubi.DefaultImage"), System.Drawing.Image)
        Me.cb_seikyubi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyubi.Location = New System.Drawing.Point(421, 47)
        Me.cb_seikyubi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyubi.Name = "cb_seikyubi"
        Me.cb_seikyubi.PressedImage = CType(resources.GetObject("cb_seikyubi.PressedImage"), System.Drawing.Image)
        Me.cb_seikyubi.Size = New System.Drawing.Size(160, 55)
        Me.cb_seikyubi.TabIndex = 3
        Me.cb_seikyubi.Text = "請求データ削除"
        Me.cb_seikyubi.UseVisualStyleBackColor = True
        '
        'tp_syukei
        '
        Me.tp_syukei.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.tp_syukei.Controls.Add(Me.cb_kenbetuhasou)
        Me.tp_syukei.Controls.Add(Me.cb_zennenhi)
        Me.tp_syukei.Controls.Add(Me.cb_syukei)
        Me.tp_syukei.Location = New System.Drawing.Point(4, 51)
        Me.tp_syukei.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_syukei.Name = "tp_syukei"
        Me.tp_syukei.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_syukei.Size = New System.Drawing.Size(845, 459)
        Me.tp_syukei.TabBackgroundImage = CType(resources.GetObject("tp_syukei.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_syukei.Text = "集計"
        Me.tp_syukei.TabIndex = 2
        Me.tp_syukei.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_syukei.UseVisualStyleBackColor = True
        '
        'cb_kenbetuhasou
        '
        Me.cb_kenbetuhasou.AutoSize = True
        Me.cb_kenbetuhasou.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kenbetuhasou.DefaultImage = CType(resources.GetObject("cb_kenbetuhasou.DefaultImage"), System.Drawing.Image)
        Me.cb_kenbetuhasou.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kenbetuhasou.Location = New System.Drawing.Point(23, 133)
        Me.cb_kenbetuhasou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kenbetuhasou.Name = "cb_kenbetuhasou"
        Me.cb_kenbetuhasou.PressedImage = CType(resources.GetObject("cb_kenbetuhasou.PressedImage"), System.Drawing.Image)
        Me.cb_kenbetuhasou.Size = New System.Drawing.Size(207, 77)
        Me.cb_kenbetuhasou.TabIndex = 3
        Me.cb_kenbetuhasou.Text = "　　　県別発送件数"
        Me.cb_kenbetuhasou.UseVisualStyleBackColor = True
        '
        'cb_zennenhi
        '
        Me.cb_zennenhi.AutoSize = True
        Me.cb_zennenhi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zennenhi.DefaultImage = CType(resources.GetObject("cb_zennenhi.DefaultImage"), System.Drawing.Image)
        Me.cb_zennenhi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zennenhi.Location = New System.Drawing.Point(270, 36)
        Me.cb_zennenhi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_zennenhi.Name = "cb_zennenhi"
        Me.cb_zennenhi.PressedImage = CType(resources.GetObject("cb_zennenhi.PressedImage"), System.Drawing.Image)
        Me.cb_zennenhi.Size = New System.Drawing.Size(207, 77)
        Me.cb_zennenhi.TabIndex = 2
        Me.cb_zennenhi.Text = "　　　前年対比"
        Me.cb_zennenhi.UseVisualStyleBackColor = True
        '
        'cb_syukei
        '
        Me.cb_syukei.AutoSize = True
        Me.cb_syukei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syukei.DefaultImage = CType(resources.GetObject("cb_syukei.DefaultImage"), System.Drawing.Image)
        Me.cb_syukei.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syukei.Location = New System.Drawing.Point(23, 36)
        Me.cb_syukei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syukei.Name = "cb_syukei"
        Me.cb_syukei.PressedImage = CType(resources.GetObject("cb_syukei.PressedImage"), System.Drawing.Image)
        Me.cb_syukei.Size = New System.Drawing.Size(207, 77)
        Me.cb_syukei.TabIndex = 1
        Me.cb_syukei.Text = "　　　売上集計表"
        Me.cb_syukei.UseVisualStyleBackColor = True
        '
        'tp_season
        '
        Me.tp_season.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tp_season.Controls.Add(Me.GcShapeButton1)
        Me.tp_season.Controls.Add(Me.cb_taisyo_kanri)
        Me.tp_season.Controls.Add(Me.cb_info_mail_hina)
        Me.tp_season.Controls.Add(Me.cb_info_mail)
        Me.tp_season.Controls.Add(Me.cb_kokyaku_meibo)
        Me.tp_season.Controls.Add(Me.cb_toriatukai)
        Me.tp_season.Controls.Add(Me.cb_hagaki_label)
        Me.tp_season.Controls.Add(Me.cb_tyumonsyo)
        Me.tp_season.Location = New System.Drawing.Point(4, 51)
        Me.tp_season.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_season.Name = "tp_season"
        Me.tp_season.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_season.Size = New System.Drawing.Size(845, 459)
        Me.tp_season.TabBackgroundImage = CType(resources.GetObject("tp_season.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_season.Text = "シーズン"
        Me.tp_season.TabIndex = 4
        Me.tp_season.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_season.UseVisualStyleBackColor = True
        '
        'GcShapeButton1
        '
        Me.GcShapeButton1.AutoSize = True
        Me.GcShapeButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcShapeButton1.DefaultImage = CType(resources.GetObject("GcShapeButton1.DefaultImage"), System.Drawing.Image)
        Me.GcShapeButton1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcShapeButton1.Location = New System.Drawing.Point(270, 36)
        Me.GcShapeButton1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GcShapeButton1.Name = "GcShapeButton1"
        Me.GcShapeButton1.PressedImage = CType(resources.GetObject("GcShapeButton1.PressedImage"), System.Drawing.Image)
        Me.GcShapeButton1.Size = New System.Drawing.Size(207, 77)
        Me.GcShapeButton1.TabIndex = 8
        Me.GcShapeButton1.Text = "購入商品名簿印刷"
        Me.GcShapeButton1.UseVisualStyleBackColor = True
        '
        'cb_taisyo_kanri
        '
        Me.cb_taisyo_kanri.AutoSize = True
        Me.cb_taisyo_kanri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_taisyo_kanri.DefaultImage = CType(resources.GetObject("cb_taisyo_kanri.DefaultImage"), System.Drawing.Image)
        Me.cb_taisyo_kanri.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_taisyo_kanri.Location = New System.Drawing.Point(270, 327)
        Me.cb_taisyo_kanri.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_taisyo_kanri.Name = "cb_taisyo_kanri"
        Me.cb_taisyo_kanri.PressedImage = CType(resources.GetObject("cb_taisyo_kanri.PressedImage"), System.Drawing.Image)
        Me.cb_taisyo_kanri.Size = New System.Drawing.Size(207, 77)
        Me.cb_taisyo_kanri.TabIndex = 7
        Me.cb_taisyo_kanri.Text = "印刷対象者管理"
        Me.cb_taisyo_kanri.UseVisualStyleBackColor = True
        Me.cb_taisyo_kanri.Visible = False
        '
        'cb_info_mail_hina
        '
        Me.cb_info_mail_hina.AutoSize = True
        Me.cb_info_mail_hina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_info_mail_hina.DefaultImage = CType(resources.GetObject("cb_info_mail_hina.DefaultImage"), System.Drawing.Image)
        Me.cb_info_mail_hina.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_info_mail_hina.Location = New System.Drawing.Point(270, 230)
        Me.cb_info_mail_hina.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_info_mail_hina.Name = "cb_info_mail_hina"
        Me.cb_info_mail_hina.PressedImage = CType(resources.GetObject("cb_info_mail_hina.PressedImage"), System.Drawing.Image)
        Me.cb_info_mail_hina.Size = New System.Drawing.Size(207, 77)
        Me.cb_info_mail_hina.TabIndex = 6
        Me.cb_info_mail_hina.Text = "お知らせ連絡設定"
        Me.cb_info_mail_hina.UseVisualStyleBackColor = True
        '
        'cb_info_mail
        '
        Me.cb_info_mail.AutoSize = True
        Me.cb_info_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_info_mail.DefaultImage = CType(resources.GetObject("cb_info_mail.DefaultImage"), System.Drawing.Image)
        Me.cb_info_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_info_mail.Location = New System.Drawing.Point(270, 133)
        Me.cb_info_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_info_mail.Name = "cb_info_mail"
        Me.cb_info_mail.PressedImage = CType(resources.GetObject("cb_info_mail.PressedImage"), System.Drawing.Image)
        Me.cb_info_mail.Size = New System.Drawing.Size(207, 77)
        Me.cb_info_mail.TabIndex = 5
        Me.cb_info_mail.Text = "お知らせ連絡"
        Me.cb_info_mail.UseVisualStyleBackColor = True
        '
        'cb_kokyaku_meibo
        '
        Me.cb_kokyaku_meibo.AutoSize = True
        Me.cb_kokyaku_meibo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kokyaku_meibo.DefaultImage = CType(resources.GetObject("cb_kokyaku_meibo.DefaultImage"), System.Drawing.Image)
        Me.cb_kokyaku_meibo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kokyaku_meibo.Location = New System.Drawing.Point(23, 327)
        Me.cb_kokyaku_meibo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kokyaku_meibo.Name = "cb_kokyaku_meibo"
        Me.cb_kokyaku_meibo.PressedImage = CType(resources.GetObject("cb_kokyaku_meibo.PressedImage"), System.Drawing.Image)
        Me.cb_kokyaku_meibo.Size = New System.Drawing.Size(207, 77)
        Me.cb_kokyaku_meibo.TabIndex = 1
        Me.cb_kokyaku_meibo.Text = "お客様名簿印刷"
        Me.cb_kokyaku_meibo.UseVisualStyleBackColor = True
        '
        'cb_toriatukai
        '
        Me.cb_toriatukai.AutoSize = True
        Me.cb_toriatukai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_toriatukai.DefaultImage = CType(resources.GetObject("cb_toriatukai.DefaultImage"), System.Drawing.Image)
        Me.cb_toriatukai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_toriatukai.Location = New System.Drawing.Point(23, 230)
        Me.cb_toriatukai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_toriatukai.Name = "cb_toriatukai"
        Me.cb_toriatukai.PressedImage = CType(resources.GetObject("cb_toriatukai.PressedImage"), System.Drawing.Image)
        Me.cb_toriatukai.Size = New System.Drawing.Size(207, 77)
        Me.cb_toriatukai.TabIndex = 4
        Me.cb_toriatukai.Text = "郵便取扱票印刷"
        Me.cb_toriatukai.UseVisualStyleBackColor = True
        '
        'cb_hagaki_label
        '
        Me.cb_hagaki_label.AutoSize = True
        Me.cb_hagaki_label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hagaki_label.DefaultImage = CType(resources.GetObject("cb_hagaki_label.DefaultImage"), System.Drawing.Image)
        Me.cb_hagaki_label.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hagaki_label.Location = New System.Drawing.Point(23, 133)
        Me.cb_hagaki_label.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_hagaki_label.Name = "cb_hagaki_label"
        Me.cb_hagaki_label.PressedImage = CType(resources.GetObject("cb_hagaki_label.PressedImage"), System.Drawing.Image)
        Me.cb_hagaki_label.Size = New System.Drawing.Size(207, 77)
        Me.cb_hagaki_label.TabIndex = 2
        Me.cb_hagaki_label.Text = "はがき・ラベル印刷"
        Me.cb_hagaki_label.UseVisualStyleBackColor = True
        '
        'cb_tyumonsyo
        '
        Me.cb_tyumonsyo.AutoSize = True
        Me.cb_tyumonsyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tyumonsyo.DefaultImage = CType(resources.GetObject("cb_tyumonsyo.DefaultImage"), System.Drawing.Image)
        Me.cb_tyumonsyo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tyumonsyo.Location = New System.Drawing.Point(23, 36)
        Me.cb_tyumonsyo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_tyumonsyo.Name = "cb_tyumonsyo"
        Me.cb_tyumonsyo.PressedImage = CType(resources.GetObject("cb_tyumonsyo.PressedImage"), System.Drawing.Image)
        Me.cb_tyumonsyo.Size = New System.Drawing.Size(207, 77)
        Me.cb_tyumonsyo.TabIndex = 0
        Me.cb_tyumonsyo.Text = "注文書一括印刷"
        Me.cb_tyumonsyo.UseVisualStyleBackColor = True
        '
        'tp_etc
        '
        Me.tp_etc.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.tp_etc.Controls.Add(Me.cb_mailimportconf)
        Me.tp_etc.Controls.Add(Me.cb_mailimport)
        Me.tp_etc.Controls.Add(Me.GcShapeButton4)
        Me.tp_etc.Controls.Add(Me.cb_yoyaku_mail_hina)
        Me.tp_etc.Controls.Add(Me.GcShapeButton2)
        Me.tp_etc.Controls.Add(Me.cb_yoyaku_mail)
        Me.tp_etc.Controls.Add(Me.cb_kikan)
        Me.tp_etc.Controls.Add(Me.cb_yoyaku)
        Me.tp_etc.Location = New System.Drawing.Point(4, 51)
        Me.tp_etc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_etc.Name = "tp_etc"
        Me.tp_etc.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_etc.SingleBorderColor = System.Drawing.SystemColors.Control
        Me.tp_etc.Size = New System.Drawing.Size(845, 459)
        Me.tp_etc.TabBackgroundImage = CType(resources.GetObject("tp_etc.TabBackgroundImage"), System.Drawing.Image)
        Me.tp_etc.Text = "取込・予約"
        Me.tp_etc.TabIndex = 8
        Me.tp_etc.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(85, 47))
        Me.tp_etc.UseVisualStyleBackColor = True
        '
        'cb_mailimportconf
        '
        Me.cb_mailimportconf.AutoSize = True
        Me.cb_mailimportconf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mailimportconf.DefaultImage = CType(resources.GetObject("cb_mailimportconf.DefaultImage"), System.Drawing.Image)
        Me.cb_mailimportconf.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mailimportconf.Location = New System.Drawing.Point(270, 365)
        Me.cb_mailimportconf.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mailimportconf.Name = "cb_mailimportconf"
        Me.cb_mailimportconf.PressedImage = CType(resources.GetObject("cb_mailimportconf.PressedImage"), System.Drawing.Image)
        Me.cb_mailimportconf.Size = New System.Drawing.Size(207, 77)
        Me.cb_mailimportconf.TabIndex = 11
        Me.cb_mailimportconf.Text = "注文メール取込設定"
        Me.cb_mailimportconf.UseVisualStyleBackColor = True
        '
        'cb_mailimport
        '
        Me.cb_mailimport.AutoSize = True
        Me.cb_mailimport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mailimport.DefaultImage = CType(resources.GetObject("cb_mailimport.DefaultImage"), System.Drawing.Image)
        Me.cb_mailimport.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mailimport.Location = New System.Drawing.Point(23, 365)
        Me.cb_mailimport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mailimport.Name = "cb_mailimport"
        Me.cb_mailimport.PressedImage = CType(resources.GetObject("cb_mailimport.PressedImage"), System.Drawing.Image)
        Me.cb_mailimport.Size = New System.Drawing.Size(207, 77)
        Me.cb_mailimport.TabIndex = 10
        Me.cb_mailimport.Text = "注文メール取込"
        Me.cb_mailimport.UseVisualStyleBackColor = True
        '
        'GcShapeButton4
        '
        Me.GcShapeButton4.AutoSize = True
        Me.GcShapeButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcShapeButton4.DefaultImage = CType(resources.GetObject("GcShapeButton4.DefaultImage"), System.Drawing.Image)
        Me.GcShapeButton4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcShapeButton4.Location = New System.Drawing.Point(270, 267)
        Me.GcShapeButton4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GcShapeButton4.Name = "GcShapeButton4"
        Me.GcShapeButton4.PressedImage = CType(resources.GetObject("GcShapeButton4.PressedImage"), System.Drawing.Image)
        Me.GcShapeButton4.Size = New System.Drawing.Size(207, 77)
        Me.GcShapeButton4.TabIndex = 8
        Me.GcShapeButton4.Text = "大量データ作成支援"
        Me.GcShapeButton4.UseVisualStyleBackColor = True
        '
        'cb_yoyaku_mail_hina
        '
        Me.cb_yoyaku_mail_hina.AutoSize = True
        Me.cb_yoyaku_mail_hina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yoyaku_mail_hina.DefaultImage = CType(resources.GetObject("cb_yoyaku_mail_hina.DefaultImage"), System.Drawing.Image)
        Me.cb_yoyaku_mail_hina.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yoyaku_mail_hina.Location = New System.Drawing.Point(270, 129)
        Me.cb_yoyaku_mail_hina.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yoyaku_mail_hina.Name = "cb_yoyaku_mail_hina"
        Me.cb_yoyaku_mail_hina.PressedImage = CType(resources.GetObject("cb_yoyaku_mail_hina.PressedImage"), System.Drawing.Image)
        Me.cb_yoyaku_mail_hina.Size = New System.Drawing.Size(207, 77)
        Me.cb_yoyaku_mail_hina.TabIndex = 7
        Me.cb_yoyaku_mail_hina.Text = "予約受付確認連絡設定"
        Me.cb_yoyaku_mail_hina.UseVisualStyleBackColor = True
        '
        'GcShapeButton2
        '
        Me.GcShapeButton2.AutoSize = True
        Me.GcShapeButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcShapeButton2.DefaultImage = CType(resources.GetObject("GcShapeButton2.DefaultImage"), System.Drawing.Image)
        Me.GcShapeButton2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcShapeButton2.Location = New System.Drawing.Point(23, 267)
        Me.GcShapeButton2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GcShapeButton2.Name = "GcShapeButton2"
        Me.GcShapeButton2.PressedImage = CType(resources.GetObject("GcShapeButton2.PressedImage"), System.Drawing.Image)
        Me.GcShapeButton2.Size = New System.Drawing.Size(207, 77)
        Me.GcShapeButton2.TabIndex = 6
        Me.GcShapeButton2.Text = "注文データ取込"
        Me.GcShapeButton2.UseVisualStyleBackColor = True
        '
        'cb_yoyaku_mail
        '
        Me.cb_yoyaku_mail.AutoSize = True
        Me.cb_yoyaku_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yoyaku_mail.DefaultImage = CType(resources.GetObject("cb_yoyaku_mail.DefaultImage"), System.Drawing.Image)
        Me.cb_yoyaku_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yoyaku_mail.Location = New System.Drawing.Point(23, 129)
        Me.cb_yoyaku_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yoyaku_mail.Name = "cb_yoyaku_mail"
        Me.cb_yoyaku_mail.PressedImage = CType(resources.GetObject("cb_yoyaku_mail.PressedImage"), System.Drawing.Image)
        Me.cb_yoyaku_mail.Size = New System.Drawing.Size(207, 77)
        Me.cb_yoyaku_mail.TabIndex = 5
        Me.cb_yoyaku_mail.Text = "予約受付確認連絡"
        Me.cb_yoyaku_mail.UseVisualStyleBackColor = True
        '
        'cb_kikan
        '
        Me.cb_kikan.AutoSize = True
        Me.cb_kikan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kikan.DefaultImage = CType(resources.GetObject("cb_kikan.DefaultImage"), System.Drawing.Image)
        Me.cb_kikan.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kikan.Location = New System.Drawing.Point(270, 32)
        Me.cb_kikan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kikan.Name = "cb_kikan"
        Me.cb_kikan.PressedImage = CType(resources.GetObject("cb_kikan.PressedImage"), System.Drawing.Image)
        Me.cb_kikan.Size = New System.Drawing.Size(207, 77)
        Me.cb_kikan.TabIndex = 4
        Me.cb_kikan.Text = "祝日期間設定"
        Me.cb_kikan.UseVisualStyleBackColor = True
        '
        'cb_yoyaku
        '
        Me.cb_yoyaku.AutoSize = True
        Me.cb_yoyaku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yoyaku.DefaultImage = CType(resources.GetObject("cb_yoyaku.DefaultImage"), System.Drawing.Image)
        Me.cb_yoyaku.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yoyaku.Location = New System.Drawing.Point(23, 32)
        Me.cb_yoyaku.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yoyaku.Name = "cb_yoyaku"
        Me.cb_yoyaku.PressedImage = CType(resources.GetObject("cb_yoyaku.PressedImage"), System.Drawing.Image)
        Me.cb_yoyaku.Size = New System.Drawing.Size(207, 77)
        Me.cb_yoyaku.TabIndex = 3
        Me.cb_yoyaku.Text = "予約受付入力"
        Me.cb_yoyaku.UseVisualStyleBackColor = True
        '
        'tp_kihon
        '
        Me.tp_kihon.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.tp_kihon.Controls.Add(Me.gb_soryo)
        Me.tp_kihon.Controls.Add(Me.GroupBox5)
        Me.tp_kihon.Controls.Add(Me.GroupBox4)
        Me.tp_kihon.Location = New System.Drawing.Point(4, 51)
        Me.tp_kihon.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_kihon.Name = "tp_kihon"
        Me.tp_kihon.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_kihon.Size = New System.Drawing.Size(845, 459)
        Me.tp_kihon.TabIndex = 5
        Me.tp_kihon.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.tp_kihon.Text = "基本情報"
        Me.tp_kihon.UseVisualStyleBackColor = True
        Me.tp_kihon.Visible = False
        '
        'gb_soryo
        '
        Me.gb_soryo.Controls.Add(Me.cb_soryo)
        Me.gb_soryo.Controls.Add(Me.cb_ken_soryo)
        Me.gb_soryo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_soryo.Location = New System.Drawing.Point(5, 331)
        Me.gb_soryo.Name = "gb_soryo"
        Me.gb_soryo.Size = New System.Drawing.Size(488, 119)
        Me.gb_soryo.TabIndex = 12
        Me.gb_soryo.TabStop = False
        Me.gb_soryo.Text = "送料情報"
        '
        'cb_soryo
        '
        Me.cb_soryo.AutoSize = True
        Me.cb_soryo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_soryo.DefaultImage = CType(resources.GetObject("cb_soryo.DefaultImage"), System.Drawing.Image)
        Me.cb_soryo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_soryo.Location = New System.Drawing.Point(17, 28)
        Me.cb_soryo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_soryo.Name = "cb_soryo"
        Me.cb_soryo.PressedImage = CType(resources.GetObject("cb_soryo.PressedImage"), System.Drawing.Image)
        Me.cb_soryo.Size = New System.Drawing.Size(207, 77)
        Me.cb_soryo.TabIndex = 8
        Me.cb_soryo.Text = "送料登録"
        Me.cb_soryo.UseVisualStyleBackColor = True
        '
        'cb_ken_soryo
        '
        Me.cb_ken_soryo.AutoSize = True
        Me.cb_ken_soryo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ken_soryo.DefaultImage = CType(resources.GetObject("cb_ken_soryo.DefaultImage"), System.Drawing.Image)
        Me.cb_ken_soryo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ken_soryo.Location = New System.Drawing.Point(264, 28)
        Me.cb_ken_soryo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_ken_soryo.Name = "cb_ken_soryo"
        Me.cb_ken_soryo.PressedImage = CType(resources.GetObject("cb_ken_soryo.PressedImage"), System.Drawing.Image)
        Me.cb_ken_soryo.Size = New System.Drawing.Size(207, 77)
        Me.cb_ken_soryo.TabIndex = 9
        Me.cb_ken_soryo.Text = "県別送料登録"
        Me.cb_ken_soryo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cb_syohin)
        Me.GroupBox5.Controls.Add(Me.cb_syo_bunrui)
        Me.GroupBox5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 211)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 119)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "商品情報"
        '
        'cb_syohin
        '
        Me.cb_syohin.AutoSize = True
        Me.cb_syohin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syohin.DefaultImage = CType(resources.GetObject("cb_syohin.DefaultImage"), System.Drawing.Image)
        Me.cb_syohin.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syohin.Location = New System.Drawing.Point(17, 28)
        Me.cb_syohin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syohin.Name = "cb_syohin"
        Me.cb_syohin.PressedImage = CType(resources.GetObject("cb_syohin.PressedImage"), System.Drawing.Image)
        Me.cb_syohin.Size = New System.Drawing.Size(207, 77)
        Me.cb_syohin.TabIndex = 6
        Me.cb_syohin.Text = "商品登録"
        Me.cb_syohin.UseVisualStyleBackColor = True
        '
        'cb_syo_bunrui
        '
        Me.cb_syo_bunrui.AutoSize = True
        Me.cb_syo_bunrui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syo_bunrui.DefaultImage = CType(resources.GetObject("cb_syo_bunrui.DefaultImage"), System.Drawing.Image)
        Me.cb_syo_bunrui.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syo_bunrui.Location = New System.Drawing.Point(264, 28)
        Me.cb_syo_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syo_bunrui.Name = "cb_syo_bunrui"
        Me.cb_syo_bunrui.PressedImage = CType(resources.GetObject("cb_syo_bunrui.PressedImage"), System.Drawing.Image)
        Me.cb_syo_bunrui.Size = New System.Drawing.Size(207, 77)
        Me.cb_syo_bunrui.TabIndex = 7
        Me.cb_syo_bunrui.Text = "商品分類"
        Me.cb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox4.Controls.Add(Me.cb_customer)
        Me.GroupBox4.Controls.Add(Me.cb_priority)
        Me.GroupBox4.Controls.Add(Me.cb_cust_bunrui)
        Me.GroupBox4.Controls.Add(Me.cb_kensaku_taisyo)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Size = New System.Drawing.Size(488, 202)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "お客様情報"
        '
        'cb_customer
        '
        Me.cb_customer.AutoSize = True
        Me.cb_customer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_customer.DefaultImage = CType(resources.GetObject("cb_customer.DefaultImage"), System.Drawing.Image)
        Me.cb_customer.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_customer.Location = New System.Drawing.Point(17, 28)
        Me.cb_customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_customer.Name = "cb_customer"
        Me.cb_customer.PressedImage = CType(resources.GetObject("cb_customer.PressedImage"), System.Drawing.Image)
        Me.cb_customer.Size = New System.Drawing.Size(207, 77)
        Me.cb_customer.TabIndex = 2
        Me.cb_customer.Text = "お客様登録"
        Me.cb_customer.UseVisualStyleBackColor = True
        '
        'cb_priority
        '
        Me.cb_priority.AutoSize = True
        Me.cb_priority.BackColor = System.Drawing.SystemColors.Control
        Me.cb_priority.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_priority.DefaultImage = CType(resources.GetObject("cb_priority.DefaultImage"), System.Drawing.Image)
        Me.cb_priority.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_priority.Location = New System.Drawing.Point(18, 112)
        Me.cb_priority.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_priority.Name = "cb_priority"
        Me.cb_priority.PressedImage = CType(resources.GetObject("cb_priority.PressedImage"), System.Drawing.Image)
        Me.cb_priority.Size = New System.Drawing.Size(207, 77)
        Me.cb_priority.TabIndex = 5
        Me.cb_priority.Text = "重要度登録"
        Me.cb_priority.UseVisualStyleBackColor = False
        '
        'cb_cust_bunrui
        '
        Me.cb_cust_bunrui.AutoSize = True
        Me.cb_cust_bunrui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust_bunrui.DefaultImage = CType(resources.GetObject("cb_cust_bunrui.DefaultImage"), System.Drawing.Image)
        Me.cb_cust_bunrui.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_cust_bunrui.Location = New System.Drawing.Point(264, 28)
        Me.cb_cust_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_cust_bunrui.Name = "cb_cust_bunrui"
        Me.cb_cust_bunrui.PressedImage = CType(resources.GetObject("cb_cust_bunrui.PressedImage"), System.Drawing.Image)
        Me.cb_cust_bunrui.Size = New System.Drawing.Size(207, 77)
        Me.cb_cust_bunrui.TabIndex = 3
        Me.cb_cust_bunrui.Text = "お客様分類"
        Me.cb_cust_bunrui.UseVisualStyleBackColor = True
        '
        'cb_kensaku_taisyo
        '
        Me.cb_kensaku_taisyo.AutoSize = True
        Me.cb_kensaku_taisyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kensaku_taisyo.DefaultImage = CType(resources.GetObject("cb_kensaku_taisyo.DefaultImage"), System.Drawing.Image)
        Me.cb_kensaku_taisyo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kensaku_taisyo.Location = New System.Drawing.Point(264, 112)
        Me.cb_kensaku_taisyo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_kensaku_taisyo.Name = "cb_kensaku_taisyo"
        Me.cb_kensaku_taisyo.PressedImage = CType(resources.GetObject("cb_kensaku_taisyo.PressedImage"), System.Drawing.Image)
        Me.cb_kensaku_taisyo.Size = New System.Drawing.Size(207, 77)
        Me.cb_kensaku_taisyo.TabIndex = 4
        Me.cb_kensaku_taisyo.Text = "検索対象外設定"
        Me.cb_kensaku_taisyo.UseVisualStyleBackColor = True
        '
        'tp_syoki
        '
        Me.tp_syoki.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.tp_syoki.Controls.Add(Me.cb_mail_settei)
        Me.tp_syoki.Controls.Add(Me.cb_import)
        Me.tp_syoki.Controls.Add(Me.cb_nosi)
        Me.tp_syoki.Controls.Add(Me.cb_option)
        Me.tp_syoki.Controls.Add(Me.cb_tekiyo)
        Me.tp_syoki.Controls.Add(Me.cb_denpyo)
        Me.tp_syoki.Controls.Add(Me.cb_m_nyukin)
        Me.tp_syoki.Controls.Add(Me.cb_company)
        Me.tp_syoki.Location = New System.Drawing.Point(4, 51)
        Me.tp_syoki.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_syoki.Name = "tp_syoki"
        Me.tp_syoki.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_syoki.Size = New System.Drawing.Size(845, 459)
        Me.tp_syoki.TabIndex = 6
        Me.tp_syoki.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.tp_syoki.Text = "初期設定"
        Me.tp_syoki.UseVisualStyleBackColor = True
        Me.tp_syoki.Visible = False
        '
        'cb_mail_settei
        '
        Me.cb_mail_settei.AutoSize = True
        Me.cb_mail_settei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mail_settei.DefaultImage = CType(resources.GetObject("cb_mail_settei.DefaultImage"), System.Drawing.Image)
        Me.cb_mail_settei.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mail_settei.Location = New System.Drawing.Point(270, 36)
        Me.cb_mail_settei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mail_settei.Name = "cb_mail_settei"
        Me.cb_mail_settei.PressedImage = CType(resources.GetObject("cb_mail_settei.PressedImage"), System.Drawing.Image)
        Me.cb_mail_settei.Size = New System.Drawing.Size(207, 77)
        Me.cb_mail_settei.TabIndex = 7
        Me.cb_mail_settei.Text = "メール送信設定"
        Me.cb_mail_settei.UseVisualStyleBackColor = True
        '
        'cb_import
        '
        Me.cb_import.AutoSize = True
        Me.cb_import.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_import.DefaultImage = CType(resources.GetObject("cb_import.DefaultImage"), System.Drawing.Image)
        Me.cb_import.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_import.Location = New System.Drawing.Point(23, 327)
        Me.cb_import.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_import.Name = "cb_import"
        Me.cb_import.PressedImage = CType(resources.GetObject("cb_import.PressedImage"), System.Drawing.Image)
        Me.cb_import.Size = New System.Drawing.Size(207, 77)
        Me.cb_import.TabIndex = 6
        Me.cb_import.Text = "お客様データ取り込み"
        Me.cb_import.UseVisualStyleBackColor = True
        '
        'cb_nosi
        '
        Me.cb_nosi.AutoSize = True
        Me.cb_nosi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nosi.DefaultImage = CType(resources.GetObject("cb_nosi.DefaultImage"), System.Drawing.Image)
        Me.cb_nosi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nosi.Location = New System.Drawing.Point(270, 230)
        Me.cb_nosi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nosi.Name = "cb_nosi"
        Me.cb_nosi.PressedImage = CType(resources.GetObject("cb_nosi.PressedImage"), System.Drawing.Image)
        Me.cb_nosi.Size = New System.Drawing.Size(207, 77)
        Me.cb_nosi.TabIndex = 3
        Me.cb_nosi.Text = "のし登録"
        Me.cb_nosi.UseVisualStyleBackColor = True
        '
        'cb_option
        '
        Me.cb_option.AutoSize = True
        Me.cb_option.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_option.DefaultImage = CType(resources.GetObject("cb_option.DefaultImage"), System.Drawing.Image)
        Me.cb_option.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_option.Location = New System.Drawing.Point(23, 230)
        Me.cb_option.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_option.Name = "cb_option"
        Me.cb_option.PressedImage = CType(resources.GetObject("cb_option.PressedImage"), System.Drawing.Image)
        Me.cb_option.Size = New System.Drawing.Size(207, 77)
        Me.cb_option.TabIndex = 4
        Me.cb_option.Text = "オプション登録"
        Me.cb_option.UseVisualStyleBackColor = True
        '
        'cb_tekiyo
        '
        Me.cb_tekiyo.AutoSize = True
        Me.cb_tekiyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tekiyo.DefaultImage = CType(resources.GetObject("cb_tekiyo.DefaultImage"), System.Drawing.Image)
        Me.cb_tekiyo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tekiyo.Location = New System.Drawing.Point(270, 133)
        Me.cb_tekiyo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_tekiyo.Name = "cb_tekiyo"
        Me.cb_tekiyo.PressedImage = CType(resources.GetObject("cb_tekiyo.PressedImage"), System.Drawing.Image)
        Me.cb_tekiyo.Size = New System.Drawing.Size(207, 77)
        Me.cb_tekiyo.TabIndex = 1
        Me.cb_tekiyo.Text = "摘要登録"
        Me.cb_tekiyo.UseVisualStyleBackColor = True
        '
        'cb_denpyo
        '
        Me.cb_denpyo.AutoSize = True
        Me.cb_denpyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_denpyo.DefaultImage = CType(resources.GetObject("cb_denpyo.DefaultImage"), System.Drawing.Image)
        Me.cb_denpyo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_denpyo.Location = New System.Drawing.Point(23, 133)
        Me.cb_denpyo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_denpyo.Name = "cb_denpyo"
        Me.cb_denpyo.PressedImage = CType(resources.GetObject("cb_denpyo.PressedImage"), System.Drawing.Image)
        Me.cb_denpyo.Size = New System.Drawing.Size(207, 77)
        Me.cb_denpyo.TabIndex = 2
        Me.cb_denpyo.Text = "使用送り状登録"
        Me.cb_denpyo.UseVisualStyleBackColor = True
        '
        'cb_m_nyukin
        '
        Me.cb_m_nyukin.AutoSize = True
        Me.cb_m_nyukin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_m_nyukin.DefaultImage = CType(resources.GetObject("cb_m_nyukin.DefaultImage"), System.Drawing.Image)
        Me.cb_m_nyukin.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_m_nyukin.Location = New System.Drawing.Point(270, 327)
        Me.cb_m_nyukin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_m_nyukin.Name = "cb_m_nyukin"
        Me.cb_m_nyukin.PressedImage = CType(resources.GetObject("cb_m_nyukin.PressedImage"), System.Drawing.Image)
        Me.cb_m_nyukin.Size = New System.Drawing.Size(207, 77)
        Me.cb_m_nyukin.TabIndex = 5
        Me.cb_m_nyukin.Text = "入金方法登録"
        Me.cb_m_nyukin.UseVisualStyleBackColor = True
        '
        'cb_company
        '
        Me.cb_company.AutoSize = True
        Me.cb_company.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_company.DefaultImage = CType(resources.GetObject("cb_company.DefaultImage"), System.Drawing.Image)
        Me.cb_company.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_company.Location = New System.Drawing.Point(23, 36)
        Me.cb_company.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_company.Name = "cb_company"
        Me.cb_company.PressedImage = CType(resources.GetObject("cb_company.PressedImage"), System.Drawing.Image)
        Me.cb_company.Size = New System.Drawing.Size(207, 77)
        Me.cb_company.TabIndex = 0
        Me.cb_company.Text = "宅配管理者登録"
        Me.cb_company.UseVisualStyleBackColor = True
        '
        'tp_gyosya
        '
        Me.tp_gyosya.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.tp_gyosya.Controls.Add(Me.GroupBox11)
        Me.tp_gyosya.Controls.Add(Me.GcLabel1)
        Me.tp_gyosya.Controls.Add(Me.GroupBox10)
        Me.tp_gyosya.Controls.Add(Me.GroupBox9)
        Me.tp_gyosya.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tp_gyosya.Location = New System.Drawing.Point(4, 51)
        Me.tp_gyosya.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_gyosya.Name = "tp_gyosya"
        Me.tp_gyosya.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tp_gyosya.Size = New System.Drawing.Size(845, 459)
        Me.tp_gyosya.TabIndex = 10
        Me.tp_gyosya.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Normal, GrapeCity.Win.Common.TextHAlign.Near, GrapeCity.Win.Common.TextVAlign.Center, GrapeCity.Win.Common.ImageAlign.Near, GrapeCity.Win.Common.TextWrapMode.Normal, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.tp_gyosya.Text = "個別設定"
        Me.tp_gyosya.UseVisualStyleBackColor = True
        Me.tp_gyosya.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cb_createYpri)
        Me.GroupBox11.Controls.Add(Me.cb_yprikihon)
        Me.GroupBox11.Controls.Add(Me.cb_ypriimport)
        Me.GroupBox11.Location = New System.Drawing.Point(518, 13)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(236, 314)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "日本郵便"
        '
        'cb_createYpri
        '
        Me.cb_createYpri.AutoSize = True
        Me.cb_createYpri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_createYpri.DefaultImage = CType(resources.GetObject("cb_createYpri.DefaultImage"), System.Drawing.Image)
        Me.cb_createYpri.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_createYpri.Location = New System.Drawing.Point(16, 36)
        Me.cb_createYpri.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_createYpri.Name = "cb_createYpri"
        Me.cb_createYpri.PressedImage = CType(resources.GetObject("cb_createYpri.PressedImage"), System.Drawing.Image)
        Me.cb_createYpri.Size = New System.Drawing.Size(207, 77)
        Me.cb_createYpri.TabIndex = 12
        Me.cb_createYpri.Text = "出荷伝票データ作成"
        Me.cb_createYpri.UseVisualStyleBackColor = True
        '
        'cb_yprikihon
        '
        Me.cb_yprikihon.AutoSize = True
        Me.cb_yprikihon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yprikihon.DefaultImage = CType(resources.GetObject("cb_yprikihon.DefaultImage"), System.Drawing.Image)
        Me.cb_yprikihon.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yprikihon.Location = New System.Drawing.Point(16, 218)
        Me.cb_yprikihon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_yprikihon.Name = "cb_yprikihon"
        Me.cb_yprikihon.PressedImage = CType(resources.GetObject("cb_yprikihon.PressedImage"), System.Drawing.Image)
        Me.cb_yprikihon.Size = New System.Drawing.Size(207, 77)
        Me.cb_yprikihon.TabIndex = 13
        Me.cb_yprikihon.Text = "基本項目設定"
        Me.cb_yprikihon.UseVisualStyleBackColor = True
        '
        'cb_ypriimport
        '
        Me.cb_ypriimport.AutoSize = True
        Me.cb_ypriimport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ypriimport.DefaultImage = CType(resources.GetObject("cb_ypriimport.DefaultImage"), System.Drawing.Image)
        Me.cb_ypriimport.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ypriimport.Location = New System.Drawing.Point(16, 127)
        Me.cb_ypriimport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_ypriimport.Name = "cb_ypriimport"
        Me.cb_ypriimport.PressedImage = CType(resources.GetObject("cb_ypriimport.PressedImage"), System.Drawing.Image)
        Me.cb_ypriimport.Size = New System.Drawing.Size(207, 77)
        Me.cb_ypriimport.TabIndex = 8
        Me.cb_ypriimport.Text = "仕分けコード" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更新"
        Me.cb_ypriimport.UseVisualStyleBackColor = True
        '
        'GcLabel1
        '
        Me.GcLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GcLabel1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcLabel1.Location = New System.Drawing.Point(23, 255)
        Me.GcLabel1.Name = "GcLabel1"
        Me.GcLabel1.Size = New System.Drawing.Size(243, 169)
        Me.GcLabel1.TabIndex = 13
        Me.GcLabel1.Text = "ここでの項目は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "運送業者様と" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "事前に手続きが必要" &
    "となります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "事前手続きがないまま" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定はできませんので、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ご注意ください。"
        Me.GcLabel1.TextHAlign = GrapeCity.Win.Common.TextHAlign.Center
        Me.GcLabel1.TextVAlign = GrapeCity.Win.Common.TextVAlign.Bottom
        Me.GcLabel1.WrapMode = GrapeCity.Win.Common.TextWrapMode.WordCharacter
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cb_b2toiawase)
        Me.GroupBox10.Controls.Add(Me.cb_size)
        Me.GroupBox10.Location = New System.Drawing.Point(23, 13)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(236, 226)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "運送業者共通"
        '
        'cb_b2toiawase
        '
        Me.cb_b2toiawase.AutoSize = True
        Me.cb_b2toiawase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_b2toiawase.DefaultImage = CType(resources.GetObject("cb_b2toiawase.DefaultImage"), System.Drawing.Image)
        Me.cb_b2toiawase.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_b2toiawase.Location = New System.Drawing.Point(16, 36)
        Me.cb_b2toiawase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_b2toiawase.Name = "cb_b2toiawase"
        Me.cb_b2toiawase.PressedImage = CType(resources.GetObject("cb_b2toiawase.PressedImage"), System.Drawing.Image)
        Me.cb_b2toiawase.Size = New System.Drawing.Size(207, 77)
        Me.cb_b2toiawase.TabIndex = 9
        Me.cb_b2toiawase.Text = "独自問合せ番号設定"
        Me.cb_b2toiawase.UseVisualStyleBackColor = True
        '
        'cb_size
        '
        Me.cb_size.AutoSize = True
        Me.cb_size.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_size.DefaultImage = CType(resources.GetObject("cb_size.DefaultImage"), System.Drawing.Image)
        Me.cb_size.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_size.Location = New System.Drawing.Point(16, 127)
        Me.cb_size.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_size.Name = "cb_size"
        Me.cb_size.PressedImage = CType(resources.GetObject("cb_size.PressedImage"), System.Drawing.Image)
        Me.cb_size.Size = New System.Drawing.Size(207, 77)
        Me.cb_size.TabIndex = 12
        Me.cb_size.Text = "サイズ設定"
        Me.cb_size.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cb_createyotei)
        Me.GroupBox9.Controls.Add(Me.cb_b2import)
        Me.GroupBox9.Controls.Add(Me.cb_b2memebers)
        Me.GroupBox9.Location = New System.Drawing.Point(274, 13)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(236, 314)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "クロネコヤマト"
        '
        'cb_createyotei
        '
        Me.cb_createyotei.AutoSize = True
        Me.cb_createyotei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_createyotei.DefaultImage = CType(resources.GetObject("cb_createyotei.DefaultImage"), System.Drawing.Image)
        Me.cb_createyotei.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_createyotei.Location = New System.Drawing.Point(15, 36)
        Me.cb_createyotei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_createyotei.Name = "cb_createyotei"
        Me.cb_createyotei.PressedImage = CType(resources.GetObject("cb_createyotei.PressedImage"), System.Drawing.Image)
        Me.cb_createyotei.Size = New System.Drawing.Size(207, 77)
        Me.cb_createyotei.TabIndex = 11
        Me.cb_createyotei.Text = "出荷予定データ作成"
        Me.cb_createyotei.UseVisualStyleBackColor = True
        '
        'cb_b2import
        '
        Me.cb_b2import.AutoSize = True
        Me.cb_b2import.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_b2import.DefaultImage = CType(resources.GetObject("cb_b2import.DefaultImage"), System.Drawing.Image)
        Me.cb_b2import.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_b2import.Location = New System.Drawing.Point(15, 127)
        Me.cb_b2import.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_b2import.Name = "cb_b2import"
        Me.cb_b2import.PressedImage = CType(resources.GetObject("cb_b2import.PressedImage"), System.Drawing.Image)
        Me.cb_b2import.Size = New System.Drawing.Size(207, 77)
        Me.cb_b2import.TabIndex = 8
        Me.cb_b2import.Text = "仕分けコード" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更新"
        Me.cb_b2import.UseVisualStyleBackColor = True
        '
        'cb_b2memebers
        '
        Me.cb_b2memebers.AutoSize = True
        Me.cb_b2memebers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_b2memebers.DefaultImage = CType(resources.GetObject("cb_b2memebers.DefaultImage"), System.Drawing.Image)
        Me.cb_b2memebers.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_b2memebers.Location = New System.Drawing.Point(15, 218)
        Me.cb_b2memebers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_b2memebers.Name = "cb_b2memebers"
        Me.cb_b2memebers.PressedImage = CType(resources.GetObject("cb_b2memebers.PressedImage"), System.Drawing.Image)
        Me.cb_b2memebers.Size = New System.Drawing.Size(207, 77)
        Me.cb_b2memebers.TabIndex = 10
        Me.cb_b2memebers.Text = "基本項目設定"
        Me.cb_b2memebers.UseVisualStyleBackColor = True
        '
        'cbo_company
        '
        Me.cbo_company.BackColor = System.Drawing.Color.White
        Me.cbo_company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_company.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_company.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_company.ForeColor = System.Drawing.Color.Black
        Me.cbo_company.FormattingEnabled = True
        Me.cbo_company.Location = New System.Drawing.Point(147, 8)
        Me.cbo_company.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo_company.Name = "cbo_company"
        Me.cbo_company.Size = New System.Drawing.Size(340, 39)
        Me.cbo_company.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 34)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "宅配管理者:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cms_kakutyo
        '
        Me.cms_kakutyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_kakutyo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.予約機能ToolStripMenuItem, Me.予定管理ToolStripMenuItem, Me.ToolStripSeparator1, Me.メール送信ToolStripMenuItem, Me.ToolStripSeparator2, Me.メール送信設定ToolStripMenuItem})
        Me.cms_kakutyo.Name = "cms_kakutyo"
        Me.cms_kakutyo.Size = New System.Drawing.Size(189, 104)
        '
        '予約機能ToolStripMenuItem
        '
        Me.予約機能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.予約入力ToolStripMenuItem, Me.ToolStripMenuItem1, Me.初期設定ToolStripMenuItem})
        Me.予約機能ToolStripMenuItem.Name = "予約機能ToolStripMenuItem"
        Me.予約機能ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.予約機能ToolStripMenuItem.Text = "予約受付作成"
        '
        '予約入力ToolStripMenuItem
        '
        Me.予約入力ToolStripMenuItem.Name = "予約入力ToolStripMenuItem"
        Me.予約入力ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.予約入力ToolStripMenuItem.Text = "予約受付入力"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        '初期設定ToolStripMenuItem
        '
        Me.初期設定ToolStripMenuItem.Name = "初期設定ToolStripMenuItem"
        Me.初期設定ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.初期設定ToolStripMenuItem.Text = "祝日期間設定"
        '
        '予定管理ToolStripMenuItem
        '
        Me.予定管理ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.出荷予定計画ToolStripMenuItem})
        Me.予定管理ToolStripMenuItem.Name = "予定管理ToolStripMenuItem"
        Me.予定管理ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.予定管理ToolStripMenuItem.Text = "発送予定管理"
        '
        '出荷予定計画ToolStripMenuItem
        '
        Me.出荷予定計画ToolStripMenuItem.Name = "出荷予定計画ToolStripMenuItem"
        Me.出荷予定計画ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.出荷予定計画ToolStripMenuItem.Text = "発送予定計画"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(185, 6)
        '
        'メール送信ToolStripMenuItem
        '
        Me.メール送信ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メール送信ToolStripMenuItem1, Me.発送予定連絡ToolStripMenuItem1, Me.発送完了連絡ToolStripMenuItem1, Me.入金確認連絡ToolStripMenuItem1, Me.お知らせ連絡ToolStripMenuItem})
        Me.メール送信ToolStripMenuItem.Name = "メール送信ToolStripMenuItem"
        Me.メール送信ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.メール送信ToolStripMenuItem.Text = "メール送信"
        '
        'メール送信ToolStripMenuItem1
        '
        Me.メール送信ToolStripMenuItem1.Name = "メール送信ToolStripMenuItem1"
        Me.メール送信ToolStripMenuItem1.Size = New System.Drawing.Size(204, 22)
        Me.メール送信ToolStripMenuItem1.Text = "予約受付確認連絡"
        '
        '発送予定連絡ToolStripMenuItem1
        '
        Me.発送予定連絡ToolStripMenuItem1.Name = "発送予定連絡ToolStripMenuItem1"
        Me.発送予定連絡ToolStripMenuItem1.Size = New System.Drawing.Size(204, 22)
        Me.発送予定連絡ToolStripMenuItem1.Text = "発送予定連絡"
        '
        '発送完了連絡ToolStripMenuItem1
        '
        Me.発送完了連絡ToolStripMenuItem1.Name = "発送完了連絡ToolStripMenuItem1"
        Me.発送完了連絡ToolStripMenuItem1.Size = New System.Drawing.Size(204, 22)
        Me.発送完了連絡ToolStripMenuItem1.Text = "発送完了連絡"
        '
        '入金確認連絡ToolStripMenuItem1
        '
        Me.入金確認連絡ToolStripMenuItem1.Name = "入金確認連絡ToolStripMenuItem1"
        Me.入金確認連絡ToolStripMenuItem1.Size = New System.Drawing.Size(204, 22)
        Me.入金確認連絡ToolStripMenuItem1.Text = "入金確認連絡"
        '
        'お知らせ連絡ToolStripMenuItem
        '
        Me.お知らせ連絡ToolStripMenuItem.Name = "お知らせ連絡ToolStripMenuItem"
        Me.お知らせ連絡ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.お知らせ連絡ToolStripMenuItem.Text = "お知らせ連絡"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'メール送信設定ToolStripMenuItem
        '
        Me.メール送信設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メール送信設定ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.受付確認設定ToolStripMenuItem, Me.発送予定設定ToolStripMenuItem, Me.発送完了設定ToolStripMenuItem, Me.入金確認設定ToolStripMenuItem, Me.お知らせ連絡設定ToolStripMenuItem})
        Me.メール送信設定ToolStripMenuItem.Name = "メール送信設定ToolStripMenuItem"
        Me.メール送信設定ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.メール送信設定ToolStripMenuItem.Text = "メール送信設定"
        '
        'メール送信設定ToolStripMenuItem2
        '
        Me.メール送信設定ToolStripMenuItem2.Name = "メール送信設定ToolStripMenuItem2"
        Me.メール送信設定ToolStripMenuItem2.Size = New System.Drawing.Size(204, 22)
        Me.メール送信設定ToolStripMenuItem2.Text = "メール送信設定"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(201, 6)
        '
        '受付確認設定ToolStripMenuItem
        '
        Me.受付確認設定ToolStripMenuItem.Name = "受付確認設定ToolStripMenuItem"
        Me.受付確認設定ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.受付確認設定ToolStripMenuItem.Text = "予約受付確認設定"
        '
        '発送予定設定ToolStripMenuItem
        '
        Me.発送予定設定ToolStripMenuItem.Name = "発送予定設定ToolStripMenuItem"
        Me.発送予定設定ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.発送予定設定ToolStripMenuItem.Text = "発送予定設定"
        '
        '発送完了設定ToolStripMenuItem
        '
        Me.発送完了設定ToolStripMenuItem.Name = "発送完了設定ToolStripMenuItem"
        Me.発送完了設定ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.発送完了設定ToolStripMenuItem.Text = "発送完了設定"
        '
        '入金確認設定ToolStripMenuItem
        '
        Me.入金確認設定ToolStripMenuItem.Name = "入金確認設定ToolStripMenuItem"
        Me.入金確認設定ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.入金確認設定ToolStripMenuItem.Text = "入金確認設定"
        '
        'お知らせ連絡設定ToolStripMenuItem
        '
        Me.お知らせ連絡設定ToolStripMenuItem.Name = "お知らせ連絡設定ToolStripMenuItem"
        Me.お知らせ連絡設定ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.お知らせ連絡設定ToolStripMenuItem.Text = "お知らせ連絡設定"
        '
        'cms_hasou_check
        '
        Me.cms_hasou_check.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_hasou_check.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NaToolStripMenuItem, Me.発送一覧表ToolStripMenuItem, Me.発送時注意リストToolStripMenuItem})
        Me.cms_hasou_check.Name = "cms_hasou_check"
        Me.cms_hasou_check.Size = New System.Drawing.Size(205, 70)
        '
        'NaToolStripMenuItem
        '
        Me.NaToolStripMenuItem.Name = "NaToolStripMenuItem"
        Me.NaToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.NaToolStripMenuItem.Text = "発送予定一覧表"
        '
        '発送一覧表ToolStripMenuItem
        '
        Me.発送一覧表ToolStripMenuItem.Name = "発送一覧表ToolStripMenuItem"
        Me.発送一覧表ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.発送一覧表ToolStripMenuItem.Text = "発送一覧表"
        '
        '発送時注意リストToolStripMenuItem
        '
        Me.発送時注意リストToolStripMenuItem.Name = "発送時注意リストToolStripMenuItem"
        Me.発送時注意リストToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.発送時注意リストToolStripMenuItem.Text = "発送時注意リスト"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(853, 629)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cb_gyomu)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cbo_company)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(853, 54)
        Me.Panel2.TabIndex = 3
        '
        'cb_gyomu
        '
        Me.cb_gyomu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_gyomu.DefaultImage = CType(resources.GetObject("cb_gyomu.DefaultImage"), System.Drawing.Image)
        Me.cb_gyomu.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_gyomu.Location = New System.Drawing.Point(496, 10)
        Me.cb_gyomu.Name = "cb_gyomu"
        Me.cb_gyomu.PressedImage = CType(resources.GetObject("cb_gyomu.PressedImage"), System.Drawing.Image)
        Me.cb_gyomu.Size = New System.Drawing.Size(114, 36)
        Me.cb_gyomu.TabIndex = 19
        Me.cb_gyomu.Text = "初期設定"
        Me.cb_gyomu.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.lbl_helpmsg)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 568)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(853, 61)
        Me.Panel1.TabIndex = 4
        '
        'lbl_helpmsg
        '
        Me.lbl_helpmsg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_helpmsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_helpmsg.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_helpmsg.Location = New System.Drawing.Point(0, 0)
        Me.lbl_helpmsg.Name = "lbl_helpmsg"
        Me.lbl_helpmsg.Padding = New System.Windows.Forms.Padding(60, 15, 0, 0)
        Me.lbl_helpmsg.Size = New System.Drawing.Size(853, 61)
        Me.lbl_helpmsg.TabIndex = 16
        '
        'Frm_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(853, 629)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Frm_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "宅配管理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_hassou.ResumeLayout(False)
        Me.tp_hassou.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tp_hassou_v3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tp_hassou_seal.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.tp_kanri.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gb_keikaku_premium.ResumeLayout(False)
        Me.gb_keikaku_premium.PerformLayout()
        Me.tp_seikyu.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tp_syukei.ResumeLayout(False)
        Me.tp_syukei.PerformLayout()
        Me.tp_season.ResumeLayout(False)
        Me.tp_season.PerformLayout()
        Me.tp_etc.ResumeLayout(False)
        Me.tp_etc.PerformLayout()
        Me.tp_kihon.ResumeLayout(False)
        Me.gb_soryo.ResumeLayout(False)
        Me.gb_soryo.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tp_syoki.ResumeLayout(False)
        Me.tp_syoki.PerformLayout()
        Me.tp_gyosya.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.cms_kakutyo.ResumeLayout(False)
        Me.cms_hasou_check.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
