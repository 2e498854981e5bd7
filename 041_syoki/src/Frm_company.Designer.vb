Partial Class Frm_company
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.rb_intax = New System.Windows.Forms.RadioButton()
        Me.rb_outtax = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbo_ini_dentype = New System.Windows.Forms.ComboBox()
        Me.cbo_ini_nyukin = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_season_dt = New ExTextBoxs.ExTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_company_email = New ExTextBoxs.ExTextBox()
        Me.txt_compny_cd = New ExTextBoxs.ExTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_rcd = New ExTextBoxs.ExTextBox()
        Me.txt_lcd = New ExTextBoxs.ExTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbl_d7 = New System.Windows.Forms.Label()
        Me.cbx_company_yubinaccount_flg2 = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cbx_company_yubinaccount_flg = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lbl_d14 = New System.Windows.Forms.Label()
        Me.txt_company_yubinaccount_name2 = New ExTextBoxs.ExTextBox()
        Me.lbl_d13 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lbl_d12 = New System.Windows.Forms.Label()
        Me.txt_company_yubinaccount_no2 = New ExTextBoxs.ExTextBox()
        Me.lbl_d11 = New System.Windows.Forms.Label()
        Me.lbl_d4 = New System.Windows.Forms.Label()
        Me.lbl_d10 = New System.Windows.Forms.Label()
        Me.lbl_d1 = New System.Windows.Forms.Label()
        Me.lbl_d9 = New System.Windows.Forms.Label()
        Me.lbl_d2 = New System.Windows.Forms.Label()
        Me.lbl_d8 = New System.Windows.Forms.Label()
        Me.lbl_d3 = New System.Windows.Forms.Label()
        Me.lbl_d6 = New System.Windows.Forms.Label()
        Me.lbl_d5 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.txt_company_yubinaccount_name = New ExTextBoxs.ExTextBox()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.txt_company_yubinaccount_no = New ExTextBoxs.ExTextBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbx_company_bank_flg2 = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cbx_company_bank_flg = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt_company_bankaccount_name2 = New ExTextBoxs.ExTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_company_bank_branch2 = New ExTextBoxs.ExTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_company_bank2 = New ExTextBoxs.ExTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_company_bankaccount_no2 = New ExTextBoxs.ExTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txt_company_bankaccount_name = New ExTextBoxs.ExTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_company_bank_branch = New ExTextBoxs.ExTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_company_bank = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_company_bankaccount_no = New ExTextBoxs.ExTextBox()
        Me.txt_tax_rates = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_company_zip = New System.Windows.Forms.MaskedTextBox()
        Me.txt_company_fax = New ExTextBoxs.ExTextBox()
        Me.txt_company_tel = New ExTextBoxs.ExTextBox()
        Me.txt_company_add2 = New ExTextBoxs.ExTextBox()
        Me.txt_company_add1 = New ExTextBoxs.ExTextBox()
        Me.txt_company_name = New ExTextBoxs.ExTextBox()
        Me.txt_daihyo_name = New ExTextBoxs.ExTextBox()
        Me.cbo_hasusyori_kbn = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_main, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 722)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.Label40)
        Me.pnl_main.Controls.Add(Me.Label27)
        Me.pnl_main.Controls.Add(Me.Label26)
        Me.pnl_main.Controls.Add(Me.Label24)
        Me.pnl_main.Controls.Add(Me.rb_intax)
        Me.pnl_main.Controls.Add(Me.rb_outtax)
        Me.pnl_main.Controls.Add(Me.Label23)
        Me.pnl_main.Controls.Add(Me.Label19)
        Me.pnl_main.Controls.Add(Me.cbo_ini_dentype)
        Me.pnl_main.Controls.Add(Me.cbo_ini_nyukin)
        Me.pnl_main.Controls.Add(Me.Label22)
        Me.pnl_main.Controls.Add(Me.Label4)
        Me.pnl_main.Controls.Add(Me.txt_season_dt)
        Me.pnl_main.Controls.Add(Me.Label21)
        Me.pnl_main.Controls.Add(Me.txt_company_email)
        Me.pnl_main.Controls.Add(Me.txt_compny_cd)
        Me.pnl_main.Controls.Add(Me.Label20)
        Me.pnl_main.Controls.Add(Me.GroupBox3)
        Me.pnl_main.Controls.Add(Me.GroupBox2)
        Me.pnl_main.Controls.Add(Me.GroupBox1)
        Me.pnl_main.Controls.Add(Me.txt_tax_rates)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Controls.Add(Me.txt_company_zip)
        Me.pnl_main.Controls.Add(Me.txt_company_fax)
        Me.pnl_main.Controls.Add(Me.txt_company_tel)
        Me.pnl_main.Controls.Add(Me.txt_company_add2)
        Me.pnl_main.Controls.Add(Me.txt_company_add1)
        Me.pnl_main.Controls.Add(Me.txt_company_name)
        Me.pnl_main.Controls.Add(Me.txt_daihyo_name)
        Me.pnl_main.Controls.Add(Me.cbo_hasusyori_kbn)
        Me.pnl_main.Controls.Add(Me.Label11)
        Me.pnl_main.Controls.Add(Me.Label10)
        Me.pnl_main.Controls.Add(Me.Label8)
        Me.pnl_main.Controls.Add(Me.Label7)
        Me.pnl_main.Controls.Add(Me.Label6)
        Me.pnl_main.Controls.Add(Me.Label5)
        Me.pnl_main.Controls.Add(Me.Label3)
        Me.pnl_main.Controls.Add(Me.Label2)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(3, 60)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(1002, 659)
        Me.pnl_main.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(48, 298)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(487, 15)
        Me.Label40.TabIndex = 66
        Me.Label40.Text = "※「振込先1」、「振込先2」はそれぞれ１つしか指定できません。"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(48, 276)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(399, 15)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "注文書：「振込先1」に指定した口座が表示されます。"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(48, 255)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(591, 15)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "請求書：「振込先1」、「振込先2」に指定した口座が表示されます。（最大2つ）"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(24, 231)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(464, 16)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "◆ 請求書および注文書に表示する振込先を入力してください。"
        '
        'rb_intax
        '
        Me.rb_intax.Checked = True
        Me.rb_intax.Location = New System.Drawing.Point(759, 60)
        Me.rb_intax.Name = "rb_intax"
        Me.rb_intax.Size = New System.Drawing.Size(65, 24)
        Me.rb_intax.TabIndex = 12
        Me.rb_intax.TabStop = True
        Me.rb_intax.Text = "内税"
        Me.rb_intax.UseVisualStyleBackColor = True
        '
        'rb_outtax
        '
        Me.rb_outtax.Location = New System.Drawing.Point(682, 60)
        Me.rb_outtax.Name = "rb_outtax"
        Me.rb_outtax.Size = New System.Drawing.Size(65, 24)
        Me.rb_outtax.TabIndex = 11
        Me.rb_outtax.Text = "外税"
        Me.rb_outtax.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(564, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(113, 24)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "税表示方法:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(712, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 23)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_ini_dentype
        '
        Me.cbo_ini_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ini_dentype.Enabled = False
        Me.cbo_ini_dentype.FormattingEnabled = True
        Me.cbo_ini_dentype.Location = New System.Drawing.Point(300, 671)
        Me.cbo_ini_dentype.Name = "cbo_ini_dentype"
        Me.cbo_ini_dentype.Size = New System.Drawing.Size(263, 24)
        Me.cbo_ini_dentype.TabIndex = 57
        Me.cbo_ini_dentype.Visible = False
        '
        'cbo_ini_nyukin
        '
        Me.cbo_ini_nyukin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ini_nyukin.Enabled = False
        Me.cbo_ini_nyukin.FormattingEnabled = True
        Me.cbo_ini_nyukin.Location = New System.Drawing.Point(300, 702)
        Me.cbo_ini_nyukin.Name = "cbo_ini_nyukin"
        Me.cbo_ini_nyukin.Size = New System.Drawing.Size(263, 24)
        Me.cbo_ini_nyukin.TabIndex = 58
        Me.cbo_ini_nyukin.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(160, 701)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(134, 24)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "初期入金方法:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(531, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 21)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "シーズン開始年月:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_season_dt
        '
        Me.txt_season_dt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_season_dt.Format = "yyyy/MM"
        Me.txt_season_dt.GetNonFormatText = ""
        Me.txt_season_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_season_dt.Location = New System.Drawing.Point(682, 6)
        Me.txt_season_dt.MaxLength = 6
        Me.txt_season_dt.Name = "txt_season_dt"
        Me.txt_season_dt.OriginalText = ""
        Me.txt_season_dt.Size = New System.Drawing.Size(65, 23)
        Me.txt_season_dt.TabIndex = 9
        Me.txt_season_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(7, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 21)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "e-mail:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_email
        '
        Me.txt_company_email.GetNonFormatText = ""
        Me.txt_company_email.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_email.Location = New System.Drawing.Point(125, 193)
        Me.txt_company_email.MaxLength = 50
        Me.txt_company_email.Name = "txt_company_email"
        Me.txt_company_email.OriginalText = ""
        Me.txt_company_email.Size = New System.Drawing.Size(408, 23)
        Me.txt_company_email.TabIndex = 8
        '
        'txt_compny_cd
        '
        Me.txt_compny_cd.GetNonFormatText = ""
        Me.txt_compny_cd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_compny_cd.Location = New System.Drawing.Point(125, 6)
        Me.txt_compny_cd.MaxLength = 7
        Me.txt_compny_cd.Name = "txt_compny_cd"
        Me.txt_compny_cd.OriginalText = ""
        Me.txt_compny_cd.Size = New System.Drawing.Size(65, 23)
        Me.txt_compny_cd.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(7, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 21)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "コード:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_rcd)
        Me.GroupBox3.Controls.Add(Me.txt_lcd)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(545, 135)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(404, 82)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ヤマト送り状設定"
        '
        'txt_rcd
        '
        Me.txt_rcd.GetNonFormatText = ""
        Me.txt_rcd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_rcd.Location = New System.Drawing.Point(231, 48)
        Me.txt_rcd.MaxLength = 19
        Me.txt_rcd.Name = "txt_rcd"
        Me.txt_rcd.OriginalText = ""
        Me.txt_rcd.Size = New System.Drawing.Size(161, 23)
        Me.txt_rcd.TabIndex = 1
        '
        'txt_lcd
        '
        Me.txt_lcd.GetNonFormatText = ""
        Me.txt_lcd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_lcd.Location = New System.Drawing.Point(14, 48)
        Me.txt_lcd.MaxLength = 13
        Me.txt_lcd.Name = "txt_lcd"
        Me.txt_lcd.OriginalText = ""
        Me.txt_lcd.Size = New System.Drawing.Size(112, 23)
        Me.txt_lcd.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(229, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 24)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "ヤマト便顧客CD"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(14, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(212, 24)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "ヤマト便発店CD  (00-00)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.lbl_d7)
        Me.GroupBox2.Controls.Add(Me.cbx_company_yubinaccount_flg2)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.cbx_company_yubinaccount_flg)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.lbl_d14)
        Me.GroupBox2.Controls.Add(Me.txt_company_yubinaccount_name2)
        Me.GroupBox2.Controls.Add(Me.lbl_d13)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.lbl_d12)
        Me.GroupBox2.Controls.Add(Me.txt_company_yubinaccount_no2)
        Me.GroupBox2.Controls.Add(Me.lbl_d11)
        Me.GroupBox2.Controls.Add(Me.lbl_d4)
        Me.GroupBox2.Controls.Add(Me.lbl_d10)
        Me.GroupBox2.Controls.Add(Me.lbl_d1)
        Me.GroupBox2.Controls.Add(Me.lbl_d9)
        Me.GroupBox2.Controls.Add(Me.lbl_d2)
        Me.GroupBox2.Controls.Add(Me.lbl_d8)
        Me.GroupBox2.Controls.Add(Me.lbl_d3)
        Me.GroupBox2.Controls.Add(Me.lbl_d6)
        Me.GroupBox2.Controls.Add(Me.lbl_d5)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lbl_13)
        Me.GroupBox2.Controls.Add(Me.txt_company_yubinaccount_name)
        Me.GroupBox2.Controls.Add(Me.lbl_12)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.lbl_11)
        Me.GroupBox2.Controls.Add(Me.txt_company_yubinaccount_no)
        Me.GroupBox2.Controls.Add(Me.lbl_10)
        Me.GroupBox2.Controls.Add(Me.lbl_4)
        Me.GroupBox2.Controls.Add(Me.lbl_9)
        Me.GroupBox2.Controls.Add(Me.lbl_1)
        Me.GroupBox2.Controls.Add(Me.lbl_8)
        Me.GroupBox2.Controls.Add(Me.lbl_2)
        Me.GroupBox2.Controls.Add(Me.lbl_7)
        Me.GroupBox2.Controls.Add(Me.lbl_3)
        Me.GroupBox2.Controls.Add(Me.lbl_6)
        Me.GroupBox2.Controls.Add(Me.lbl_5)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(445, 323)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(378, 321)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "郵便局"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(143, 294)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 5)
        Me.Label44.TabIndex = 97
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(143, 284)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 25)
        Me.Label46.TabIndex = 98
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(112, 294)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(13, 5)
        Me.Label43.TabIndex = 96
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(112, 284)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 25)
        Me.Label41.TabIndex = 95
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d7
        '
        Me.lbl_d7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d7.Location = New System.Drawing.Point(155, 284)
        Me.lbl_d7.Name = "lbl_d7"
        Me.lbl_d7.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d7.TabIndex = 94
        Me.lbl_d7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbx_company_yubinaccount_flg2
        '
        Me.cbx_company_yubinaccount_flg2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_company_yubinaccount_flg2.FormattingEnabled = True
        Me.cbx_company_yubinaccount_flg2.Items.AddRange(New Object() {"表示しない", "「振込先1」に表示する", "「振込先2」に表示する"})
        Me.cbx_company_yubinaccount_flg2.Location = New System.Drawing.Point(115, 189)
        Me.cbx_company_yubinaccount_flg2.Name = "cbx_company_yubinaccount_flg2"
        Me.cbx_company_yubinaccount_flg2.Size = New System.Drawing.Size(248, 24)
        Me.cbx_company_yubinaccount_flg2.TabIndex = 3
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(7, 191)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(102, 21)
        Me.Label63.TabIndex = 92
        Me.Label63.Text = "表示設定:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_company_yubinaccount_flg
        '
        Me.cbx_company_yubinaccount_flg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_company_yubinaccount_flg.FormattingEnabled = True
        Me.cbx_company_yubinaccount_flg.Items.AddRange(New Object() {"表示しない", "「振込先1」に表示する", "「振込先2」に表示する"})
        Me.cbx_company_yubinaccount_flg.Location = New System.Drawing.Point(115, 39)
        Me.cbx_company_yubinaccount_flg.Name = "cbx_company_yubinaccount_flg"
        Me.cbx_company_yubinaccount_flg.Size = New System.Drawing.Size(248, 24)
        Me.cbx_company_yubinaccount_flg.TabIndex = 0
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(7, 41)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(102, 21)
        Me.Label62.TabIndex = 90
        Me.Label62.Text = "表示設定:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 171)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(296, 16)
        Me.Label39.TabIndex = 89
        Me.Label39.Text = "＜電信払込み請求書・電信振替請求書＞"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(7, 215)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 21)
        Me.Label42.TabIndex = 70
        Me.Label42.Text = "加入者名:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_d14
        '
        Me.lbl_d14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d14.Location = New System.Drawing.Point(288, 284)
        Me.lbl_d14.Name = "lbl_d14"
        Me.lbl_d14.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d14.TabIndex = 84
        Me.lbl_d14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_name2
        '
        Me.txt_company_yubinaccount_name2.GetNonFormatText = ""
        Me.txt_company_yubinaccount_name2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_yubinaccount_name2.Location = New System.Drawing.Point(115, 215)
        Me.txt_company_yubinaccount_name2.MaxLength = 30
        Me.txt_company_yubinaccount_name2.Name = "txt_company_yubinaccount_name2"
        Me.txt_company_yubinaccount_name2.OriginalText = ""
        Me.txt_company_yubinaccount_name2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_yubinaccount_name2.TabIndex = 4
        '
        'lbl_d13
        '
        Me.lbl_d13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d13.Location = New System.Drawing.Point(269, 284)
        Me.lbl_d13.Name = "lbl_d13"
        Me.lbl_d13.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d13.TabIndex = 83
        Me.lbl_d13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(7, 240)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(102, 21)
        Me.Label45.TabIndex = 69
        Me.Label45.Text = "口座番号:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_d12
        '
        Me.lbl_d12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d12.Location = New System.Drawing.Point(250, 284)
        Me.lbl_d12.Name = "lbl_d12"
        Me.lbl_d12.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d12.TabIndex = 82
        Me.lbl_d12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_no2
        '
        Me.txt_company_yubinaccount_no2.GetNonFormatText = ""
        Me.txt_company_yubinaccount_no2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_yubinaccount_no2.Location = New System.Drawing.Point(115, 240)
        Me.txt_company_yubinaccount_no2.MaxLength = 14
        Me.txt_company_yubinaccount_no2.Name = "txt_company_yubinaccount_no2"
        Me.txt_company_yubinaccount_no2.OriginalText = ""
        Me.txt_company_yubinaccount_no2.Size = New System.Drawing.Size(119, 23)
        Me.txt_company_yubinaccount_no2.TabIndex = 5
        '
        'lbl_d11
        '
        Me.lbl_d11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d11.Location = New System.Drawing.Point(231, 284)
        Me.lbl_d11.Name = "lbl_d11"
        Me.lbl_d11.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d11.TabIndex = 81
        Me.lbl_d11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d4
        '
        Me.lbl_d4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d4.Location = New System.Drawing.Point(74, 284)
        Me.lbl_d4.Name = "lbl_d4"
        Me.lbl_d4.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d4.TabIndex = 74
        Me.lbl_d4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d10
        '
        Me.lbl_d10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d10.Location = New System.Drawing.Point(212, 284)
        Me.lbl_d10.Name = "lbl_d10"
        Me.lbl_d10.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d10.TabIndex = 80
        Me.lbl_d10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d1
        '
        Me.lbl_d1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d1.Location = New System.Drawing.Point(17, 284)
        Me.lbl_d1.Name = "lbl_d1"
        Me.lbl_d1.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d1.TabIndex = 71
        Me.lbl_d1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d9
        '
        Me.lbl_d9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d9.Location = New System.Drawing.Point(193, 284)
        Me.lbl_d9.Name = "lbl_d9"
        Me.lbl_d9.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d9.TabIndex = 79
        Me.lbl_d9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d2
        '
        Me.lbl_d2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d2.Location = New System.Drawing.Point(36, 284)
        Me.lbl_d2.Name = "lbl_d2"
        Me.lbl_d2.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d2.TabIndex = 72
        Me.lbl_d2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d8
        '
        Me.lbl_d8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d8.Location = New System.Drawing.Point(174, 284)
        Me.lbl_d8.Name = "lbl_d8"
        Me.lbl_d8.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d8.TabIndex = 78
        Me.lbl_d8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d3
        '
        Me.lbl_d3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d3.Location = New System.Drawing.Point(55, 284)
        Me.lbl_d3.Name = "lbl_d3"
        Me.lbl_d3.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d3.TabIndex = 73
        Me.lbl_d3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d6
        '
        Me.lbl_d6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d6.Location = New System.Drawing.Point(124, 284)
        Me.lbl_d6.Name = "lbl_d6"
        Me.lbl_d6.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d6.TabIndex = 77
        Me.lbl_d6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d5
        '
        Me.lbl_d5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d5.Location = New System.Drawing.Point(93, 284)
        Me.lbl_d5.Name = "lbl_d5"
        Me.lbl_d5.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d5.TabIndex = 75
        Me.lbl_d5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(17, 267)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(291, 18)
        Me.Label59.TabIndex = 85
        Me.Label59.Text = "口座番号"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 16)
        Me.Label34.TabIndex = 66
        Me.Label34.Text = "＜払込取扱票＞"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(143, 144)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 5)
        Me.Label37.TabIndex = 64
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(112, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 5)
        Me.Label36.TabIndex = 63
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(7, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 21)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "加入者名:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_13
        '
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_13.Location = New System.Drawing.Point(269, 134)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(20, 25)
        Me.lbl_13.TabIndex = 60
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_name
        '
        Me.txt_company_yubinaccount_name.GetNonFormatText = ""
        Me.txt_company_yubinaccount_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_yubinaccount_name.Location = New System.Drawing.Point(115, 65)
        Me.txt_company_yubinaccount_name.MaxLength = 30
        Me.txt_company_yubinaccount_name.Name = "txt_company_yubinaccount_name"
        Me.txt_company_yubinaccount_name.OriginalText = ""
        Me.txt_company_yubinaccount_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_yubinaccount_name.TabIndex = 1
        '
        'lbl_12
        '
        Me.lbl_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12.Location = New System.Drawing.Point(250, 134)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(20, 25)
        Me.lbl_12.TabIndex = 59
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 21)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "口座番号:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_11
        '
        Me.lbl_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_11.Location = New System.Drawing.Point(231, 134)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(20, 25)
        Me.lbl_11.TabIndex = 58
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_no
        '
        Me.txt_company_yubinaccount_no.GetNonFormatText = ""
        Me.txt_company_yubinaccount_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_yubinaccount_no.Location = New System.Drawing.Point(115, 90)
        Me.txt_company_yubinaccount_no.MaxLength = 13
        Me.txt_company_yubinaccount_no.Name = "txt_company_yubinaccount_no"
        Me.txt_company_yubinaccount_no.OriginalText = ""
        Me.txt_company_yubinaccount_no.Size = New System.Drawing.Size(111, 23)
        Me.txt_company_yubinaccount_no.TabIndex = 2
        '
        'lbl_10
        '
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_10.Location = New System.Drawing.Point(212, 134)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(20, 25)
        Me.lbl_10.TabIndex = 57
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_4.Location = New System.Drawing.Point(74, 134)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(20, 25)
        Me.lbl_4.TabIndex = 50
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_9
        '
        Me.lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9.Location = New System.Drawing.Point(193, 134)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(20, 25)
        Me.lbl_9.TabIndex = 56
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_1
        '
        Me.lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_1.Location = New System.Drawing.Point(17, 134)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(20, 25)
        Me.lbl_1.TabIndex = 47
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8.Location = New System.Drawing.Point(174, 134)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(20, 25)
        Me.lbl_8.TabIndex = 55
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_2.Location = New System.Drawing.Point(36, 134)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(20, 25)
        Me.lbl_2.TabIndex = 48
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_7.Location = New System.Drawing.Point(155, 134)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(20, 25)
        Me.lbl_7.TabIndex = 54
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_3.Location = New System.Drawing.Point(55, 134)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(20, 25)
        Me.lbl_3.TabIndex = 49
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6.Location = New System.Drawing.Point(124, 134)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(20, 25)
        Me.lbl_6.TabIndex = 53
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_5.Location = New System.Drawing.Point(93, 134)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(20, 25)
        Me.lbl_5.TabIndex = 51
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(112, 134)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 25)
        Me.Label25.TabIndex = 52
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(143, 134)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 25)
        Me.Label38.TabIndex = 65
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(17, 117)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(272, 18)
        Me.Label35.TabIndex = 62
        Me.Label35.Text = "口座番号"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbx_company_bank_flg2)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.cbx_company_bank_flg)
        Me.GroupBox1.Controls.Add(Me.Label60)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_name2)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank_branch2)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank2)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_no2)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_name)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank_branch)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_no)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(48, 323)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(378, 321)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "銀行"
        '
        'cbx_company_bank_flg2
        '
        Me.cbx_company_bank_flg2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_company_bank_flg2.FormattingEnabled = True
        Me.cbx_company_bank_flg2.Items.AddRange(New Object() {"表示しない", "「振込先1」に表示する", "「振込先2」に表示する"})
        Me.cbx_company_bank_flg2.Location = New System.Drawing.Point(115, 189)
        Me.cbx_company_bank_flg2.Name = "cbx_company_bank_flg2"
        Me.cbx_company_bank_flg2.Size = New System.Drawing.Size(248, 24)
        Me.cbx_company_bank_flg2.TabIndex = 5
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(7, 191)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(102, 21)
        Me.Label61.TabIndex = 55
        Me.Label61.Text = "表示設定:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_company_bank_flg
        '
        Me.cbx_company_bank_flg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_company_bank_flg.FormattingEnabled = True
        Me.cbx_company_bank_flg.Items.AddRange(New Object() {"表示しない", "「振込先1」に表示する", "「振込先2」に表示する"})
        Me.cbx_company_bank_flg.Location = New System.Drawing.Point(115, 39)
        Me.cbx_company_bank_flg.Name = "cbx_company_bank_flg"
        Me.cbx_company_bank_flg.Size = New System.Drawing.Size(248, 24)
        Me.cbx_company_bank_flg.TabIndex = 0
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(7, 41)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(102, 21)
        Me.Label60.TabIndex = 53
        Me.Label60.Text = "表示設定:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 16)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "＜銀行2＞"
        '
        'txt_company_bankaccount_name2
        '
        Me.txt_company_bankaccount_name2.GetNonFormatText = ""
        Me.txt_company_bankaccount_name2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bankaccount_name2.Location = New System.Drawing.Point(116, 265)
        Me.txt_company_bankaccount_name2.MaxLength = 30
        Me.txt_company_bankaccount_name2.Name = "txt_company_bankaccount_name2"
        Me.txt_company_bankaccount_name2.OriginalText = ""
        Me.txt_company_bankaccount_name2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bankaccount_name2.TabIndex = 8
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 267)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(102, 21)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "口座名義人:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bank_branch2
        '
        Me.txt_company_bank_branch2.GetNonFormatText = ""
        Me.txt_company_bank_branch2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bank_branch2.Location = New System.Drawing.Point(116, 240)
        Me.txt_company_bank_branch2.MaxLength = 30
        Me.txt_company_bank_branch2.Name = "txt_company_bank_branch2"
        Me.txt_company_bank_branch2.OriginalText = ""
        Me.txt_company_bank_branch2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank_branch2.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 242)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(102, 21)
        Me.Label31.TabIndex = 50
        Me.Label31.Text = "支店名:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bank2
        '
        Me.txt_company_bank2.GetNonFormatText = ""
        Me.txt_company_bank2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bank2.Location = New System.Drawing.Point(116, 215)
        Me.txt_company_bank2.MaxLength = 30
        Me.txt_company_bank2.Name = "txt_company_bank2"
        Me.txt_company_bank2.OriginalText = ""
        Me.txt_company_bank2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank2.TabIndex = 6
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 290)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(102, 21)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "口座番号:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 217)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(102, 21)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "銀行名:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bankaccount_no2
        '
        Me.txt_company_bankaccount_no2.GetNonFormatText = ""
        Me.txt_company_bankaccount_no2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_bankaccount_no2.Location = New System.Drawing.Point(116, 290)
        Me.txt_company_bankaccount_no2.MaxLength = 7
        Me.txt_company_bankaccount_no2.Name = "txt_company_bankaccount_no2"
        Me.txt_company_bankaccount_no2.OriginalText = ""
        Me.txt_company_bankaccount_no2.Size = New System.Drawing.Size(63, 23)
        Me.txt_company_bankaccount_no2.TabIndex = 9
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 16)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "＜銀行1＞"
        '
        'txt_company_bankaccount_name
        '
        Me.txt_company_bankaccount_name.GetNonFormatText = ""
        Me.txt_company_bankaccount_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bankaccount_name.Location = New System.Drawing.Point(115, 115)
        Me.txt_company_bankaccount_name.MaxLength = 30
        Me.txt_company_bankaccount_name.Name = "txt_company_bankaccount_name"
        Me.txt_company_bankaccount_name.OriginalText = ""
        Me.txt_company_bankaccount_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bankaccount_name.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(7, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 21)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "口座名義人:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bank_branch
        '
        Me.txt_company_bank_branch.GetNonFormatText = ""
        Me.txt_company_bank_branch.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bank_branch.Location = New System.Drawing.Point(115, 90)
        Me.txt_company_bank_branch.MaxLength = 30
        Me.txt_company_bank_branch.Name = "txt_company_bank_branch"
        Me.txt_company_bank_branch.OriginalText = ""
        Me.txt_company_bank_branch.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank_branch.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 21)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "支店名:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bank
        '
        Me.txt_company_bank.GetNonFormatText = ""
        Me.txt_company_bank.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bank.Location = New System.Drawing.Point(115, 65)
        Me.txt_company_bank.MaxLength = 30
        Me.txt_company_bank.Name = "txt_company_bank"
        Me.txt_company_bank.OriginalText = ""
        Me.txt_company_bank.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 21)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "口座番号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(7, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 21)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "銀行名:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_bankaccount_no
        '
        Me.txt_company_bankaccount_no.GetNonFormatText = ""
        Me.txt_company_bankaccount_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_bankaccount_no.Location = New System.Drawing.Point(115, 140)
        Me.txt_company_bankaccount_no.MaxLength = 7
        Me.txt_company_bankaccount_no.Name = "txt_company_bankaccount_no"
        Me.txt_company_bankaccount_no.OriginalText = ""
        Me.txt_company_bankaccount_no.Size = New System.Drawing.Size(63, 23)
        Me.txt_company_bankaccount_no.TabIndex = 4
        '
        'txt_tax_rates
        '
        Me.txt_tax_rates.AvailableType = CType(1, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_tax_rates.Format = "#0"
        Me.txt_tax_rates.GetNonFormatText = "8"
        Me.txt_tax_rates.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tax_rates.Location = New System.Drawing.Point(682, 33)
        Me.txt_tax_rates.MaxLength = 2
        Me.txt_tax_rates.Name = "txt_tax_rates"
        Me.txt_tax_rates.OriginalText = "8"
        Me.txt_tax_rates.Size = New System.Drawing.Size(27, 23)
        Me.txt_tax_rates.TabIndex = 10
        Me.txt_tax_rates.Text = "8"
        Me.txt_tax_rates.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "住所:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_zip
        '
        Me.txt_company_zip.Location = New System.Drawing.Point(125, 87)
        Me.txt_company_zip.Mask = "000-0000"
        Me.txt_company_zip.Name = "txt_company_zip"
        Me.txt_company_zip.Size = New System.Drawing.Size(72, 23)
        Me.txt_company_zip.TabIndex = 3
        Me.txt_company_zip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txt_company_fax
        '
        Me.txt_company_fax.GetNonFormatText = ""
        Me.txt_company_fax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_fax.Location = New System.Drawing.Point(309, 166)
        Me.txt_company_fax.MaxLength = 13
        Me.txt_company_fax.Name = "txt_company_fax"
        Me.txt_company_fax.OriginalText = ""
        Me.txt_company_fax.Size = New System.Drawing.Size(112, 23)
        Me.txt_company_fax.TabIndex = 7
        '
        'txt_company_tel
        '
        Me.txt_company_tel.GetNonFormatText = ""
        Me.txt_company_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_tel.Location = New System.Drawing.Point(125, 166)
        Me.txt_company_tel.MaxLength = 13
        Me.txt_company_tel.Name = "txt_company_tel"
        Me.txt_company_tel.OriginalText = ""
        Me.txt_company_tel.Size = New System.Drawing.Size(112, 23)
        Me.txt_company_tel.TabIndex = 6
        '
        'txt_company_add2
        '
        Me.txt_company_add2.GetNonFormatText = ""
        Me.txt_company_add2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add2.Location = New System.Drawing.Point(125, 139)
        Me.txt_company_add2.MaxLength = 30
        Me.txt_company_add2.Name = "txt_company_add2"
        Me.txt_company_add2.OriginalText = ""
        Me.txt_company_add2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add2.TabIndex = 5
        '
        'txt_company_add1
        '
        Me.txt_company_add1.GetNonFormatText = ""
        Me.txt_company_add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add1.Location = New System.Drawing.Point(125, 114)
        Me.txt_company_add1.MaxLength = 30
        Me.txt_company_add1.Name = "txt_company_add1"
        Me.txt_company_add1.OriginalText = ""
        Me.txt_company_add1.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add1.TabIndex = 4
        '
        'txt_company_name
        '
        Me.txt_company_name.GetNonFormatText = ""
        Me.txt_company_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_name.Location = New System.Drawing.Point(125, 33)
        Me.txt_company_name.MaxLength = 30
        Me.txt_company_name.Name = "txt_company_name"
        Me.txt_company_name.OriginalText = ""
        Me.txt_company_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_name.TabIndex = 1
        '
        'txt_daihyo_name
        '
        Me.txt_daihyo_name.GetNonFormatText = ""
        Me.txt_daihyo_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_daihyo_name.Location = New System.Drawing.Point(125, 60)
        Me.txt_daihyo_name.MaxLength = 30
        Me.txt_daihyo_name.Name = "txt_daihyo_name"
        Me.txt_daihyo_name.OriginalText = ""
        Me.txt_daihyo_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_daihyo_name.TabIndex = 2
        '
        'cbo_hasusyori_kbn
        '
        Me.cbo_hasusyori_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_hasusyori_kbn.FormattingEnabled = True
        Me.cbo_hasusyori_kbn.Location = New System.Drawing.Point(683, 87)
        Me.cbo_hasusyori_kbn.Name = "cbo_hasusyori_kbn"
        Me.cbo_hasusyori_kbn.Size = New System.Drawing.Size(112, 24)
        Me.cbo_hasusyori_kbn.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(240, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 21)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "FAX:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(564, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 24)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "端数処理:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(160, 671)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 24)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "初期送り状:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(563, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 21)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "消費税率:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 21)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "電話番号:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 21)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "郵便番号:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "代表者名:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 21)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "屋号・農園:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(375, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Location = New System.Drawing.Point(250, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(125, 51)
        Me.cb_delete.TabIndex = 6
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Location = New System.Drawing.Point(125, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 1
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(125, 51)
        Me.cb_new.TabIndex = 5
        Me.cb_new.TabStop = False
        Me.cb_new.Text = "新規作成"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'Frm_company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_company"
        Me.Text = "宅配管理者登録"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
