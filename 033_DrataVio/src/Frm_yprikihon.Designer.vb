<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_yprikihon
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pnl_bank = New System.Windows.Forms.Panel()
        Me.txt_bankkoza = New ExTextBoxs.ExTextBox()
        Me.txt_bankname = New ExTextBoxs.ExTextBox()
        Me.txt_sitenname = New ExTextBoxs.ExTextBox()
        Me.txt_sitencd = New ExTextBoxs.ExTextBox()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.cmb_syubetu = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_kinyucd = New ExTextBoxs.ExTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grp_irai = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_company_zip = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_company_tel = New ExTextBoxs.ExTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_company_add2 = New ExTextBoxs.ExTextBox()
        Me.txt_daihyo_name = New ExTextBoxs.ExTextBox()
        Me.txt_company_add1 = New ExTextBoxs.ExTextBox()
        Me.txt_company_name = New ExTextBoxs.ExTextBox()
        Me.pnl_yutyo = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lbl_d5 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbl_d6 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbl_d3 = New System.Windows.Forms.Label()
        Me.lbl_d7 = New System.Windows.Forms.Label()
        Me.lbl_d8 = New System.Windows.Forms.Label()
        Me.lbl_d14 = New System.Windows.Forms.Label()
        Me.lbl_d2 = New System.Windows.Forms.Label()
        Me.lbl_d13 = New System.Windows.Forms.Label()
        Me.lbl_d9 = New System.Windows.Forms.Label()
        Me.lbl_d1 = New System.Windows.Forms.Label()
        Me.lbl_d12 = New System.Windows.Forms.Label()
        Me.lbl_d10 = New System.Windows.Forms.Label()
        Me.txt_company_yubinaccount_no2 = New ExTextBoxs.ExTextBox()
        Me.lbl_d4 = New System.Windows.Forms.Label()
        Me.lbl_d11 = New System.Windows.Forms.Label()
        Me.txt_meigi = New ExTextBoxs.ExTextBox()
        Me.rb_bank = New System.Windows.Forms.RadioButton()
        Me.rb_yutyo = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_kokname2 = New ExTextBoxs.ExTextBox()
        Me.txt_kokname1 = New ExTextBoxs.ExTextBox()
        Me.txt_kok4 = New ExTextBoxs.ExTextBox()
        Me.txt_kok3 = New ExTextBoxs.ExTextBox()
        Me.txt_kok2 = New ExTextBoxs.ExTextBox()
        Me.txt_kok1 = New ExTextBoxs.ExTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_uketuke = New ExTextBoxs.ExTextBox()
        Me.txt_l3 = New ExTextBoxs.ExTextBox()
        Me.txt_l2 = New ExTextBoxs.ExTextBox()
        Me.txt_l1 = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rb_reizo = New System.Windows.Forms.RadioButton()
        Me.rb_reito = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnl_bank.SuspendLayout()
        Me.grp_irai.SuspendLayout()
        Me.pnl_yutyo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.GroupBox3)
        Me.pnl_main.Controls.Add(Me.GroupBox2)
        Me.pnl_main.Controls.Add(Me.GroupBox1)
        Me.pnl_main.Controls.Add(Me.rb_reizo)
        Me.pnl_main.Controls.Add(Me.rb_reito)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(3, 60)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(1002, 666)
        Me.pnl_main.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pnl_bank)
        Me.GroupBox3.Controls.Add(Me.grp_irai)
        Me.GroupBox3.Controls.Add(Me.pnl_yutyo)
        Me.GroupBox3.Controls.Add(Me.txt_meigi)
        Me.GroupBox3.Controls.Add(Me.rb_bank)
        Me.GroupBox3.Controls.Add(Me.rb_yutyo)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Location = New System.Drawing.Point(33, 301)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(886, 237)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "代金引換設定"
        '
        'pnl_bank
        '
        Me.pnl_bank.Controls.Add(Me.txt_bankkoza)
        Me.pnl_bank.Controls.Add(Me.txt_bankname)
        Me.pnl_bank.Controls.Add(Me.txt_sitenname)
        Me.pnl_bank.Controls.Add(Me.txt_sitencd)
        Me.pnl_bank.Controls.Add(Me.cmb_bank)
        Me.pnl_bank.Controls.Add(Me.cmb_syubetu)
        Me.pnl_bank.Controls.Add(Me.Label15)
        Me.pnl_bank.Controls.Add(Me.Label16)
        Me.pnl_bank.Controls.Add(Me.Label17)
        Me.pnl_bank.Controls.Add(Me.Label4)
        Me.pnl_bank.Controls.Add(Me.txt_kinyucd)
        Me.pnl_bank.Controls.Add(Me.Label18)
        Me.pnl_bank.Location = New System.Drawing.Point(9, 94)
        Me.pnl_bank.Name = "pnl_bank"
        Me.pnl_bank.Size = New System.Drawing.Size(473, 136)
        Me.pnl_bank.TabIndex = 48
        Me.pnl_bank.Visible = False
        '
        'txt_bankkoza
        '
        Me.txt_bankkoza.GetNonFormatText = ""
        Me.txt_bankkoza.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_bankkoza.Location = New System.Drawing.Point(239, 99)
        Me.txt_bankkoza.MaxLength = 7
        Me.txt_bankkoza.Name = "txt_bankkoza"
        Me.txt_bankkoza.OriginalBackColor = System.Drawing.Color.White
        Me.txt_bankkoza.OriginalText = ""
        Me.txt_bankkoza.Size = New System.Drawing.Size(64, 23)
        Me.txt_bankkoza.TabIndex = 17
        '
        'txt_bankname
        '
        Me.txt_bankname.GetNonFormatText = ""
        Me.txt_bankname.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_bankname.Location = New System.Drawing.Point(123, 41)
        Me.txt_bankname.MaxLength = 60
        Me.txt_bankname.Name = "txt_bankname"
        Me.txt_bankname.OriginalBackColor = System.Drawing.Color.White
        Me.txt_bankname.OriginalText = ""
        Me.txt_bankname.Size = New System.Drawing.Size(271, 23)
        Me.txt_bankname.TabIndex = 14
        '
        'txt_sitenname
        '
        Me.txt_sitenname.GetNonFormatText = ""
        Me.txt_sitenname.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_sitenname.Location = New System.Drawing.Point(123, 70)
        Me.txt_sitenname.MaxLength = 60
        Me.txt_sitenname.Name = "txt_sitenname"
        Me.txt_sitenname.OriginalBackColor = System.Drawing.Color.White
        Me.txt_sitenname.OriginalText = ""
        Me.txt_sitenname.Size = New System.Drawing.Size(271, 23)
        Me.txt_sitenname.TabIndex = 15
        '
        'txt_sitencd
        '
        Me.txt_sitencd.GetNonFormatText = ""
        Me.txt_sitencd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_sitencd.Location = New System.Drawing.Point(403, 7)
        Me.txt_sitencd.MaxLength = 3
        Me.txt_sitencd.Name = "txt_sitencd"
        Me.txt_sitencd.OriginalBackColor = System.Drawing.Color.White
        Me.txt_sitencd.OriginalText = ""
        Me.txt_sitencd.Size = New System.Drawing.Size(32, 23)
        Me.txt_sitencd.TabIndex = 13
        '
        'cmb_bank
        '
        Me.cmb_bank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Items.AddRange(New Object() {"印字しない", "銀行", "信金", "信組", "労金", "農協", "その他"})
        Me.cmb_bank.Location = New System.Drawing.Point(16, 7)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(110, 24)
        Me.cmb_bank.TabIndex = 11
        '
        'cmb_syubetu
        '
        Me.cmb_syubetu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syubetu.FormattingEnabled = True
        Me.cmb_syubetu.Items.AddRange(New Object() {"印字しない", "普通", "当座", "貯蓄"})
        Me.cmb_syubetu.Location = New System.Drawing.Point(123, 99)
        Me.cmb_syubetu.Name = "cmb_syubetu"
        Me.cmb_syubetu.Size = New System.Drawing.Size(110, 24)
        Me.cmb_syubetu.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(137, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "金融機関ｺｰﾄﾞ:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(305, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 20)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "支店ｺｰﾄﾞ:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(13, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 20)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "金融機関名:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(22, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "口座番号:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_kinyucd
        '
        Me.txt_kinyucd.GetNonFormatText = ""
        Me.txt_kinyucd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kinyucd.Location = New System.Drawing.Point(260, 7)
        Me.txt_kinyucd.MaxLength = 4
        Me.txt_kinyucd.Name = "txt_kinyucd"
        Me.txt_kinyucd.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kinyucd.OriginalText = ""
        Me.txt_kinyucd.Size = New System.Drawing.Size(39, 23)
        Me.txt_kinyucd.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(35, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 20)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "支店名:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grp_irai
        '
        Me.grp_irai.Controls.Add(Me.Label22)
        Me.grp_irai.Controls.Add(Me.Label25)
        Me.grp_irai.Controls.Add(Me.txt_company_zip)
        Me.grp_irai.Controls.Add(Me.Label24)
        Me.grp_irai.Controls.Add(Me.txt_company_tel)
        Me.grp_irai.Controls.Add(Me.Label26)
        Me.grp_irai.Controls.Add(Me.txt_company_add2)
        Me.grp_irai.Controls.Add(Me.txt_daihyo_name)
        Me.grp_irai.Controls.Add(Me.txt_company_add1)
        Me.grp_irai.Controls.Add(Me.txt_company_name)
        Me.grp_irai.Location = New System.Drawing.Point(498, 25)
        Me.grp_irai.Name = "grp_irai"
        Me.grp_irai.Size = New System.Drawing.Size(371, 197)
        Me.grp_irai.TabIndex = 49
        Me.grp_irai.TabStop = False
        Me.grp_irai.Text = "ご依頼主欄印字内容"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(11, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 21)
        Me.Label22.TabIndex = 157
        Me.Label22.Text = "住所:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(11, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 21)
        Me.Label25.TabIndex = 154
        Me.Label25.Text = "郵便番号:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_zip
        '
        Me.txt_company_zip.Location = New System.Drawing.Point(107, 24)
        Me.txt_company_zip.Mask = "000-0000"
        Me.txt_company_zip.Name = "txt_company_zip"
        Me.txt_company_zip.Size = New System.Drawing.Size(72, 23)
        Me.txt_company_zip.TabIndex = 31
        Me.txt_company_zip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(11, 166)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 21)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "電話番号:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_tel
        '
        Me.txt_company_tel.GetNonFormatText = ""
        Me.txt_company_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_tel.Location = New System.Drawing.Point(107, 165)
        Me.txt_company_tel.MaxLength = 13
        Me.txt_company_tel.Name = "txt_company_tel"
        Me.txt_company_tel.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_tel.OriginalText = ""
        Me.txt_company_tel.Size = New System.Drawing.Size(112, 23)
        Me.txt_company_tel.TabIndex = 36
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(11, 137)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 21)
        Me.Label26.TabIndex = 153
        Me.Label26.Text = "氏名:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_add2
        '
        Me.txt_company_add2.GetNonFormatText = ""
        Me.txt_company_add2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add2.Location = New System.Drawing.Point(107, 78)
        Me.txt_company_add2.MaxLength = 30
        Me.txt_company_add2.Name = "txt_company_add2"
        Me.txt_company_add2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_add2.OriginalText = ""
        Me.txt_company_add2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add2.TabIndex = 33
        '
        'txt_daihyo_name
        '
        Me.txt_daihyo_name.GetNonFormatText = ""
        Me.txt_daihyo_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_daihyo_name.Location = New System.Drawing.Point(107, 136)
        Me.txt_daihyo_name.MaxLength = 30
        Me.txt_daihyo_name.Name = "txt_daihyo_name"
        Me.txt_daihyo_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_daihyo_name.OriginalText = ""
        Me.txt_daihyo_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_daihyo_name.TabIndex = 35
        '
        'txt_company_add1
        '
        Me.txt_company_add1.GetNonFormatText = ""
        Me.txt_company_add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add1.Location = New System.Drawing.Point(107, 53)
        Me.txt_company_add1.MaxLength = 30
        Me.txt_company_add1.Name = "txt_company_add1"
        Me.txt_company_add1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_add1.OriginalText = ""
        Me.txt_company_add1.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add1.TabIndex = 32
        '
        'txt_company_name
        '
        Me.txt_company_name.GetNonFormatText = ""
        Me.txt_company_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_name.Location = New System.Drawing.Point(107, 103)
        Me.txt_company_name.MaxLength = 30
        Me.txt_company_name.Name = "txt_company_name"
        Me.txt_company_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_name.OriginalText = ""
        Me.txt_company_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_name.TabIndex = 34
        '
        'pnl_yutyo
        '
        Me.pnl_yutyo.Controls.Add(Me.Label45)
        Me.pnl_yutyo.Controls.Add(Me.Label44)
        Me.pnl_yutyo.Controls.Add(Me.Label59)
        Me.pnl_yutyo.Controls.Add(Me.Label46)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d5)
        Me.pnl_yutyo.Controls.Add(Me.Label43)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d6)
        Me.pnl_yutyo.Controls.Add(Me.Label41)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d3)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d7)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d8)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d14)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d2)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d13)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d9)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d1)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d12)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d10)
        Me.pnl_yutyo.Controls.Add(Me.txt_company_yubinaccount_no2)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d4)
        Me.pnl_yutyo.Controls.Add(Me.lbl_d11)
        Me.pnl_yutyo.Location = New System.Drawing.Point(9, 94)
        Me.pnl_yutyo.Name = "pnl_yutyo"
        Me.pnl_yutyo.Size = New System.Drawing.Size(339, 95)
        Me.pnl_yutyo.TabIndex = 48
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(102, 21)
        Me.Label45.TabIndex = 123
        Me.Label45.Text = "口座番号:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(144, 69)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 5)
        Me.Label44.TabIndex = 141
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(18, 42)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(291, 18)
        Me.Label59.TabIndex = 137
        Me.Label59.Text = "口座番号"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(144, 59)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 25)
        Me.Label46.TabIndex = 142
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d5
        '
        Me.lbl_d5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d5.Location = New System.Drawing.Point(94, 59)
        Me.lbl_d5.Name = "lbl_d5"
        Me.lbl_d5.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d5.TabIndex = 128
        Me.lbl_d5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(113, 69)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(13, 5)
        Me.Label43.TabIndex = 140
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d6
        '
        Me.lbl_d6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d6.Location = New System.Drawing.Point(125, 59)
        Me.lbl_d6.Name = "lbl_d6"
        Me.lbl_d6.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d6.TabIndex = 129
        Me.lbl_d6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(113, 59)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 25)
        Me.Label41.TabIndex = 139
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d3
        '
        Me.lbl_d3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d3.Location = New System.Drawing.Point(56, 59)
        Me.lbl_d3.Name = "lbl_d3"
        Me.lbl_d3.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d3.TabIndex = 126
        Me.lbl_d3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d7
        '
        Me.lbl_d7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d7.Location = New System.Drawing.Point(156, 59)
        Me.lbl_d7.Name = "lbl_d7"
        Me.lbl_d7.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d7.TabIndex = 138
        Me.lbl_d7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d8
        '
        Me.lbl_d8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d8.Location = New System.Drawing.Point(175, 59)
        Me.lbl_d8.Name = "lbl_d8"
        Me.lbl_d8.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d8.TabIndex = 130
        Me.lbl_d8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d14
        '
        Me.lbl_d14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d14.Location = New System.Drawing.Point(289, 59)
        Me.lbl_d14.Name = "lbl_d14"
        Me.lbl_d14.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d14.TabIndex = 136
        Me.lbl_d14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d2
        '
        Me.lbl_d2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d2.Location = New System.Drawing.Point(37, 59)
        Me.lbl_d2.Name = "lbl_d2"
        Me.lbl_d2.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d2.TabIndex = 125
        Me.lbl_d2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d13
        '
        Me.lbl_d13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d13.Location = New System.Drawing.Point(270, 59)
        Me.lbl_d13.Name = "lbl_d13"
        Me.lbl_d13.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d13.TabIndex = 135
        Me.lbl_d13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d9
        '
        Me.lbl_d9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d9.Location = New System.Drawing.Point(194, 59)
        Me.lbl_d9.Name = "lbl_d9"
        Me.lbl_d9.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d9.TabIndex = 131
        Me.lbl_d9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d1
        '
        Me.lbl_d1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d1.Location = New System.Drawing.Point(18, 59)
        Me.lbl_d1.Name = "lbl_d1"
        Me.lbl_d1.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d1.TabIndex = 124
        Me.lbl_d1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d12
        '
        Me.lbl_d12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d12.Location = New System.Drawing.Point(251, 59)
        Me.lbl_d12.Name = "lbl_d12"
        Me.lbl_d12.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d12.TabIndex = 134
        Me.lbl_d12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d10
        '
        Me.lbl_d10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d10.Location = New System.Drawing.Point(213, 59)
        Me.lbl_d10.Name = "lbl_d10"
        Me.lbl_d10.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d10.TabIndex = 132
        Me.lbl_d10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_no2
        '
        Me.txt_company_yubinaccount_no2.GetNonFormatText = ""
        Me.txt_company_yubinaccount_no2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_yubinaccount_no2.Location = New System.Drawing.Point(116, 15)
        Me.txt_company_yubinaccount_no2.MaxLength = 14
        Me.txt_company_yubinaccount_no2.Name = "txt_company_yubinaccount_no2"
        Me.txt_company_yubinaccount_no2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_yubinaccount_no2.OriginalText = ""
        Me.txt_company_yubinaccount_no2.Size = New System.Drawing.Size(119, 23)
        Me.txt_company_yubinaccount_no2.TabIndex = 11
        '
        'lbl_d4
        '
        Me.lbl_d4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d4.Location = New System.Drawing.Point(75, 59)
        Me.lbl_d4.Name = "lbl_d4"
        Me.lbl_d4.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d4.TabIndex = 127
        Me.lbl_d4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_d11
        '
        Me.lbl_d11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_d11.Location = New System.Drawing.Point(232, 59)
        Me.lbl_d11.Name = "lbl_d11"
        Me.lbl_d11.Size = New System.Drawing.Size(20, 25)
        Me.lbl_d11.TabIndex = 133
        Me.lbl_d11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_meigi
        '
        Me.txt_meigi.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txt_meigi.GetNonFormatText = ""
        Me.txt_meigi.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt_meigi.Location = New System.Drawing.Point(139, 56)
        Me.txt_meigi.MaxLength = 30
        Me.txt_meigi.Name = "txt_meigi"
        Me.txt_meigi.OriginalBackColor = System.Drawing.Color.White
        Me.txt_meigi.OriginalText = ""
        Me.txt_meigi.Size = New System.Drawing.Size(248, 23)
        Me.txt_meigi.TabIndex = 18
        '
        'rb_bank
        '
        Me.rb_bank.AutoSize = True
        Me.rb_bank.Location = New System.Drawing.Point(137, 25)
        Me.rb_bank.Name = "rb_bank"
        Me.rb_bank.Size = New System.Drawing.Size(250, 20)
        Me.rb_bank.TabIndex = 10
        Me.rb_bank.Text = "金融機関（ゆうちょ銀行以外）"
        Me.rb_bank.UseVisualStyleBackColor = True
        '
        'rb_yutyo
        '
        Me.rb_yutyo.AutoSize = True
        Me.rb_yutyo.Checked = True
        Me.rb_yutyo.Location = New System.Drawing.Point(9, 25)
        Me.rb_yutyo.Name = "rb_yutyo"
        Me.rb_yutyo.Size = New System.Drawing.Size(90, 20)
        Me.rb_yutyo.TabIndex = 9
        Me.rb_yutyo.TabStop = True
        Me.rb_yutyo.Text = "ゆうちょ"
        Me.rb_yutyo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(129, 34)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "加入者名・" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "口座名義(ｶﾀｶﾅ):"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txt_kokname2)
        Me.GroupBox2.Controls.Add(Me.txt_kokname1)
        Me.GroupBox2.Controls.Add(Me.txt_kok4)
        Me.GroupBox2.Controls.Add(Me.txt_kok3)
        Me.GroupBox2.Controls.Add(Me.txt_kok2)
        Me.GroupBox2.Controls.Add(Me.txt_kok1)
        Me.GroupBox2.Location = New System.Drawing.Point(33, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(564, 72)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "顧客コード情報(後納QR用)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(464, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "部署２ｺｰﾄﾞ"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(341, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 12)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "部署１ｺｰﾄﾞ"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(243, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 12)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "事業所ｺｰﾄﾞ"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(113, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 12)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "企業ｺｰﾄﾞ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 20)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "顧客 事業所名："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 32)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "顧客名" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(法人名/個人名)："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(443, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 26)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(311, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 26)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(214, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 20)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "-"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "顧客ｺｰﾄﾞ："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_kokname2
        '
        Me.txt_kokname2.GetNonFormatText = ""
        Me.txt_kokname2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kokname2.Location = New System.Drawing.Point(141, 121)
        Me.txt_kokname2.MaxLength = 60
        Me.txt_kokname2.Name = "txt_kokname2"
        Me.txt_kokname2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kokname2.OriginalText = ""
        Me.txt_kokname2.Size = New System.Drawing.Size(410, 23)
        Me.txt_kokname2.TabIndex = 5
        Me.txt_kokname2.Visible = False
        '
        'txt_kokname1
        '
        Me.txt_kokname1.GetNonFormatText = ""
        Me.txt_kokname1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kokname1.Location = New System.Drawing.Point(141, 83)
        Me.txt_kokname1.MaxLength = 60
        Me.txt_kokname1.Name = "txt_kokname1"
        Me.txt_kokname1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kokname1.OriginalText = ""
        Me.txt_kokname1.Size = New System.Drawing.Size(410, 23)
        Me.txt_kokname1.TabIndex = 6
        Me.txt_kokname1.Visible = False
        '
        'txt_kok4
        '
        Me.txt_kok4.GetNonFormatText = ""
        Me.txt_kok4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_kok4.Location = New System.Drawing.Point(468, 38)
        Me.txt_kok4.MaxLength = 6
        Me.txt_kok4.Name = "txt_kok4"
        Me.txt_kok4.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kok4.OriginalText = ""
        Me.txt_kok4.Size = New System.Drawing.Size(61, 23)
        Me.txt_kok4.TabIndex = 4
        '
        'txt_kok3
        '
        Me.txt_kok3.GetNonFormatText = ""
        Me.txt_kok3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_kok3.Location = New System.Drawing.Point(341, 38)
        Me.txt_kok3.MaxLength = 10
        Me.txt_kok3.Name = "txt_kok3"
        Me.txt_kok3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kok3.OriginalText = ""
        Me.txt_kok3.Size = New System.Drawing.Size(96, 23)
        Me.txt_kok3.TabIndex = 2
        '
        'txt_kok2
        '
        Me.txt_kok2.GetNonFormatText = ""
        Me.txt_kok2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_kok2.Location = New System.Drawing.Point(244, 38)
        Me.txt_kok2.MaxLength = 6
        Me.txt_kok2.Name = "txt_kok2"
        Me.txt_kok2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kok2.OriginalText = ""
        Me.txt_kok2.Size = New System.Drawing.Size(61, 23)
        Me.txt_kok2.TabIndex = 1
        '
        'txt_kok1
        '
        Me.txt_kok1.GetNonFormatText = ""
        Me.txt_kok1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_kok1.Location = New System.Drawing.Point(112, 38)
        Me.txt_kok1.MaxLength = 10
        Me.txt_kok1.Name = "txt_kok1"
        Me.txt_kok1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kok1.OriginalText = ""
        Me.txt_kok1.Size = New System.Drawing.Size(96, 23)
        Me.txt_kok1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_uketuke)
        Me.GroupBox1.Controls.Add(Me.txt_l3)
        Me.GroupBox1.Controls.Add(Me.txt_l2)
        Me.GroupBox1.Controls.Add(Me.txt_l1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(33, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(564, 198)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "取扱者印字内容"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(31, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "受付局："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_uketuke
        '
        Me.txt_uketuke.GetNonFormatText = ""
        Me.txt_uketuke.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_uketuke.Location = New System.Drawing.Point(112, 120)
        Me.txt_uketuke.MaxLength = 60
        Me.txt_uketuke.Name = "txt_uketuke"
        Me.txt_uketuke.OriginalBackColor = System.Drawing.Color.White
        Me.txt_uketuke.OriginalText = ""
        Me.txt_uketuke.Size = New System.Drawing.Size(417, 23)
        Me.txt_uketuke.TabIndex = 8
        '
        'txt_l3
        '
        Me.txt_l3.GetNonFormatText = ""
        Me.txt_l3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_l3.Location = New System.Drawing.Point(34, 91)
        Me.txt_l3.MaxLength = 60
        Me.txt_l3.Name = "txt_l3"
        Me.txt_l3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_l3.OriginalText = ""
        Me.txt_l3.Size = New System.Drawing.Size(495, 23)
        Me.txt_l3.TabIndex = 7
        '
        'txt_l2
        '
        Me.txt_l2.GetNonFormatText = ""
        Me.txt_l2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_l2.Location = New System.Drawing.Point(34, 62)
        Me.txt_l2.MaxLength = 60
        Me.txt_l2.Name = "txt_l2"
        Me.txt_l2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_l2.OriginalText = ""
        Me.txt_l2.Size = New System.Drawing.Size(495, 23)
        Me.txt_l2.TabIndex = 6
        '
        'txt_l1
        '
        Me.txt_l1.GetNonFormatText = ""
        Me.txt_l1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_l1.Location = New System.Drawing.Point(34, 33)
        Me.txt_l1.MaxLength = 60
        Me.txt_l1.Name = "txt_l1"
        Me.txt_l1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_l1.OriginalText = ""
        Me.txt_l1.Size = New System.Drawing.Size(495, 23)
        Me.txt_l1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(513, 37)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "※ゆうパックのラベルの取扱の欄に印字する内容を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、宅配管理の内容を印字します。"
        '
        'rb_reizo
        '
        Me.rb_reizo.AutoSize = True
        Me.rb_reizo.Location = New System.Drawing.Point(782, 28)
        Me.rb_reizo.Name = "rb_reizo"
        Me.rb_reizo.Size = New System.Drawing.Size(58, 20)
        Me.rb_reizo.TabIndex = 1
        Me.rb_reizo.TabStop = True
        Me.rb_reizo.Text = "冷蔵"
        Me.rb_reizo.UseVisualStyleBackColor = True
        Me.rb_reizo.Visible = False
        '
        'rb_reito
        '
        Me.rb_reito.AutoSize = True
        Me.rb_reito.Location = New System.Drawing.Point(717, 28)
        Me.rb_reito.Name = "rb_reito"
        Me.rb_reito.Size = New System.Drawing.Size(58, 20)
        Me.rb_reito.TabIndex = 0
        Me.rb_reito.TabStop = True
        Me.rb_reito.Text = "冷凍"
        Me.rb_reito.UseVisualStyleBackColor = True
        Me.rb_reito.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(613, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 21)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "クール区分:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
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
        Me.Panel1.TabIndex = 2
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
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_yprikihon
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_yprikihon"
        Me.Text = "基本項目設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnl_bank.ResumeLayout(False)
        Me.pnl_bank.PerformLayout()
        Me.grp_irai.ResumeLayout(False)
        Me.grp_irai.PerformLayout()
        Me.pnl_yutyo.ResumeLayout(False)
        Me.pnl_yutyo.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnl_main As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents rb_reizo As System.Windows.Forms.RadioButton
    Friend WithEvents rb_reito As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_l3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_l2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_l1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_uketuke As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_kokname2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kokname1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kok4 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kok3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kok2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kok1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_syubetu As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_bank As System.Windows.Forms.ComboBox
    Friend WithEvents rb_bank As System.Windows.Forms.RadioButton
    Friend WithEvents rb_yutyo As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_kinyucd As ExTextBoxs.ExTextBox
    Friend WithEvents txt_meigi As ExTextBoxs.ExTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnl_yutyo As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lbl_d5 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents lbl_d6 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbl_d3 As System.Windows.Forms.Label
    Friend WithEvents lbl_d7 As System.Windows.Forms.Label
    Friend WithEvents lbl_d8 As System.Windows.Forms.Label
    Friend WithEvents lbl_d14 As System.Windows.Forms.Label
    Friend WithEvents lbl_d2 As System.Windows.Forms.Label
    Friend WithEvents lbl_d13 As System.Windows.Forms.Label
    Friend WithEvents lbl_d9 As System.Windows.Forms.Label
    Friend WithEvents lbl_d1 As System.Windows.Forms.Label
    Friend WithEvents lbl_d12 As System.Windows.Forms.Label
    Friend WithEvents lbl_d10 As System.Windows.Forms.Label
    Friend WithEvents txt_company_yubinaccount_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_d4 As System.Windows.Forms.Label
    Friend WithEvents lbl_d11 As System.Windows.Forms.Label
    Friend WithEvents pnl_bank As System.Windows.Forms.Panel
    Friend WithEvents txt_bankkoza As ExTextBoxs.ExTextBox
    Friend WithEvents txt_bankname As ExTextBoxs.ExTextBox
    Friend WithEvents txt_sitenname As ExTextBoxs.ExTextBox
    Friend WithEvents txt_sitencd As ExTextBoxs.ExTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents grp_irai As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_company_zip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_company_tel As ExTextBoxs.ExTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_company_add2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_daihyo_name As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_add1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_name As ExTextBoxs.ExTextBox
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
