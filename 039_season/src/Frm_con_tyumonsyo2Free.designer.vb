Partial Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp1 = New GrapeCity.Win.Containers.GcTabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_suryo = New System.Windows.Forms.CheckBox()
        Me.chk_syohin = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_syohin3 = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_syohin2 = New ExTextBoxs.ExTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_syohin1 = New ExTextBoxs.ExTextBox()
        Me.ckxlb_syo_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_syohin = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rb_syo_kotei = New System.Windows.Forms.RadioButton()
        Me.rb_syo_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_syo_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_syohin = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.tp2 = New GrapeCity.Win.Containers.GcTabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ckxlb_syo_bunrui_t = New System.Windows.Forms.CheckedListBox()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.gb_buy1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_buy_amount = New ExTextBoxs.ExTextBox()
        Me.txt_buy_su = New ExTextBoxs.ExTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.gb_buy2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cb_calendar_kijun = New System.Windows.Forms.Button()
        Me.cbo_buy_kbn = New System.Windows.Forms.ComboBox()
        Me.txt_kijun = New ExTextBoxs.ExTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_years = New ExTextBoxs.ExTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ckxlb_syohin_t = New System.Windows.Forms.CheckedListBox()
        Me.gb_syo = New System.Windows.Forms.GroupBox()
        Me.rb_syo_nasi_t = New System.Windows.Forms.RadioButton()
        Me.rb_syo_bunrui_t = New System.Windows.Forms.RadioButton()
        Me.rb_syohin_t = New System.Windows.Forms.RadioButton()
        Me.gb_dt = New System.Windows.Forms.GroupBox()
        Me.cb_calendar_e_t = New System.Windows.Forms.Button()
        Me.rb_hassou_dt = New System.Windows.Forms.RadioButton()
        Me.txt_dte_t = New ExTextBoxs.ExTextBox()
        Me.rb_uke_dt = New System.Windows.Forms.RadioButton()
        Me.cb_calendar_s_t = New System.Windows.Forms.Button()
        Me.rb_dt_nasi = New System.Windows.Forms.RadioButton()
        Me.lbl_dt_kara_t = New System.Windows.Forms.Label()
        Me.txt_dts_t = New ExTextBoxs.ExTextBox()
        Me.pnl_cust_joken = New System.Windows.Forms.Panel()
        Me.rb_bunrui2 = New System.Windows.Forms.RadioButton()
        Me.rb_priority = New System.Windows.Forms.RadioButton()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_memo = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.ckxlb_priority = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_cust_bunrui2 = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_cust_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.tp_yohaku = New GrapeCity.Win.Containers.GcTabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_filename = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_RowSu = New ExTextBoxs.ExTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_twoSrow = New ExTextBoxs.ExTextBox()
        Me.txt_twoRow = New ExTextBoxs.ExTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_OneSRow = New ExTextBoxs.ExTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_OneRow = New ExTextBoxs.ExTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_footer = New ExTextBoxs.ExTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabControl1.SuspendLayout()
        Me.tp1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tp2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb_buy1.SuspendLayout()
        Me.gb_buy2.SuspendLayout()
        Me.gb_syo.SuspendLayout()
        Me.gb_dt.SuspendLayout()
        Me.pnl_cust_joken.SuspendLayout()
        Me.tp_yohaku.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(645, 472)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 427)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(645, 45)
        Me.Panel2.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(188, 0)
        Me.Button3.Margin = New System.Windows.Forms.Padding(5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(188, 45)
        Me.Button3.TabIndex = 2
        Me.Button3.TabStop = False
        Me.Button3.Text = "直接印刷"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(520, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 45)
        Me.cb_close.TabIndex = 1
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(188, 45)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "プレビュー表示"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.Size = New System.Drawing.Size(639, 421)
        Me.GcTabControl1.TabIndex = 0
        Me.GcTabControl1.TabPages.Add(Me.tp1)
        Me.GcTabControl1.TabPages.Add(Me.tp2)
        Me.GcTabControl1.TabPages.Add(Me.tp_yohaku)
        '
        'tp1
        '
        Me.tp1.Controls.Add(Me.Panel1)
        Me.tp1.Location = New System.Drawing.Point(4, 28)
        Me.tp1.Name = "tp1"
        Me.tp1.Size = New System.Drawing.Size(631, 389)
        Me.tp1.TabIndex = 0
        Me.tp1.Text = "購入商品表示指定"
        Me.tp1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(625, 383)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_suryo)
        Me.GroupBox1.Controls.Add(Me.chk_syohin)
        Me.GroupBox1.Location = New System.Drawing.Point(10, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 43)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chk_suryo
        '
        Me.chk_suryo.Location = New System.Drawing.Point(233, 14)
        Me.chk_suryo.Name = "chk_suryo"
        Me.chk_suryo.Size = New System.Drawing.Size(155, 23)
        Me.chk_suryo.TabIndex = 1
        Me.chk_suryo.Text = "数量を印字しない"
        Me.chk_suryo.UseVisualStyleBackColor = True
        '
        'chk_syohin
        '
        Me.chk_syohin.Location = New System.Drawing.Point(14, 14)
        Me.chk_syohin.Name = "chk_syohin"
        Me.chk_syohin.Size = New System.Drawing.Size(213, 23)
        Me.chk_syohin.TabIndex = 0
        Me.chk_syohin.Text = "商品を表示しない"
        Me.chk_syohin.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.ckxlb_syo_bunrui)
        Me.GroupBox2.Controls.Add(Me.ckxlb_syohin)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cb_calendar_e)
        Me.GroupBox2.Controls.Add(Me.txt_dte)
        Me.GroupBox2.Controls.Add(Me.cb_calendar_s)
        Me.GroupBox2.Controls.Add(Me.lbl_dt_kara)
        Me.GroupBox2.Controls.Add(Me.txt_dts)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 46)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 315)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "注文書に表示する商品の絞込み条件を指定します"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txt_syohin3)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txt_syohin2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txt_syohin1)
        Me.Panel3.Location = New System.Drawing.Point(181, 184)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(323, 92)
        Me.Panel3.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 23)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "商品3:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin3
        '
        Me.txt_syohin3.GetNonFormatText = ""
        Me.txt_syohin3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin3.Location = New System.Drawing.Point(69, 62)
        Me.txt_syohin3.MaxLength = 30
        Me.txt_syohin3.Name = "txt_syohin3"
        Me.txt_syohin3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin3.OriginalText = ""
        Me.txt_syohin3.Size = New System.Drawing.Size(248, 22)
        Me.txt_syohin3.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 23)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "商品2:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin2
        '
        Me.txt_syohin2.GetNonFormatText = ""
        Me.txt_syohin2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin2.Location = New System.Drawing.Point(69, 33)
        Me.txt_syohin2.MaxLength = 30
        Me.txt_syohin2.Name = "txt_syohin2"
        Me.txt_syohin2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin2.OriginalText = ""
        Me.txt_syohin2.Size = New System.Drawing.Size(248, 22)
        Me.txt_syohin2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 23)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "商品1:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin1
        '
        Me.txt_syohin1.GetNonFormatText = ""
        Me.txt_syohin1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin1.Location = New System.Drawing.Point(69, 4)
        Me.txt_syohin1.MaxLength = 30
        Me.txt_syohin1.Name = "txt_syohin1"
        Me.txt_syohin1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin1.OriginalText = ""
        Me.txt_syohin1.Size = New System.Drawing.Size(248, 22)
        Me.txt_syohin1.TabIndex = 0
        '
        'ckxlb_syo_bunrui
        '
        Me.ckxlb_syo_bunrui.CheckOnClick = True
        Me.ckxlb_syo_bunrui.FormattingEnabled = True
        Me.ckxlb_syo_bunrui.HorizontalScrollbar = True
        Me.ckxlb_syo_bunrui.Location = New System.Drawing.Point(100, 184)
        Me.ckxlb_syo_bunrui.Name = "ckxlb_syo_bunrui"
        Me.ckxlb_syo_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_syo_bunrui.Size = New System.Drawing.Size(333, 123)
        Me.ckxlb_syo_bunrui.TabIndex = 3
        Me.ckxlb_syo_bunrui.TabStop = False
        '
        'ckxlb_syohin
        '
        Me.ckxlb_syohin.CheckOnClick = True
        Me.ckxlb_syohin.FormattingEnabled = True
        Me.ckxlb_syohin.HorizontalScrollbar = True
        Me.ckxlb_syohin.Location = New System.Drawing.Point(15, 184)
        Me.ckxlb_syohin.Name = "ckxlb_syohin"
        Me.ckxlb_syohin.ScrollAlwaysVisible = True
        Me.ckxlb_syohin.Size = New System.Drawing.Size(333, 123)
        Me.ckxlb_syohin.TabIndex = 2
        Me.ckxlb_syohin.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.rb_syo_kotei)
        Me.GroupBox3.Controls.Add(Me.rb_syo_nasi)
        Me.GroupBox3.Controls.Add(Me.rb_syo_bunrui)
        Me.GroupBox3.Controls.Add(Me.rb_syohin)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(568, 130)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(178, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "最新の購入商品を3つ表示します"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(163, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(364, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "…すべての届け先に入力された商品名(3つ)を表示します"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(163, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(385, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "…上記の受付日の範囲、かつ指定された商品分類に該当する"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(163, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(399, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "…上記の受付日の範囲、かつ指定された購入商品を表示します"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(163, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(364, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "…上記の受付日の範囲で最新の購入商品を3つ表示します"
        '
        'rb_syo_kotei
        '
        Me.rb_syo_kotei.AutoSize = True
        Me.rb_syo_kotei.Location = New System.Drawing.Point(9, 102)
        Me.rb_syo_kotei.Name = "rb_syo_kotei"
        Me.rb_syo_kotei.Size = New System.Drawing.Size(153, 19)
        Me.rb_syo_kotei.TabIndex = 3
        Me.rb_syo_kotei.Text = "表示商品を手入力"
        Me.rb_syo_kotei.UseVisualStyleBackColor = True
        '
        'rb_syo_nasi
        '
        Me.rb_syo_nasi.AutoSize = True
        Me.rb_syo_nasi.Checked = True
        Me.rb_syo_nasi.Location = New System.Drawing.Point(9, 14)
        Me.rb_syo_nasi.Name = "rb_syo_nasi"
        Me.rb_syo_nasi.Size = New System.Drawing.Size(89, 19)
        Me.rb_syo_nasi.TabIndex = 0
        Me.rb_syo_nasi.TabStop = True
        Me.rb_syo_nasi.Text = "指定なし"
        Me.rb_syo_nasi.UseVisualStyleBackColor = True
        '
        'rb_syo_bunrui
        '
        Me.rb_syo_bunrui.AutoSize = True
        Me.rb_syo_bunrui.Location = New System.Drawing.Point(9, 69)
        Me.rb_syo_bunrui.Name = "rb_syo_bunrui"
        Me.rb_syo_bunrui.Size = New System.Drawing.Size(89, 19)
        Me.rb_syo_bunrui.TabIndex = 2
        Me.rb_syo_bunrui.Text = "商品分類"
        Me.rb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Location = New System.Drawing.Point(9, 40)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(57, 19)
        Me.rb_syohin.TabIndex = 1
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "受付日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(321, 24)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 46
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(233, 24)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 22)
        Me.txt_dte.TabIndex = 1
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(168, 24)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 45
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(199, 26)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 47
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(80, 24)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 22)
        Me.txt_dts.TabIndex = 0
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.Panel4)
        Me.tp2.Location = New System.Drawing.Point(4, 28)
        Me.tp2.Name = "tp2"
        Me.tp2.Size = New System.Drawing.Size(631, 389)
        Me.tp2.TabIndex = 1
        Me.tp2.Text = "届け先絞込み指定"
        Me.tp2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ckxlb_syo_bunrui_t)
        Me.Panel4.Controls.Add(Me.txt_con)
        Me.Panel4.Controls.Add(Me.gb_buy1)
        Me.Panel4.Controls.Add(Me.gb_buy2)
        Me.Panel4.Controls.Add(Me.ckxlb_syohin_t)
        Me.Panel4.Controls.Add(Me.gb_syo)
        Me.Panel4.Controls.Add(Me.gb_dt)
        Me.Panel4.Controls.Add(Me.pnl_cust_joken)
        Me.Panel4.Controls.Add(Me.ckxlb_priority)
        Me.Panel4.Controls.Add(Me.ckxlb_cust_bunrui2)
        Me.Panel4.Controls.Add(Me.ckxlb_cust_bunrui)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(625, 383)
        Me.Panel4.TabIndex = 0
        '
        'ckxlb_syo_bunrui_t
        '
        Me.ckxlb_syo_bunrui_t.CheckOnClick = True
        Me.ckxlb_syo_bunrui_t.FormattingEnabled = True
        Me.ckxlb_syo_bunrui_t.HorizontalScrollbar = True
        Me.ckxlb_syo_bunrui_t.Location = New System.Drawing.Point(360, 162)
        Me.ckxlb_syo_bunrui_t.Name = "ckxlb_syo_bunrui_t"
        Me.ckxlb_syo_bunrui_t.ScrollAlwaysVisible = True
        Me.ckxlb_syo_bunrui_t.Size = New System.Drawing.Size(248, 140)
        Me.ckxlb_syo_bunrui_t.TabIndex = 7
        Me.ckxlb_syo_bunrui_t.TabStop = False
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(360, 4)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 22)
        Me.txt_con.TabIndex = 1
        '
        'gb_buy1
        '
        Me.gb_buy1.Controls.Add(Me.Label11)
        Me.gb_buy1.Controls.Add(Me.txt_buy_amount)
        Me.gb_buy1.Controls.Add(Me.txt_buy_su)
        Me.gb_buy1.Controls.Add(Me.Label13)
        Me.gb_buy1.Location = New System.Drawing.Point(3, 200)
        Me.gb_buy1.Name = "gb_buy1"
        Me.gb_buy1.Size = New System.Drawing.Size(350, 80)
        Me.gb_buy1.TabIndex = 8
        Me.gb_buy1.TabStop = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(11, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 23)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "購入金額:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buy_amount
        '
        Me.txt_buy_amount.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_buy_amount.Format = "#,###"
        Me.txt_buy_amount.GetNonFormatText = ""
        Me.txt_buy_amount.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_buy_amount.Location = New System.Drawing.Point(97, 47)
        Me.txt_buy_amount.MaxLength = 9
        Me.txt_buy_amount.Name = "txt_buy_amount"
        Me.txt_buy_amount.OriginalBackColor = System.Drawing.Color.White
        Me.txt_buy_amount.OriginalText = ""
        Me.txt_buy_amount.Size = New System.Drawing.Size(96, 22)
        Me.txt_buy_amount.TabIndex = 2
        Me.txt_buy_amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_buy_su
        '
        Me.txt_buy_su.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_buy_su.Format = "#,###"
        Me.txt_buy_su.GetNonFormatText = ""
        Me.txt_buy_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_buy_su.Location = New System.Drawing.Point(97, 16)
        Me.txt_buy_su.MaxLength = 9
        Me.txt_buy_su.Name = "txt_buy_su"
        Me.txt_buy_su.OriginalBackColor = System.Drawing.Color.White
        Me.txt_buy_su.OriginalText = ""
        Me.txt_buy_su.Size = New System.Drawing.Size(96, 22)
        Me.txt_buy_su.TabIndex = 0
        Me.txt_buy_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "購入回数:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gb_buy2
        '
        Me.gb_buy2.Controls.Add(Me.Label14)
        Me.gb_buy2.Controls.Add(Me.cb_calendar_kijun)
        Me.gb_buy2.Controls.Add(Me.cbo_buy_kbn)
        Me.gb_buy2.Controls.Add(Me.txt_kijun)
        Me.gb_buy2.Controls.Add(Me.Label15)
        Me.gb_buy2.Controls.Add(Me.Label16)
        Me.gb_buy2.Controls.Add(Me.txt_years)
        Me.gb_buy2.Controls.Add(Me.Label17)
        Me.gb_buy2.Location = New System.Drawing.Point(3, 282)
        Me.gb_buy2.Name = "gb_buy2"
        Me.gb_buy2.Size = New System.Drawing.Size(350, 76)
        Me.gb_buy2.TabIndex = 9
        Me.gb_buy2.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(251, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 23)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "年間に"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_calendar_kijun
        '
        Me.cb_calendar_kijun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_kijun.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_kijun.Location = New System.Drawing.Point(104, 16)
        Me.cb_calendar_kijun.Name = "cb_calendar_kijun"
        Me.cb_calendar_kijun.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_kijun.TabIndex = 31
        Me.cb_calendar_kijun.TabStop = False
        Me.cb_calendar_kijun.Text = "▼"
        Me.cb_calendar_kijun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_kijun.UseVisualStyleBackColor = True
        '
        'cbo_buy_kbn
        '
        Me.cbo_buy_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_buy_kbn.FormattingEnabled = True
        Me.cbo_buy_kbn.Items.AddRange(New Object() {"ない", "ある"})
        Me.cbo_buy_kbn.Location = New System.Drawing.Point(70, 44)
        Me.cbo_buy_kbn.Name = "cbo_buy_kbn"
        Me.cbo_buy_kbn.Size = New System.Drawing.Size(64, 23)
        Me.cbo_buy_kbn.TabIndex = 2
        '
        'txt_kijun
        '
        Me.txt_kijun.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_kijun.Format = "yyyy/MM/dd"
        Me.txt_kijun.GetNonFormatText = ""
        Me.txt_kijun.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kijun.Location = New System.Drawing.Point(16, 16)
        Me.txt_kijun.MaxLength = 8
        Me.txt_kijun.Name = "txt_kijun"
        Me.txt_kijun.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kijun.OriginalText = ""
        Me.txt_kijun.Size = New System.Drawing.Size(88, 22)
        Me.txt_kijun.TabIndex = 0
        Me.txt_kijun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(15, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 23)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "注文が"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(134, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(159, 23)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "お客様を対象とする"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_years
        '
        Me.txt_years.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_years.Format = "##"
        Me.txt_years.GetNonFormatText = ""
        Me.txt_years.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_years.Location = New System.Drawing.Point(222, 16)
        Me.txt_years.MaxLength = 2
        Me.txt_years.Name = "txt_years"
        Me.txt_years.OriginalBackColor = System.Drawing.Color.White
        Me.txt_years.OriginalText = ""
        Me.txt_years.Size = New System.Drawing.Size(25, 22)
        Me.txt_years.TabIndex = 1
        Me.txt_years.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(132, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "より、過去"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckxlb_syohin_t
        '
        Me.ckxlb_syohin_t.CheckOnClick = True
        Me.ckxlb_syohin_t.FormattingEnabled = True
        Me.ckxlb_syohin_t.HorizontalScrollbar = True
        Me.ckxlb_syohin_t.Location = New System.Drawing.Point(360, 162)
        Me.ckxlb_syohin_t.Name = "ckxlb_syohin_t"
        Me.ckxlb_syohin_t.ScrollAlwaysVisible = True
        Me.ckxlb_syohin_t.Size = New System.Drawing.Size(248, 140)
        Me.ckxlb_syohin_t.TabIndex = 6
        Me.ckxlb_syohin_t.TabStop = False
        '
        'gb_syo
        '
        Me.gb_syo.Controls.Add(Me.rb_syo_nasi_t)
        Me.gb_syo.Controls.Add(Me.rb_syo_bunrui_t)
        Me.gb_syo.Controls.Add(Me.rb_syohin_t)
        Me.gb_syo.Location = New System.Drawing.Point(3, 154)
        Me.gb_syo.Name = "gb_syo"
        Me.gb_syo.Size = New System.Drawing.Size(350, 40)
        Me.gb_syo.TabIndex = 5
        Me.gb_syo.TabStop = False
        '
        'rb_syo_nasi_t
        '
        Me.rb_syo_nasi_t.AutoSize = True
        Me.rb_syo_nasi_t.Checked = True
        Me.rb_syo_nasi_t.Location = New System.Drawing.Point(16, 14)
        Me.rb_syo_nasi_t.Name = "rb_syo_nasi_t"
        Me.rb_syo_nasi_t.Size = New System.Drawing.Size(89, 19)
        Me.rb_syo_nasi_t.TabIndex = 0
        Me.rb_syo_nasi_t.TabStop = True
        Me.rb_syo_nasi_t.Text = "指定なし"
        Me.rb_syo_nasi_t.UseVisualStyleBackColor = True
        '
        'rb_syo_bunrui_t
        '
        Me.rb_syo_bunrui_t.AutoSize = True
        Me.rb_syo_bunrui_t.Location = New System.Drawing.Point(237, 14)
        Me.rb_syo_bunrui_t.Name = "rb_syo_bunrui_t"
        Me.rb_syo_bunrui_t.Size = New System.Drawing.Size(89, 19)
        Me.rb_syo_bunrui_t.TabIndex = 2
        Me.rb_syo_bunrui_t.Text = "商品分類"
        Me.rb_syo_bunrui_t.UseVisualStyleBackColor = True
        '
        'rb_syohin_t
        '
        Me.rb_syohin_t.AutoSize = True
        Me.rb_syohin_t.Location = New System.Drawing.Point(126, 14)
        Me.rb_syohin_t.Name = "rb_syohin_t"
        Me.rb_syohin_t.Size = New System.Drawing.Size(57, 19)
        Me.rb_syohin_t.TabIndex = 1
        Me.rb_syohin_t.Text = "商品"
        Me.rb_syohin_t.UseVisualStyleBackColor = True
        '
        'gb_dt
        '
        Me.gb_dt.Controls.Add(Me.cb_calendar_e_t)
        Me.gb_dt.Controls.Add(Me.rb_hassou_dt)
        Me.gb_dt.Controls.Add(Me.txt_dte_t)
        Me.gb_dt.Controls.Add(Me.rb_uke_dt)
        Me.gb_dt.Controls.Add(Me.cb_calendar_s_t)
        Me.gb_dt.Controls.Add(Me.rb_dt_nasi)
        Me.gb_dt.Controls.Add(Me.lbl_dt_kara_t)
        Me.gb_dt.Controls.Add(Me.txt_dts_t)
        Me.gb_dt.Location = New System.Drawing.Point(3, 85)
        Me.gb_dt.Name = "gb_dt"
        Me.gb_dt.Size = New System.Drawing.Size(350, 69)
        Me.gb_dt.TabIndex = 4
        Me.gb_dt.TabStop = False
        '
        'cb_calendar_e_t
        '
        Me.cb_calendar_e_t.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e_t.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e_t.Location = New System.Drawing.Point(257, 38)
        Me.cb_calendar_e_t.Name = "cb_calendar_e_t"
        Me.cb_calendar_e_t.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e_t.TabIndex = 6
        Me.cb_calendar_e_t.TabStop = False
        Me.cb_calendar_e_t.Text = "▼"
        Me.cb_calendar_e_t.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e_t.UseVisualStyleBackColor = True
        '
        'rb_hassou_dt
        '
        Me.rb_hassou_dt.AutoSize = True
        Me.rb_hassou_dt.Location = New System.Drawing.Point(237, 14)
        Me.rb_hassou_dt.Name = "rb_hassou_dt"
        Me.rb_hassou_dt.Size = New System.Drawing.Size(73, 19)
        Me.rb_hassou_dt.TabIndex = 2
        Me.rb_hassou_dt.Text = "発送日"
        Me.rb_hassou_dt.UseVisualStyleBackColor = True
        '
        'txt_dte_t
        '
        Me.txt_dte_t.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dte_t.Format = "yyyy/MM/dd"
        Me.txt_dte_t.GetNonFormatText = ""
        Me.txt_dte_t.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte_t.Location = New System.Drawing.Point(169, 38)
        Me.txt_dte_t.MaxLength = 8
        Me.txt_dte_t.Name = "txt_dte_t"
        Me.txt_dte_t.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte_t.OriginalText = ""
        Me.txt_dte_t.Size = New System.Drawing.Size(88, 22)
        Me.txt_dte_t.TabIndex = 5
        Me.txt_dte_t.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_uke_dt
        '
        Me.rb_uke_dt.AutoSize = True
        Me.rb_uke_dt.Location = New System.Drawing.Point(126, 14)
        Me.rb_uke_dt.Name = "rb_uke_dt"
        Me.rb_uke_dt.Size = New System.Drawing.Size(73, 19)
        Me.rb_uke_dt.TabIndex = 1
        Me.rb_uke_dt.Text = "受付日"
        Me.rb_uke_dt.UseVisualStyleBackColor = True
        '
        'cb_calendar_s_t
        '
        Me.cb_calendar_s_t.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s_t.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s_t.Location = New System.Drawing.Point(104, 38)
        Me.cb_calendar_s_t.Name = "cb_calendar_s_t"
        Me.cb_calendar_s_t.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s_t.TabIndex = 4
        Me.cb_calendar_s_t.TabStop = False
        Me.cb_calendar_s_t.Text = "▼"
        Me.cb_calendar_s_t.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s_t.UseVisualStyleBackColor = True
        '
        'rb_dt_nasi
        '
        Me.rb_dt_nasi.AutoSize = True
        Me.rb_dt_nasi.Checked = True
        Me.rb_dt_nasi.Location = New System.Drawing.Point(16, 14)
        Me.rb_dt_nasi.Name = "rb_dt_nasi"
        Me.rb_dt_nasi.Size = New System.Drawing.Size(89, 19)
        Me.rb_dt_nasi.TabIndex = 0
        Me.rb_dt_nasi.TabStop = True
        Me.rb_dt_nasi.Text = "指定なし"
        Me.rb_dt_nasi.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara_t
        '
        Me.lbl_dt_kara_t.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara_t.Location = New System.Drawing.Point(135, 40)
        Me.lbl_dt_kara_t.Name = "lbl_dt_kara_t"
        Me.lbl_dt_kara_t.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara_t.TabIndex = 29
        Me.lbl_dt_kara_t.Text = "～"
        Me.lbl_dt_kara_t.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts_t
        '
        Me.txt_dts_t.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dts_t.Format = "yyyy/MM/dd"
        Me.txt_dts_t.GetNonFormatText = ""
        Me.txt_dts_t.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts_t.Location = New System.Drawing.Point(16, 38)
        Me.txt_dts_t.MaxLength = 8
        Me.txt_dts_t.Name = "txt_dts_t"
        Me.txt_dts_t.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts_t.OriginalText = ""
        Me.txt_dts_t.Size = New System.Drawing.Size(88, 22)
        Me.txt_dts_t.TabIndex = 3
        Me.txt_dts_t.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl_cust_joken
        '
        Me.pnl_cust_joken.Controls.Add(Me.rb_bunrui2)
        Me.pnl_cust_joken.Controls.Add(Me.rb_priority)
        Me.pnl_cust_joken.Controls.Add(Me.rb_tel)
        Me.pnl_cust_joken.Controls.Add(Me.rb_memo)
        Me.pnl_cust_joken.Controls.Add(Me.rb_name)
        Me.pnl_cust_joken.Controls.Add(Me.rb_all)
        Me.pnl_cust_joken.Controls.Add(Me.rb_add)
        Me.pnl_cust_joken.Controls.Add(Me.rb_bunrui)
        Me.pnl_cust_joken.Controls.Add(Me.rb_kana)
        Me.pnl_cust_joken.Location = New System.Drawing.Point(3, 4)
        Me.pnl_cust_joken.Name = "pnl_cust_joken"
        Me.pnl_cust_joken.Size = New System.Drawing.Size(350, 79)
        Me.pnl_cust_joken.TabIndex = 0
        '
        'rb_bunrui2
        '
        Me.rb_bunrui2.AutoSize = True
        Me.rb_bunrui2.Location = New System.Drawing.Point(15, 53)
        Me.rb_bunrui2.Name = "rb_bunrui2"
        Me.rb_bunrui2.Size = New System.Drawing.Size(113, 19)
        Me.rb_bunrui2.TabIndex = 6
        Me.rb_bunrui2.Text = "お客様分類2"
        Me.rb_bunrui2.UseVisualStyleBackColor = True
        '
        'rb_priority
        '
        Me.rb_priority.AutoSize = True
        Me.rb_priority.Location = New System.Drawing.Point(234, 53)
        Me.rb_priority.Name = "rb_priority"
        Me.rb_priority.Size = New System.Drawing.Size(73, 19)
        Me.rb_priority.TabIndex = 8
        Me.rb_priority.Text = "重要度"
        Me.rb_priority.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.AutoSize = True
        Me.rb_tel.Location = New System.Drawing.Point(15, 28)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(89, 19)
        Me.rb_tel.TabIndex = 3
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_memo
        '
        Me.rb_memo.AutoSize = True
        Me.rb_memo.Location = New System.Drawing.Point(142, 53)
        Me.rb_memo.Name = "rb_memo"
        Me.rb_memo.Size = New System.Drawing.Size(57, 19)
        Me.rb_memo.TabIndex = 7
        Me.rb_memo.Text = "メモ"
        Me.rb_memo.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.AutoSize = True
        Me.rb_name.Location = New System.Drawing.Point(234, 3)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(57, 19)
        Me.rb_name.TabIndex = 2
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(15, 3)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(57, 19)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.AutoSize = True
        Me.rb_add.Location = New System.Drawing.Point(142, 28)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(57, 19)
        Me.rb_add.TabIndex = 4
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_bunrui
        '
        Me.rb_bunrui.AutoSize = True
        Me.rb_bunrui.Location = New System.Drawing.Point(234, 28)
        Me.rb_bunrui.Name = "rb_bunrui"
        Me.rb_bunrui.Size = New System.Drawing.Size(113, 19)
        Me.rb_bunrui.TabIndex = 5
        Me.rb_bunrui.Text = "お客様分類1"
        Me.rb_bunrui.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(142, 3)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(41, 19)
        Me.rb_kana.TabIndex = 1
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'ckxlb_priority
        '
        Me.ckxlb_priority.CheckOnClick = True
        Me.ckxlb_priority.FormattingEnabled = True
        Me.ckxlb_priority.HorizontalScrollbar = True
        Me.ckxlb_priority.Location = New System.Drawing.Point(360, 4)
        Me.ckxlb_priority.Name = "ckxlb_priority"
        Me.ckxlb_priority.ScrollAlwaysVisible = True
        Me.ckxlb_priority.Size = New System.Drawing.Size(248, 140)
        Me.ckxlb_priority.TabIndex = 3
        Me.ckxlb_priority.TabStop = False
        '
        'ckxlb_cust_bunrui2
        '
        Me.ckxlb_cust_bunrui2.CheckOnClick = True
        Me.ckxlb_cust_bunrui2.FormattingEnabled = True
        Me.ckxlb_cust_bunrui2.HorizontalScrollbar = True
        Me.ckxlb_cust_bunrui2.Location = New System.Drawing.Point(360, 4)
        Me.ckxlb_cust_bunrui2.Name = "ckxlb_cust_bunrui2"
        Me.ckxlb_cust_bunrui2.ScrollAlwaysVisible = True
        Me.ckxlb_cust_bunrui2.Size = New System.Drawing.Size(248, 140)
        Me.ckxlb_cust_bunrui2.TabIndex = 10
        Me.ckxlb_cust_bunrui2.TabStop = False
        '
        'ckxlb_cust_bunrui
        '
        Me.ckxlb_cust_bunrui.CheckOnClick = True
        Me.ckxlb_cust_bunrui.FormattingEnabled = True
        Me.ckxlb_cust_bunrui.HorizontalScrollbar = True
        Me.ckxlb_cust_bunrui.Location = New System.Drawing.Point(360, 4)
        Me.ckxlb_cust_bunrui.Name = "ckxlb_cust_bunrui"
        Me.ckxlb_cust_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_cust_bunrui.Size = New System.Drawing.Size(248, 140)
        Me.ckxlb_cust_bunrui.TabIndex = 2
        Me.ckxlb_cust_bunrui.TabStop = False
        '
        'tp_yohaku
        '
        Me.tp_yohaku.Controls.Add(Me.Label12)
        Me.tp_yohaku.Controls.Add(Me.txt_footer)
        Me.tp_yohaku.Controls.Add(Me.Label28)
        Me.tp_yohaku.Controls.Add(Me.Button1)
        Me.tp_yohaku.Controls.Add(Me.txt_filename)
        Me.tp_yohaku.Controls.Add(Me.Label2)
        Me.tp_yohaku.Controls.Add(Me.Label26)
        Me.tp_yohaku.Controls.Add(Me.txt_RowSu)
        Me.tp_yohaku.Controls.Add(Me.Label27)
        Me.tp_yohaku.Controls.Add(Me.Label24)
        Me.tp_yohaku.Controls.Add(Me.Label25)
        Me.tp_yohaku.Controls.Add(Me.Label23)
        Me.tp_yohaku.Controls.Add(Me.Label22)
        Me.tp_yohaku.Controls.Add(Me.txt_twoSrow)
        Me.tp_yohaku.Controls.Add(Me.txt_twoRow)
        Me.tp_yohaku.Controls.Add(Me.Label21)
        Me.tp_yohaku.Controls.Add(Me.Label19)
        Me.tp_yohaku.Controls.Add(Me.txt_OneSRow)
        Me.tp_yohaku.Controls.Add(Me.Label20)
        Me.tp_yohaku.Controls.Add(Me.Button2)
        Me.tp_yohaku.Controls.Add(Me.Label18)
        Me.tp_yohaku.Controls.Add(Me.txt_OneRow)
        Me.tp_yohaku.Location = New System.Drawing.Point(4, 28)
        Me.tp_yohaku.Name = "tp_yohaku"
        Me.tp_yohaku.Size = New System.Drawing.Size(631, 389)
        Me.tp_yohaku.TabIndex = 2
        Me.tp_yohaku.Text = "EXCEL設定"
        Me.tp_yohaku.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(527, 296)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 25)
        Me.Button1.TabIndex = 82
        Me.Button1.Text = "参照..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_filename
        '
        Me.txt_filename.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_filename.GetNonFormatText = ""
        Me.txt_filename.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_filename.Location = New System.Drawing.Point(205, 296)
        Me.txt_filename.MaxLength = 255
        Me.txt_filename.Name = "txt_filename"
        Me.txt_filename.OriginalBackColor = System.Drawing.Color.White
        Me.txt_filename.OriginalText = ""
        Me.txt_filename.Size = New System.Drawing.Size(316, 23)
        Me.txt_filename.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 288)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 38)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "レイアウトファイル"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(245, 183)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(192, 38)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "行"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_RowSu
        '
        Me.txt_RowSu.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_RowSu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_RowSu.Format = "#,##0"
        Me.txt_RowSu.GetNonFormatText = "2"
        Me.txt_RowSu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_RowSu.Location = New System.Drawing.Point(205, 191)
        Me.txt_RowSu.MaxLength = 4
        Me.txt_RowSu.Name = "txt_RowSu"
        Me.txt_RowSu.OriginalBackColor = System.Drawing.Color.White
        Me.txt_RowSu.OriginalText = "2"
        Me.txt_RowSu.Size = New System.Drawing.Size(34, 23)
        Me.txt_RowSu.TabIndex = 4
        Me.txt_RowSu.Text = "2"
        Me.txt_RowSu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(7, 183)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(192, 38)
        Me.Label27.TabIndex = 77
        Me.Label27.Text = "明細1行あたりの行数"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(245, 133)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(192, 38)
        Me.Label24.TabIndex = 76
        Me.Label24.Text = "行目から"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(245, 95)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(192, 38)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "行"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(245, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(192, 38)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "行目から"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(245, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(192, 38)
        Me.Label22.TabIndex = 73
        Me.Label22.Text = "行"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_twoSrow
        '
        Me.txt_twoSrow.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_twoSrow.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_twoSrow.Format = "#,##0"
        Me.txt_twoSrow.GetNonFormatText = "3"
        Me.txt_twoSrow.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_twoSrow.Location = New System.Drawing.Point(205, 141)
        Me.txt_twoSrow.MaxLength = 4
        Me.txt_twoSrow.Name = "txt_twoSrow"
        Me.txt_twoSrow.OriginalBackColor = System.Drawing.Color.White
        Me.txt_twoSrow.OriginalText = "3"
        Me.txt_twoSrow.Size = New System.Drawing.Size(34, 23)
        Me.txt_twoSrow.TabIndex = 3
        Me.txt_twoSrow.Text = "3"
        Me.txt_twoSrow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_twoRow
        '
        Me.txt_twoRow.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_twoRow.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_twoRow.Format = "#,##0"
        Me.txt_twoRow.GetNonFormatText = "11"
        Me.txt_twoRow.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_twoRow.Location = New System.Drawing.Point(205, 103)
        Me.txt_twoRow.MaxLength = 4
        Me.txt_twoRow.Name = "txt_twoRow"
        Me.txt_twoRow.OriginalBackColor = System.Drawing.Color.White
        Me.txt_twoRow.OriginalText = "11"
        Me.txt_twoRow.Size = New System.Drawing.Size(34, 23)
        Me.txt_twoRow.TabIndex = 2
        Me.txt_twoRow.Text = "11"
        Me.txt_twoRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 95)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 38)
        Me.Label21.TabIndex = 70
        Me.Label21.Text = "2ページ目行数"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 133)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(192, 38)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = "2ページ目明細開始行数"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_OneSRow
        '
        Me.txt_OneSRow.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_OneSRow.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_OneSRow.Format = "#,##0"
        Me.txt_OneSRow.GetNonFormatText = "8"
        Me.txt_OneSRow.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_OneSRow.Location = New System.Drawing.Point(205, 60)
        Me.txt_OneSRow.MaxLength = 4
        Me.txt_OneSRow.Name = "txt_OneSRow"
        Me.txt_OneSRow.OriginalBackColor = System.Drawing.Color.White
        Me.txt_OneSRow.OriginalText = "8"
        Me.txt_OneSRow.Size = New System.Drawing.Size(34, 23)
        Me.txt_OneSRow.TabIndex = 1
        Me.txt_OneSRow.Text = "8"
        Me.txt_OneSRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(192, 38)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "1ページ目明細開始行数"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(38, 347)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(123, 25)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "設定保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 38)
        Me.Label18.TabIndex = 65
        Me.Label18.Text = "1ページ目行数"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_OneRow
        '
        Me.txt_OneRow.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_OneRow.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_OneRow.Format = "#,##0"
        Me.txt_OneRow.GetNonFormatText = "7"
        Me.txt_OneRow.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_OneRow.Location = New System.Drawing.Point(205, 22)
        Me.txt_OneRow.MaxLength = 4
        Me.txt_OneRow.Name = "txt_OneRow"
        Me.txt_OneRow.OriginalBackColor = System.Drawing.Color.White
        Me.txt_OneRow.OriginalText = "7"
        Me.txt_OneRow.Size = New System.Drawing.Size(34, 23)
        Me.txt_OneRow.TabIndex = 0
        Me.txt_OneRow.Text = "7"
        Me.txt_OneRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(245, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(192, 38)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "行"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_footer
        '
        Me.txt_footer.AvailableType = CType(4, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_footer.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_footer.Format = "#,##0"
        Me.txt_footer.GetNonFormatText = ""
        Me.txt_footer.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_footer.Location = New System.Drawing.Point(205, 240)
        Me.txt_footer.MaxLength = 4
        Me.txt_footer.Name = "txt_footer"
        Me.txt_footer.OriginalBackColor = System.Drawing.Color.White
        Me.txt_footer.OriginalText = "0"
        Me.txt_footer.Size = New System.Drawing.Size(34, 23)
        Me.txt_footer.TabIndex = 83
        Me.txt_footer.Text = "0"
        Me.txt_footer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(7, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(192, 38)
        Me.Label28.TabIndex = 84
        Me.Label28.Text = "フッター行数"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_con_tyumonsyo2Free
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 472)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_con_tyumonsyo2Free"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件指定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tp2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.gb_buy1.ResumeLayout(False)
        Me.gb_buy1.PerformLayout()
        Me.gb_buy2.ResumeLayout(False)
        Me.gb_buy2.PerformLayout()
        Me.gb_syo.ResumeLayout(False)
        Me.gb_syo.PerformLayout()
        Me.gb_dt.ResumeLayout(False)
        Me.gb_dt.PerformLayout()
        Me.pnl_cust_joken.ResumeLayout(False)
        Me.pnl_cust_joken.PerformLayout()
        Me.tp_yohaku.ResumeLayout(False)
        Me.tp_yohaku.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
