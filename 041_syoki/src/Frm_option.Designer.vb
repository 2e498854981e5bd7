Partial Class Frm_option
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_update = New System.Windows.Forms.Button
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl
        Me.tp_common = New GrapeCity.Win.Containers.GcTabPage
        Me.GcContainer1 = New GrapeCity.Win.Containers.GcContainer
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cb_color = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.rb_search_tel = New System.Windows.Forms.RadioButton
        Me.rb_search_name = New System.Windows.Forms.RadioButton
        Me.rb_search_kana = New System.Windows.Forms.RadioButton
        Me.rb_search_nasi = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.tp_hassou = New GrapeCity.Win.Containers.GcTabPage
        Me.GcContainer2 = New GrapeCity.Win.Containers.GcContainer
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.gb_premium = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rb_syomaster_copy = New System.Windows.Forms.RadioButton
        Me.rb_syotanka_copy = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb_noncopy = New System.Windows.Forms.RadioButton
        Me.rb_copy = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rb_v3 = New System.Windows.Forms.RadioButton
        Me.rb_def = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.rb_zoom_off = New System.Windows.Forms.RadioButton
        Me.rb_zoom_on = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rb_sei_nonprint = New System.Windows.Forms.RadioButton
        Me.rb_sei_print = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.gb_kanri = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.rb_sakuseikan = New System.Windows.Forms.RadioButton
        Me.rb_hasou_type_bar = New System.Windows.Forms.RadioButton
        Me.rb_hasou_type_te = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.rb_rireki_off = New System.Windows.Forms.RadioButton
        Me.rb_rireki_on = New System.Windows.Forms.RadioButton
        Me.cbo_font = New System.Windows.Forms.ComboBox
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.chk_haitatu_print = New System.Windows.Forms.CheckBox
        Me.chk_denno_print = New System.Windows.Forms.CheckBox
        Me.chk_custno_print = New System.Windows.Forms.CheckBox
        Me.chk_soryo_print = New System.Windows.Forms.CheckBox
        Me.chk_tekiyo_print = New System.Windows.Forms.CheckBox
        Me.chk_nosi_print = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rb_irai_nonprint = New System.Windows.Forms.RadioButton
        Me.rb_takuhai_print = New System.Windows.Forms.RadioButton
        Me.rb_irai_print = New System.Windows.Forms.RadioButton
        Me.rb_ukedt_sitei = New System.Windows.Forms.RadioButton
        Me.rb_ukedt = New System.Windows.Forms.RadioButton
        Me.chk_uketuke_print = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cbo_koguti_print = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chk_hassou_print = New System.Windows.Forms.CheckBox
        Me.tp_seikyu = New GrapeCity.Win.Containers.GcTabPage
        Me.GcContainer3 = New GrapeCity.Win.Containers.GcContainer
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.gb_seikyu_nyukin = New System.Windows.Forms.GroupBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.rb_nyu_type_auto = New System.Windows.Forms.RadioButton
        Me.rb_nyu_type_te = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.gb_seikyu_nyukin2 = New System.Windows.Forms.GroupBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.rb_sei_seidt = New System.Windows.Forms.RadioButton
        Me.rb_sei_ukedt = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.gb_seikyu_nyukin3 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_sei_biko4 = New ExTextBoxs.ExTextBox
        Me.syaban = New System.Windows.Forms.PictureBox
        Me.cb_syaban = New GrapeCity.Win.Buttons.GcButton
        Me.cb_del_syaban = New GrapeCity.Win.Buttons.GcButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rb_shrink = New System.Windows.Forms.RadioButton
        Me.rb_nonshrink = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_sei_biko3 = New ExTextBoxs.ExTextBox
        Me.txt_sei_biko2 = New ExTextBoxs.ExTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_sei_biko1 = New ExTextBoxs.ExTextBox
        Me.gb_season = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rb_sei_yubin = New System.Windows.Forms.RadioButton
        Me.rb_sei_bank = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.rb_nonvisi = New System.Windows.Forms.RadioButton
        Me.rb_allvisi = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_common.SuspendLayout()
        Me.GcContainer1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tp_hassou.SuspendLayout()
        Me.GcContainer2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.gb_premium.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gb_kanri.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tp_seikyu.SuspendLayout()
        Me.GcContainer3.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.gb_seikyu_nyukin.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.gb_seikyu_nyukin2.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.gb_seikyu_nyukin3.SuspendLayout()
        CType(Me.syaban, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.gb_season.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 722)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 51)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 1
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.Default
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Flat = True
        Me.GcTabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.Location = New System.Drawing.Point(3, 85)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.SelectedStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.SkyBlue, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.NotSet, GrapeCity.Win.Common.EllipsisMode.NotSet, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.ShowFocus = False
        Me.GcTabControl1.Size = New System.Drawing.Size(1002, 634)
        Me.GcTabControl1.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.GcTabControl1.TabIndex = 5
        Me.GcTabControl1.TabPages.Add(Me.tp_common)
        Me.GcTabControl1.TabPages.Add(Me.tp_hassou)
        Me.GcTabControl1.TabPages.Add(Me.tp_seikyu)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.NotSet, GrapeCity.Win.Common.EllipsisMode.NotSet, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(140, 28))
        Me.GcTabControl1.TransparentBackground = True
        '
        'tp_common
        '
        Me.tp_common.Controls.Add(Me.GcContainer1)
        Me.tp_common.Location = New System.Drawing.Point(4, 31)
        Me.tp_common.Name = "tp_common"
        Me.tp_common.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_common.Size = New System.Drawing.Size(994, 599)
        Me.tp_common.TabIndex = 0
        Me.tp_common.Text = "共通"
        Me.tp_common.UseVisualStyleBackColor = True
        '
        'GcContainer1
        '
        Me.GcContainer1.Controls.Add(Me.GroupBox13)
        Me.GcContainer1.Controls.Add(Me.GroupBox6)
        Me.GcContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcContainer1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcContainer1.Location = New System.Drawing.Point(3, 3)
        Me.GcContainer1.Name = "GcContainer1"
        Me.GcContainer1.Size = New System.Drawing.Size(988, 593)
        Me.GcContainer1.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CheckBox1)
        Me.GroupBox13.Controls.Add(Me.cb_color)
        Me.GroupBox13.Controls.Add(Me.Label2)
        Me.GroupBox13.ForeColor = System.Drawing.Color.Black
        Me.GroupBox13.Location = New System.Drawing.Point(3, 96)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(501, 50)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "選択色設定"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(290, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(74, 19)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "初期値"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cb_color
        '
        Me.cb_color.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_color.Location = New System.Drawing.Point(366, 15)
        Me.cb_color.Name = "cb_color"
        Me.cb_color.Size = New System.Drawing.Size(117, 27)
        Me.cb_color.TabIndex = 1
        Me.cb_color.Text = "色選択"
        Me.cb_color.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(279, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "選択した際の色を選択してください。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox11)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(501, 87)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "顧客検索"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.rb_search_tel)
        Me.GroupBox11.Controls.Add(Me.rb_search_name)
        Me.GroupBox11.Controls.Add(Me.rb_search_kana)
        Me.GroupBox11.Controls.Add(Me.rb_search_nasi)
        Me.GroupBox11.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        '
        'rb_search_tel
        '
        Me.rb_search_tel.Location = New System.Drawing.Point(293, 14)
        Me.rb_search_tel.Name = "rb_search_tel"
        Me.rb_search_tel.Size = New System.Drawing.Size(92, 20)
        Me.rb_search_tel.TabIndex = 3
        Me.rb_search_tel.Text = "電話番号"
        Me.rb_search_tel.UseVisualStyleBackColor = True
        '
        'rb_search_name
        '
        Me.rb_search_name.Location = New System.Drawing.Point(198, 14)
        Me.rb_search_name.Name = "rb_search_name"
        Me.rb_search_name.Size = New System.Drawing.Size(92, 20)
        Me.rb_search_name.TabIndex = 2
        Me.rb_search_name.Text = "氏名"
        Me.rb_search_name.UseVisualStyleBackColor = True
        '
        'rb_search_kana
        '
        Me.rb_search_kana.Location = New System.Drawing.Point(107, 14)
        Me.rb_search_kana.Name = "rb_search_kana"
        Me.rb_search_kana.Size = New System.Drawing.Size(92, 20)
        Me.rb_search_kana.TabIndex = 1
        Me.rb_search_kana.Text = "ｶﾅ"
        Me.rb_search_kana.UseVisualStyleBackColor = True
        '
        'rb_search_nasi
        '
        Me.rb_search_nasi.Checked = True
        Me.rb_search_nasi.Location = New System.Drawing.Point(6, 14)
        Me.rb_search_nasi.Name = "rb_search_nasi"
        Me.rb_search_nasi.Size = New System.Drawing.Size(95, 20)
        Me.rb_search_nasi.TabIndex = 0
        Me.rb_search_nasi.TabStop = True
        Me.rb_search_nasi.Text = "指定なし"
        Me.rb_search_nasi.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(311, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "顧客検索の初期条件を選択してください。"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tp_hassou
        '
        Me.tp_hassou.Controls.Add(Me.GcContainer2)
        Me.tp_hassou.Location = New System.Drawing.Point(4, 31)
        Me.tp_hassou.Name = "tp_hassou"
        Me.tp_hassou.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_hassou.Size = New System.Drawing.Size(994, 599)
        Me.tp_hassou.TabIndex = 1
        Me.tp_hassou.Text = "送り状印刷"
        Me.tp_hassou.UseVisualStyleBackColor = True
        '
        'GcContainer2
        '
        Me.GcContainer2.Controls.Add(Me.FlowLayoutPanel1)
        Me.GcContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcContainer2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcContainer2.Location = New System.Drawing.Point(3, 3)
        Me.GcContainer2.Name = "GcContainer2"
        Me.GcContainer2.Size = New System.Drawing.Size(988, 593)
        Me.GcContainer2.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.gb_premium)
        Me.FlowLayoutPanel1.Controls.Add(Me.gb_kanri)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox3)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(988, 593)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'gb_premium
        '
        Me.gb_premium.Controls.Add(Me.GroupBox14)
        Me.gb_premium.Controls.Add(Me.Label20)
        Me.gb_premium.Controls.Add(Me.Label18)
        Me.gb_premium.Controls.Add(Me.GroupBox4)
        Me.gb_premium.Controls.Add(Me.GroupBox1)
        Me.gb_premium.Controls.Add(Me.Label16)
        Me.gb_premium.Controls.Add(Me.GroupBox2)
        Me.gb_premium.Controls.Add(Me.Label3)
        Me.gb_premium.Controls.Add(Me.GroupBox12)
        Me.gb_premium.Controls.Add(Me.Label13)
        Me.gb_premium.Controls.Add(Me.GroupBox8)
        Me.gb_premium.Controls.Add(Me.Label7)
        Me.gb_premium.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_premium.ForeColor = System.Drawing.Color.Black
        Me.gb_premium.Location = New System.Drawing.Point(3, 3)
        Me.gb_premium.Name = "gb_premium"
        Me.gb_premium.Size = New System.Drawing.Size(499, 460)
        Me.gb_premium.TabIndex = 0
        Me.gb_premium.TabStop = False
        Me.gb_premium.Text = "注文受付登録"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(11, 291)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(479, 49)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "5．リピーター選択の「チェックしたお客様で注文受付登録」からの新規入力で、商品単価をコピーするか" & _
            "商品登録の単価を設定するかを選択してください。"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rb_syomaster_copy)
        Me.GroupBox4.Controls.Add(Me.rb_syotanka_copy)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 337)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'rb_syomaster_copy
        '
        Me.rb_syomaster_copy.Checked = True
        Me.rb_syomaster_copy.Location = New System.Drawing.Point(168, 14)
        Me.rb_syomaster_copy.Name = "rb_syomaster_copy"
        Me.rb_syomaster_copy.Size = New System.Drawing.Size(190, 20)
        Me.rb_syomaster_copy.TabIndex = 13
        Me.rb_syomaster_copy.TabStop = True
        Me.rb_syomaster_copy.Text = "商品登録の単価を使用"
        Me.rb_syomaster_copy.UseVisualStyleBackColor = True
        '
        'rb_syotanka_copy
        '
        Me.rb_syotanka_copy.Location = New System.Drawing.Point(6, 14)
        Me.rb_syotanka_copy.Name = "rb_syotanka_copy"
        Me.rb_syotanka_copy.Size = New System.Drawing.Size(146, 20)
        Me.rb_syotanka_copy.TabIndex = 12
        Me.rb_syotanka_copy.TabStop = True
        Me.rb_syotanka_copy.Text = "コピーする"
        Me.rb_syotanka_copy.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_noncopy)
        Me.GroupBox1.Controls.Add(Me.rb_copy)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 241)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'rb_noncopy
        '
        Me.rb_noncopy.Checked = True
        Me.rb_noncopy.Location = New System.Drawing.Point(168, 14)
        Me.rb_noncopy.Name = "rb_noncopy"
        Me.rb_noncopy.Size = New System.Drawing.Size(190, 20)
        Me.rb_noncopy.TabIndex = 11
        Me.rb_noncopy.TabStop = True
        Me.rb_noncopy.Text = "コピーしない"
        Me.rb_noncopy.UseVisualStyleBackColor = True
        '
        'rb_copy
        '
        Me.rb_copy.Location = New System.Drawing.Point(6, 14)
        Me.rb_copy.Name = "rb_copy"
        Me.rb_copy.Size = New System.Drawing.Size(146, 20)
        Me.rb_copy.TabIndex = 10
        Me.rb_copy.Text = "コピーする"
        Me.rb_copy.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(14, 206)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(479, 32)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "4．注文受付登録の際に、1つ前の届け先の商品を自動でコピーするかを選択してください。"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_v3)
        Me.GroupBox2.Controls.Add(Me.rb_def)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'rb_v3
        '
        Me.rb_v3.Location = New System.Drawing.Point(168, 14)
        Me.rb_v3.Name = "rb_v3"
        Me.rb_v3.Size = New System.Drawing.Size(190, 20)
        Me.rb_v3.TabIndex = 3
        Me.rb_v3.Text = "簡易入力形式"
        Me.rb_v3.UseVisualStyleBackColor = True
        '
        'rb_def
        '
        Me.rb_def.Checked = True
        Me.rb_def.Location = New System.Drawing.Point(6, 14)
        Me.rb_def.Name = "rb_def"
        Me.rb_def.Size = New System.Drawing.Size(146, 20)
        Me.rb_def.TabIndex = 2
        Me.rb_def.TabStop = True
        Me.rb_def.Text = "標準"
        Me.rb_def.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(367, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "1．注文受付登録の入力形式を選択してください。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rb_zoom_off)
        Me.GroupBox12.Controls.Add(Me.rb_zoom_on)
        Me.GroupBox12.Location = New System.Drawing.Point(14, 163)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.TabStop = False
        '
        'rb_zoom_off
        '
        Me.rb_zoom_off.Checked = True
        Me.rb_zoom_off.Location = New System.Drawing.Point(168, 14)
        Me.rb_zoom_off.Name = "rb_zoom_off"
        Me.rb_zoom_off.Size = New System.Drawing.Size(190, 20)
        Me.rb_zoom_off.TabIndex = 9
        Me.rb_zoom_off.TabStop = True
        Me.rb_zoom_off.Text = "拡大表示しない"
        Me.rb_zoom_off.UseVisualStyleBackColor = True
        '
        'rb_zoom_on
        '
        Me.rb_zoom_on.Location = New System.Drawing.Point(6, 14)
        Me.rb_zoom_on.Name = "rb_zoom_on"
        Me.rb_zoom_on.Size = New System.Drawing.Size(146, 20)
        Me.rb_zoom_on.TabIndex = 8
        Me.rb_zoom_on.Text = "拡大表示する"
        Me.rb_zoom_on.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(479, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "3．注文受付登録の拡大表示をするかどうかを選択してください。"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rb_sei_nonprint)
        Me.GroupBox8.Controls.Add(Me.rb_sei_print)
        Me.GroupBox8.Location = New System.Drawing.Point(14, 100)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        '
        'rb_sei_nonprint
        '
        Me.rb_sei_nonprint.Location = New System.Drawing.Point(168, 14)
        Me.rb_sei_nonprint.Name = "rb_sei_nonprint"
        Me.rb_sei_nonprint.Size = New System.Drawing.Size(190, 20)
        Me.rb_sei_nonprint.TabIndex = 6
        Me.rb_sei_nonprint.Text = "請求書を印刷しない"
        Me.rb_sei_nonprint.UseVisualStyleBackColor = True
        '
        'rb_sei_print
        '
        Me.rb_sei_print.Checked = True
        Me.rb_sei_print.Location = New System.Drawing.Point(6, 14)
        Me.rb_sei_print.Name = "rb_sei_print"
        Me.rb_sei_print.Size = New System.Drawing.Size(154, 20)
        Me.rb_sei_print.TabIndex = 5
        Me.rb_sei_print.TabStop = True
        Me.rb_sei_print.Text = "請求書を印刷する"
        Me.rb_sei_print.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(479, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "2．注文受付登録の請求書印刷設定の初期値を選択してください。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb_kanri
        '
        Me.gb_kanri.Controls.Add(Me.GroupBox9)
        Me.gb_kanri.Controls.Add(Me.Label8)
        Me.gb_kanri.ForeColor = System.Drawing.Color.Black
        Me.gb_kanri.Location = New System.Drawing.Point(3, 469)
        Me.gb_kanri.Name = "gb_kanri"
        Me.gb_kanri.Size = New System.Drawing.Size(499, 86)
        Me.gb_kanri.TabIndex = 10
        Me.gb_kanri.TabStop = False
        Me.gb_kanri.Text = "発送完了登録"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rb_sakuseikan)
        Me.GroupBox9.Controls.Add(Me.rb_hasou_type_bar)
        Me.GroupBox9.Controls.Add(Me.rb_hasou_type_te)
        Me.GroupBox9.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(454, 40)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        '
        'rb_sakuseikan
        '
        Me.rb_sakuseikan.Location = New System.Drawing.Point(305, 14)
        Me.rb_sakuseikan.Name = "rb_sakuseikan"
        Me.rb_sakuseikan.Size = New System.Drawing.Size(137, 20)
        Me.rb_sakuseikan.TabIndex = 16
        Me.rb_sakuseikan.TabStop = True
        Me.rb_sakuseikan.Text = "商品作成・完了"
        Me.rb_sakuseikan.UseVisualStyleBackColor = True
        '
        'rb_hasou_type_bar
        '
        Me.rb_hasou_type_bar.Location = New System.Drawing.Point(146, 14)
        Me.rb_hasou_type_bar.Name = "rb_hasou_type_bar"
        Me.rb_hasou_type_bar.Size = New System.Drawing.Size(137, 20)
        Me.rb_hasou_type_bar.TabIndex = 15
        Me.rb_hasou_type_bar.TabStop = True
        Me.rb_hasou_type_bar.Text = "バーコード登録"
        Me.rb_hasou_type_bar.UseVisualStyleBackColor = True
        '
        'rb_hasou_type_te
        '
        Me.rb_hasou_type_te.Checked = True
        Me.rb_hasou_type_te.Location = New System.Drawing.Point(6, 14)
        Me.rb_hasou_type_te.Name = "rb_hasou_type_te"
        Me.rb_hasou_type_te.Size = New System.Drawing.Size(137, 20)
        Me.rb_hasou_type_te.TabIndex = 14
        Me.rb_hasou_type_te.TabStop = True
        Me.rb_hasou_type_te.Text = "手入力登録"
        Me.rb_hasou_type_te.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(231, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "登録方法を選択してください。"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.GroupBox15)
        Me.GroupBox3.Controls.Add(Me.cbo_font)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.rb_ukedt_sitei)
        Me.GroupBox3.Controls.Add(Me.rb_ukedt)
        Me.GroupBox3.Controls.Add(Me.chk_uketuke_print)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.cbo_koguti_print)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.chk_hassou_print)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(508, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(434, 550)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "送り状印刷設定"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 474)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(400, 32)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "4．送り状印刷時に売上データを作成するかどうかを選択してください。"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rb_rireki_off)
        Me.GroupBox15.Controls.Add(Me.rb_rireki_on)
        Me.GroupBox15.Location = New System.Drawing.Point(17, 502)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(403, 40)
        Me.GroupBox15.TabIndex = 33
        Me.GroupBox15.TabStop = False
        '
        'rb_rireki_off
        '
        Me.rb_rireki_off.Location = New System.Drawing.Point(136, 14)
        Me.rb_rireki_off.Name = "rb_rireki_off"
        Me.rb_rireki_off.Size = New System.Drawing.Size(120, 20)
        Me.rb_rireki_off.TabIndex = 45
        Me.rb_rireki_off.TabStop = True
        Me.rb_rireki_off.Text = "作成しない"
        Me.rb_rireki_off.UseVisualStyleBackColor = True
        '
        'rb_rireki_on
        '
        Me.rb_rireki_on.Checked = True
        Me.rb_rireki_on.Location = New System.Drawing.Point(10, 14)
        Me.rb_rireki_on.Name = "rb_rireki_on"
        Me.rb_rireki_on.Size = New System.Drawing.Size(120, 20)
        Me.rb_rireki_on.TabIndex = 34
        Me.rb_rireki_on.TabStop = True
        Me.rb_rireki_on.Text = "作成する"
        Me.rb_rireki_on.UseVisualStyleBackColor = True
        '
        'cbo_font
        '
        Me.cbo_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_font.FormattingEnabled = True
        Me.cbo_font.Location = New System.Drawing.Point(17, 437)
        Me.cbo_font.Name = "cbo_font"
        Me.cbo_font.Size = New System.Drawing.Size(401, 23)
        Me.cbo_font.TabIndex = 32
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_haitatu_print)
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_denno_print)
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_custno_print)
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_soryo_print)
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_tekiyo_print)
        Me.FlowLayoutPanel2.Controls.Add(Me.chk_nosi_print)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(16, 198)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(323, 135)
        Me.FlowLayoutPanel2.TabIndex = 24
        '
        'chk_haitatu_print
        '
        Me.chk_haitatu_print.AutoSize = True
        Me.chk_haitatu_print.Location = New System.Drawing.Point(1, 1)
        Me.chk_haitatu_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_haitatu_print.Name = "chk_haitatu_print"
        Me.chk_haitatu_print.Size = New System.Drawing.Size(218, 19)
        Me.chk_haitatu_print.TabIndex = 25
        Me.chk_haitatu_print.Text = "送り状の配達日を印字する"
        Me.chk_haitatu_print.UseVisualStyleBackColor = True
        '
        'chk_denno_print
        '
        Me.chk_denno_print.AutoSize = True
        Me.chk_denno_print.Location = New System.Drawing.Point(1, 22)
        Me.chk_denno_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_denno_print.Name = "chk_denno_print"
        Me.chk_denno_print.Size = New System.Drawing.Size(170, 19)
        Me.chk_denno_print.TabIndex = 26
        Me.chk_denno_print.Text = "受付番号を印字する"
        Me.chk_denno_print.UseVisualStyleBackColor = True
        '
        'chk_custno_print
        '
        Me.chk_custno_print.AutoSize = True
        Me.chk_custno_print.Location = New System.Drawing.Point(1, 43)
        Me.chk_custno_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_custno_print.Name = "chk_custno_print"
        Me.chk_custno_print.Size = New System.Drawing.Size(186, 19)
        Me.chk_custno_print.TabIndex = 27
        Me.chk_custno_print.Text = "お客様番号を印字する"
        Me.chk_custno_print.UseVisualStyleBackColor = True
        '
        'chk_soryo_print
        '
        Me.chk_soryo_print.AutoSize = True
        Me.chk_soryo_print.Location = New System.Drawing.Point(1, 64)
        Me.chk_soryo_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_soryo_print.Name = "chk_soryo_print"
        Me.chk_soryo_print.Size = New System.Drawing.Size(138, 19)
        Me.chk_soryo_print.TabIndex = 28
        Me.chk_soryo_print.Text = "送料を印字する"
        Me.chk_soryo_print.UseVisualStyleBackColor = True
        '
        'chk_tekiyo_print
        '
        Me.chk_tekiyo_print.AutoSize = True
        Me.chk_tekiyo_print.Location = New System.Drawing.Point(1, 85)
        Me.chk_tekiyo_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_tekiyo_print.Name = "chk_tekiyo_print"
        Me.chk_tekiyo_print.Size = New System.Drawing.Size(138, 19)
        Me.chk_tekiyo_print.TabIndex = 29
        Me.chk_tekiyo_print.Text = "摘要を印字する"
        Me.chk_tekiyo_print.UseVisualStyleBackColor = True
        '
        'chk_nosi_print
        '
        Me.chk_nosi_print.AutoSize = True
        Me.chk_nosi_print.Location = New System.Drawing.Point(1, 106)
        Me.chk_nosi_print.Margin = New System.Windows.Forms.Padding(1)
        Me.chk_nosi_print.Name = "chk_nosi_print"
        Me.chk_nosi_print.Size = New System.Drawing.Size(138, 19)
        Me.chk_nosi_print.TabIndex = 30
        Me.chk_nosi_print.Text = "のしを印字する"
        Me.chk_nosi_print.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 415)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(415, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "3．送り状印刷で使用するフォントを選択してください。"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rb_irai_nonprint)
        Me.GroupBox7.Controls.Add(Me.rb_takuhai_print)
        Me.GroupBox7.Controls.Add(Me.rb_irai_print)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 68)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(403, 50)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "依頼主と届け先が同じ場合"
        '
        'rb_irai_nonprint
        '
        Me.rb_irai_nonprint.AutoSize = True
        Me.rb_irai_nonprint.Location = New System.Drawing.Point(294, 22)
        Me.rb_irai_nonprint.Name = "rb_irai_nonprint"
        Me.rb_irai_nonprint.Size = New System.Drawing.Size(105, 19)
        Me.rb_irai_nonprint.TabIndex = 20
        Me.rb_irai_nonprint.TabStop = True
        Me.rb_irai_nonprint.Text = "印字しない"
        Me.rb_irai_nonprint.UseVisualStyleBackColor = True
        '
        'rb_takuhai_print
        '
        Me.rb_takuhai_print.AutoSize = True
        Me.rb_takuhai_print.Location = New System.Drawing.Point(136, 22)
        Me.rb_takuhai_print.Name = "rb_takuhai_print"
        Me.rb_takuhai_print.Size = New System.Drawing.Size(153, 19)
        Me.rb_takuhai_print.TabIndex = 19
        Me.rb_takuhai_print.TabStop = True
        Me.rb_takuhai_print.Text = "宅配管理者を印字"
        Me.rb_takuhai_print.UseVisualStyleBackColor = True
        '
        'rb_irai_print
        '
        Me.rb_irai_print.AutoSize = True
        Me.rb_irai_print.Checked = True
        Me.rb_irai_print.Location = New System.Drawing.Point(10, 22)
        Me.rb_irai_print.Name = "rb_irai_print"
        Me.rb_irai_print.Size = New System.Drawing.Size(121, 19)
        Me.rb_irai_print.TabIndex = 18
        Me.rb_irai_print.TabStop = True
        Me.rb_irai_print.Text = "依頼主を印字"
        Me.rb_irai_print.UseVisualStyleBackColor = True
        '
        'rb_ukedt_sitei
        '
        Me.rb_ukedt_sitei.AutoSize = True
        Me.rb_ukedt_sitei.Location = New System.Drawing.Point(44, 172)
        Me.rb_ukedt_sitei.Name = "rb_ukedt_sitei"
        Me.rb_ukedt_sitei.Size = New System.Drawing.Size(233, 19)
        Me.rb_ukedt_sitei.TabIndex = 23
        Me.rb_ukedt_sitei.TabStop = True
        Me.rb_ukedt_sitei.Text = "送り状用に受付日を指定する"
        Me.rb_ukedt_sitei.UseVisualStyleBackColor = True
        '
        'rb_ukedt
        '
        Me.rb_ukedt.AutoSize = True
        Me.rb_ukedt.Checked = True
        Me.rb_ukedt.Location = New System.Drawing.Point(44, 147)
        Me.rb_ukedt.Name = "rb_ukedt"
        Me.rb_ukedt.Size = New System.Drawing.Size(265, 19)
        Me.rb_ukedt.TabIndex = 22
        Me.rb_ukedt.TabStop = True
        Me.rb_ukedt.Text = "注文受付登録の受付日を印字する"
        Me.rb_ukedt.UseVisualStyleBackColor = True
        '
        'chk_uketuke_print
        '
        Me.chk_uketuke_print.AutoSize = True
        Me.chk_uketuke_print.Location = New System.Drawing.Point(17, 124)
        Me.chk_uketuke_print.Name = "chk_uketuke_print"
        Me.chk_uketuke_print.Size = New System.Drawing.Size(218, 19)
        Me.chk_uketuke_print.TabIndex = 21
        Me.chk_uketuke_print.Text = "送り状の受付日を印字する"
        Me.chk_uketuke_print.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 341)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(400, 32)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "2．注文受付登録から小口伝票を印刷する際の印刷方法を選択してください。"
        '
        'cbo_koguti_print
        '
        Me.cbo_koguti_print.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_koguti_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_koguti_print.FormattingEnabled = True
        Me.cbo_koguti_print.Location = New System.Drawing.Point(17, 378)
        Me.cbo_koguti_print.Name = "cbo_koguti_print"
        Me.cbo_koguti_print.Size = New System.Drawing.Size(401, 21)
        Me.cbo_koguti_print.TabIndex = 31
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(415, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "1．送り状を印刷する際の初期条件を選択してください。"
        '
        'chk_hassou_print
        '
        Me.chk_hassou_print.AutoSize = True
        Me.chk_hassou_print.Location = New System.Drawing.Point(17, 45)
        Me.chk_hassou_print.Name = "chk_hassou_print"
        Me.chk_hassou_print.Size = New System.Drawing.Size(154, 19)
        Me.chk_hassou_print.TabIndex = 17
        Me.chk_hassou_print.Text = "発送元を印字する"
        Me.chk_hassou_print.UseVisualStyleBackColor = True
        '
        'tp_seikyu
        '
        Me.tp_seikyu.Controls.Add(Me.GcContainer3)
        Me.tp_seikyu.Location = New System.Drawing.Point(4, 31)
        Me.tp_seikyu.Name = "tp_seikyu"
        Me.tp_seikyu.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_seikyu.Size = New System.Drawing.Size(994, 599)
        Me.tp_seikyu.TabIndex = 2
        Me.tp_seikyu.Text = "請求・入金"
        Me.tp_seikyu.UseVisualStyleBackColor = True
        '
        'GcContainer3
        '
        Me.GcContainer3.Controls.Add(Me.FlowLayoutPanel3)
        Me.GcContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcContainer3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcContainer3.Location = New System.Drawing.Point(3, 3)
        Me.GcContainer3.Name = "GcContainer3"
        Me.GcContainer3.Size = New System.Drawing.Size(988, 593)
        Me.GcContainer3.TabIndex = 0
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.gb_seikyu_nyukin)
        Me.FlowLayoutPanel3.Controls.Add(Me.gb_seikyu_nyukin2)
        Me.FlowLayoutPanel3.Controls.Add(Me.gb_seikyu_nyukin3)
        Me.FlowLayoutPanel3.Controls.Add(Me.gb_season)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(988, 593)
        Me.FlowLayoutPanel3.TabIndex = 4
        '
        'gb_seikyu_nyukin
        '
        Me.gb_seikyu_nyukin.Controls.Add(Me.GroupBox17)
        Me.gb_seikyu_nyukin.Controls.Add(Me.Label14)
        Me.gb_seikyu_nyukin.ForeColor = System.Drawing.Color.Black
        Me.gb_seikyu_nyukin.Location = New System.Drawing.Point(3, 3)
        Me.gb_seikyu_nyukin.Name = "gb_seikyu_nyukin"
        Me.gb_seikyu_nyukin.Size = New System.Drawing.Size(556, 86)
        Me.gb_seikyu_nyukin.TabIndex = 0
        Me.gb_seikyu_nyukin.TabStop = False
        Me.gb_seikyu_nyukin.Text = "入金入力"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.rb_nyu_type_auto)
        Me.GroupBox17.Controls.Add(Me.rb_nyu_type_te)
        Me.GroupBox17.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        '
        'rb_nyu_type_auto
        '
        Me.rb_nyu_type_auto.Location = New System.Drawing.Point(126, 14)
        Me.rb_nyu_type_auto.Name = "rb_nyu_type_auto"
        Me.rb_nyu_type_auto.Size = New System.Drawing.Size(122, 20)
        Me.rb_nyu_type_auto.TabIndex = 1
        Me.rb_nyu_type_auto.Text = "簡易連続登録"
        Me.rb_nyu_type_auto.UseVisualStyleBackColor = True
        '
        'rb_nyu_type_te
        '
        Me.rb_nyu_type_te.Checked = True
        Me.rb_nyu_type_te.Location = New System.Drawing.Point(6, 14)
        Me.rb_nyu_type_te.Name = "rb_nyu_type_te"
        Me.rb_nyu_type_te.Size = New System.Drawing.Size(106, 20)
        Me.rb_nyu_type_te.TabIndex = 0
        Me.rb_nyu_type_te.TabStop = True
        Me.rb_nyu_type_te.Text = "手入力登録"
        Me.rb_nyu_type_te.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(231, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "登録方法を選択してください。"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb_seikyu_nyukin2
        '
        Me.gb_seikyu_nyukin2.Controls.Add(Me.GroupBox19)
        Me.gb_seikyu_nyukin2.Controls.Add(Me.Label15)
        Me.gb_seikyu_nyukin2.ForeColor = System.Drawing.Color.Black
        Me.gb_seikyu_nyukin2.Location = New System.Drawing.Point(3, 95)
        Me.gb_seikyu_nyukin2.Name = "gb_seikyu_nyukin2"
        Me.gb_seikyu_nyukin2.Size = New System.Drawing.Size(556, 86)
        Me.gb_seikyu_nyukin2.TabIndex = 1
        Me.gb_seikyu_nyukin2.TabStop = False
        Me.gb_seikyu_nyukin2.Text = "請求・入金"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.rb_sei_seidt)
        Me.GroupBox19.Controls.Add(Me.rb_sei_ukedt)
        Me.GroupBox19.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.TabStop = False
        '
        'rb_sei_seidt
        '
        Me.rb_sei_seidt.Location = New System.Drawing.Point(126, 14)
        Me.rb_sei_seidt.Name = "rb_sei_seidt"
        Me.rb_sei_seidt.Size = New System.Drawing.Size(75, 20)
        Me.rb_sei_seidt.TabIndex = 1
        Me.rb_sei_seidt.Text = "請求日"
        Me.rb_sei_seidt.UseVisualStyleBackColor = True
        '
        'rb_sei_ukedt
        '
        Me.rb_sei_ukedt.Checked = True
        Me.rb_sei_ukedt.Location = New System.Drawing.Point(6, 14)
        Me.rb_sei_ukedt.Name = "rb_sei_ukedt"
        Me.rb_sei_ukedt.Size = New System.Drawing.Size(75, 20)
        Me.rb_sei_ukedt.TabIndex = 0
        Me.rb_sei_ukedt.TabStop = True
        Me.rb_sei_ukedt.Text = "受付日"
        Me.rb_sei_ukedt.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(535, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "請求書および入金を検索する際の日付条件の初期値を選択してください。"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb_seikyu_nyukin3
        '
        Me.gb_seikyu_nyukin3.Controls.Add(Me.Label23)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.txt_sei_biko4)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.syaban)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.cb_syaban)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.cb_del_syaban)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.Label19)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.GroupBox5)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.Label17)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.txt_sei_biko3)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.txt_sei_biko2)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.Label5)
        Me.gb_seikyu_nyukin3.Controls.Add(Me.txt_sei_biko1)
        Me.gb_seikyu_nyukin3.ForeColor = System.Drawing.Color.Black
        Me.gb_seikyu_nyukin3.Location = New System.Drawing.Point(3, 187)
        Me.gb_seikyu_nyukin3.Name = "gb_seikyu_nyukin3"
        Me.gb_seikyu_nyukin3.Size = New System.Drawing.Size(835, 388)
        Me.gb_seikyu_nyukin3.TabIndex = 2
        Me.gb_seikyu_nyukin3.TabStop = False
        Me.gb_seikyu_nyukin3.Text = "請求書"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(173, 307)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(559, 15)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "※ 幅 2.5cm(95ﾋﾟｸｾﾙ) × 高さ 2.5cm(95ﾋﾟｸｾﾙ)の画像を選択してください。"
        '
        'txt_sei_biko4
        '
        Me.txt_sei_biko4.GetNonFormatText = ""
        Me.txt_sei_biko4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_sei_biko4.Location = New System.Drawing.Point(13, 173)
        Me.txt_sei_biko4.MaxLength = 100
        Me.txt_sei_biko4.Name = "txt_sei_biko4"
        Me.txt_sei_biko4.OriginalText = ""
        Me.txt_sei_biko4.Size = New System.Drawing.Size(808, 22)
        Me.txt_sei_biko4.TabIndex = 4
        '
        'syaban
        '
        Me.syaban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.syaban.Image = Global.syoki.My.Resources.Resources.syaban
        Me.syaban.InitialImage = Global.syoki.My.Resources.Resources.syaban
        Me.syaban.Location = New System.Drawing.Point(13, 228)
        Me.syaban.Name = "syaban"
        Me.syaban.Size = New System.Drawing.Size(154, 151)
        Me.syaban.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.syaban.TabIndex = 69
        Me.syaban.TabStop = False
        '
        'cb_syaban
        '
        Me.cb_syaban.Location = New System.Drawing.Point(173, 265)
        Me.cb_syaban.Name = "cb_syaban"
        Me.cb_syaban.Size = New System.Drawing.Size(83, 31)
        Me.cb_syaban.TabIndex = 70
        Me.cb_syaban.Text = "参照..."
        Me.cb_syaban.UseVisualStyleBackColor = True
        '
        'cb_del_syaban
        '
        Me.cb_del_syaban.Location = New System.Drawing.Point(173, 228)
        Me.cb_del_syaban.Name = "cb_del_syaban"
        Me.cb_del_syaban.Size = New System.Drawing.Size(83, 31)
        Me.cb_del_syaban.TabIndex = 71
        Me.cb_del_syaban.Text = "削除"
        Me.cb_del_syaban.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(351, 15)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "3．請求書に表示する印影を登録してください。"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rb_shrink)
        Me.GroupBox5.Controls.Add(Me.rb_nonshrink)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'rb_shrink
        '
        Me.rb_shrink.Location = New System.Drawing.Point(6, 14)
        Me.rb_shrink.Name = "rb_shrink"
        Me.rb_shrink.Size = New System.Drawing.Size(101, 20)
        Me.rb_shrink.TabIndex = 0
        Me.rb_shrink.Text = "縮小する"
        Me.rb_shrink.UseVisualStyleBackColor = True
        '
        'rb_nonshrink
        '
        Me.rb_nonshrink.Checked = True
        Me.rb_nonshrink.Location = New System.Drawing.Point(126, 14)
        Me.rb_nonshrink.Name = "rb_nonshrink"
        Me.rb_nonshrink.Size = New System.Drawing.Size(110, 20)
        Me.rb_nonshrink.TabIndex = 1
        Me.rb_nonshrink.TabStop = True
        Me.rb_nonshrink.Text = "縮小しない"
        Me.rb_nonshrink.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(703, 15)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "1．請求書の明細の依頼主名や商品名が項目の幅に入りきらない場合の動作を選択してください。"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sei_biko3
        '
        Me.txt_sei_biko3.GetNonFormatText = ""
        Me.txt_sei_biko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_sei_biko3.Location = New System.Drawing.Point(13, 152)
        Me.txt_sei_biko3.MaxLength = 100
        Me.txt_sei_biko3.Name = "txt_sei_biko3"
        Me.txt_sei_biko3.OriginalText = ""
        Me.txt_sei_biko3.Size = New System.Drawing.Size(808, 22)
        Me.txt_sei_biko3.TabIndex = 3
        '
        'txt_sei_biko2
        '
        Me.txt_sei_biko2.GetNonFormatText = ""
        Me.txt_sei_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_sei_biko2.Location = New System.Drawing.Point(13, 131)
        Me.txt_sei_biko2.MaxLength = 100
        Me.txt_sei_biko2.Name = "txt_sei_biko2"
        Me.txt_sei_biko2.OriginalText = ""
        Me.txt_sei_biko2.Size = New System.Drawing.Size(808, 22)
        Me.txt_sei_biko2.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(463, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "2．請求書の備考欄に初期で表示する内容を入力してください。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sei_biko1
        '
        Me.txt_sei_biko1.GetNonFormatText = ""
        Me.txt_sei_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_sei_biko1.Location = New System.Drawing.Point(13, 110)
        Me.txt_sei_biko1.MaxLength = 100
        Me.txt_sei_biko1.Name = "txt_sei_biko1"
        Me.txt_sei_biko1.OriginalText = ""
        Me.txt_sei_biko1.Size = New System.Drawing.Size(808, 22)
        Me.txt_sei_biko1.TabIndex = 1
        '
        'gb_season
        '
        Me.gb_season.Controls.Add(Me.GroupBox10)
        Me.gb_season.Controls.Add(Me.Label11)
        Me.gb_season.ForeColor = System.Drawing.Color.Black
        Me.gb_season.Location = New System.Drawing.Point(844, 3)
        Me.gb_season.Name = "gb_season"
        Me.gb_season.Size = New System.Drawing.Size(419, 86)
        Me.gb_season.TabIndex = 3
        Me.gb_season.TabStop = False
        Me.gb_season.Text = "振込先"
        Me.gb_season.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rb_sei_yubin)
        Me.GroupBox10.Controls.Add(Me.rb_sei_bank)
        Me.GroupBox10.Location = New System.Drawing.Point(13, 38)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        '
        'rb_sei_yubin
        '
        Me.rb_sei_yubin.Location = New System.Drawing.Point(126, 14)
        Me.rb_sei_yubin.Name = "rb_sei_yubin"
        Me.rb_sei_yubin.Size = New System.Drawing.Size(75, 20)
        Me.rb_sei_yubin.TabIndex = 1
        Me.rb_sei_yubin.Text = "郵便局"
        Me.rb_sei_yubin.UseVisualStyleBackColor = True
        '
        'rb_sei_bank
        '
        Me.rb_sei_bank.Checked = True
        Me.rb_sei_bank.Location = New System.Drawing.Point(6, 14)
        Me.rb_sei_bank.Name = "rb_sei_bank"
        Me.rb_sei_bank.Size = New System.Drawing.Size(75, 20)
        Me.rb_sei_bank.TabIndex = 0
        Me.rb_sei_bank.TabStop = True
        Me.rb_sei_bank.Text = "銀行"
        Me.rb_sei_bank.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(407, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "注文書・請求書に表示する振込先を選択してください。"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(3, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 25)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "このオプション登録は、複数宅配管理者が登録されていても全て共通の設定になります"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.rb_nonvisi)
        Me.GroupBox14.Controls.Add(Me.rb_allvisi)
        Me.GroupBox14.Location = New System.Drawing.Point(14, 413)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(382, 40)
        Me.GroupBox14.TabIndex = 15
        Me.GroupBox14.TabStop = False
        '
        'rb_nonvisi
        '
        Me.rb_nonvisi.Checked = True
        Me.rb_nonvisi.Location = New System.Drawing.Point(168, 14)
        Me.rb_nonvisi.Name = "rb_nonvisi"
        Me.rb_nonvisi.Size = New System.Drawing.Size(190, 20)
        Me.rb_nonvisi.TabIndex = 11
        Me.rb_nonvisi.TabStop = True
        Me.rb_nonvisi.Text = "全体表示しない"
        Me.rb_nonvisi.UseVisualStyleBackColor = True
        '
        'rb_allvisi
        '
        Me.rb_allvisi.Location = New System.Drawing.Point(6, 14)
        Me.rb_allvisi.Name = "rb_allvisi"
        Me.rb_allvisi.Size = New System.Drawing.Size(146, 20)
        Me.rb_allvisi.TabIndex = 10
        Me.rb_allvisi.Text = "全体表示する"
        Me.rb_allvisi.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(11, 380)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(479, 32)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "6．注文受付登録の商品表示で全体表示を表示するかを選択してください。"
        '
        'Frm_option
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 722)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_option"
        Me.Text = "オプション登録"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_common.ResumeLayout(False)
        Me.GcContainer1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.tp_hassou.ResumeLayout(False)
        Me.GcContainer2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.gb_premium.ResumeLayout(False)
        Me.gb_premium.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.gb_kanri.ResumeLayout(False)
        Me.gb_kanri.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tp_seikyu.ResumeLayout(False)
        Me.GcContainer3.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.gb_seikyu_nyukin.ResumeLayout(False)
        Me.gb_seikyu_nyukin.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.gb_seikyu_nyukin2.ResumeLayout(False)
        Me.gb_seikyu_nyukin2.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.gb_seikyu_nyukin3.ResumeLayout(False)
        Me.gb_seikyu_nyukin3.PerformLayout()
        CType(Me.syaban, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.gb_season.ResumeLayout(False)
        Me.gb_season.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
