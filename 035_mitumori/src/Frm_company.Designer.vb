<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_company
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.syaban = New System.Windows.Forms.PictureBox()
        Me.cb_syaban = New GrapeCity.Win.Buttons.GcButton()
        Me.cb_del_syaban = New GrapeCity.Win.Buttons.GcButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.inkan2 = New System.Windows.Forms.PictureBox()
        Me.cb_inkan2 = New GrapeCity.Win.Buttons.GcButton()
        Me.cb_del_inkan2 = New GrapeCity.Win.Buttons.GcButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.inkan1 = New System.Windows.Forms.PictureBox()
        Me.cb_inkan1 = New GrapeCity.Win.Buttons.GcButton()
        Me.cb_del_inkan1 = New GrapeCity.Win.Buttons.GcButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txt_nouki = New ExTextBoxs.ExTextBox()
        Me.txt_ukewatasi = New ExTextBoxs.ExTextBox()
        Me.txt_yukoukigen = New ExTextBoxs.ExTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cbo_tax_kbn = New System.Windows.Forms.ComboBox()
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
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.syaban, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.inkan2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.inkan1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.GroupBox7)
        Me.pnl_main.Controls.Add(Me.GroupBox6)
        Me.pnl_main.Controls.Add(Me.GroupBox5)
        Me.pnl_main.Controls.Add(Me.GroupBox4)
        Me.pnl_main.Controls.Add(Me.cbo_tax_kbn)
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
        Me.pnl_main.Size = New System.Drawing.Size(1002, 666)
        Me.pnl_main.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.syaban)
        Me.GroupBox7.Controls.Add(Me.cb_syaban)
        Me.GroupBox7.Controls.Add(Me.cb_del_syaban)
        Me.GroupBox7.Location = New System.Drawing.Point(433, 418)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(271, 180)
        Me.GroupBox7.TabIndex = 77
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "会社印"
        '
        'syaban
        '
        Me.syaban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.syaban.Image = My.Resources.syaban
        Me.syaban.Location = New System.Drawing.Point(16, 22)
        Me.syaban.Name = "syaban"
        Me.syaban.Size = New System.Drawing.Size(154, 151)
        Me.syaban.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.syaban.TabIndex = 69
        Me.syaban.TabStop = False
        '
        'cb_syaban
        '
        Me.cb_syaban.Location = New System.Drawing.Point(176, 142)
        Me.cb_syaban.Name = "cb_syaban"
        Me.cb_syaban.Size = New System.Drawing.Size(83, 31)
        Me.cb_syaban.TabIndex = 70
        Me.cb_syaban.Text = "参照..."
        Me.cb_syaban.UseVisualStyleBackColor = True
        '
        'cb_del_syaban
        '
        Me.cb_del_syaban.Location = New System.Drawing.Point(176, 105)
        Me.cb_del_syaban.Name = "cb_del_syaban"
        Me.cb_del_syaban.Size = New System.Drawing.Size(83, 31)
        Me.cb_del_syaban.TabIndex = 71
        Me.cb_del_syaban.Text = "削除"
        Me.cb_del_syaban.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.inkan2)
        Me.GroupBox6.Controls.Add(Me.cb_inkan2)
        Me.GroupBox6.Controls.Add(Me.cb_del_inkan2)
        Me.GroupBox6.Location = New System.Drawing.Point(227, 418)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 128)
        Me.GroupBox6.TabIndex = 76
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "担当者印2"
        '
        'inkan2
        '
        Me.inkan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inkan2.Image = My.Resources.inkan2
        Me.inkan2.Location = New System.Drawing.Point(16, 34)
        Me.inkan2.Name = "inkan2"
        Me.inkan2.Size = New System.Drawing.Size(84, 80)
        Me.inkan2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.inkan2.TabIndex = 63
        Me.inkan2.TabStop = False
        '
        'cb_inkan2
        '
        Me.cb_inkan2.Location = New System.Drawing.Point(106, 83)
        Me.cb_inkan2.Name = "cb_inkan2"
        Me.cb_inkan2.Size = New System.Drawing.Size(83, 31)
        Me.cb_inkan2.TabIndex = 66
        Me.cb_inkan2.Text = "参照..."
        Me.cb_inkan2.UseVisualStyleBackColor = True
        '
        'cb_del_inkan2
        '
        Me.cb_del_inkan2.Location = New System.Drawing.Point(106, 46)
        Me.cb_del_inkan2.Name = "cb_del_inkan2"
        Me.cb_del_inkan2.Size = New System.Drawing.Size(83, 31)
        Me.cb_del_inkan2.TabIndex = 68
        Me.cb_del_inkan2.Text = "削除"
        Me.cb_del_inkan2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.inkan1)
        Me.GroupBox5.Controls.Add(Me.cb_inkan1)
        Me.GroupBox5.Controls.Add(Me.cb_del_inkan1)
        Me.GroupBox5.Location = New System.Drawing.Point(21, 418)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 128)
        Me.GroupBox5.TabIndex = 75
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "担当者印1"
        '
        'inkan1
        '
        Me.inkan1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inkan1.Image = My.Resources.inkan1
        Me.inkan1.Location = New System.Drawing.Point(16, 32)
        Me.inkan1.Name = "inkan1"
        Me.inkan1.Size = New System.Drawing.Size(84, 80)
        Me.inkan1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.inkan1.TabIndex = 62
        Me.inkan1.TabStop = False
        '
        'cb_inkan1
        '
        Me.cb_inkan1.Location = New System.Drawing.Point(106, 84)
        Me.cb_inkan1.Name = "cb_inkan1"
        Me.cb_inkan1.Size = New System.Drawing.Size(83, 31)
        Me.cb_inkan1.TabIndex = 65
        Me.cb_inkan1.Text = "参照..."
        Me.cb_inkan1.UseVisualStyleBackColor = True
        '
        'cb_del_inkan1
        '
        Me.cb_del_inkan1.Location = New System.Drawing.Point(106, 47)
        Me.cb_del_inkan1.Name = "cb_del_inkan1"
        Me.cb_del_inkan1.Size = New System.Drawing.Size(83, 31)
        Me.cb_del_inkan1.TabIndex = 67
        Me.cb_del_inkan1.Text = "削除"
        Me.cb_del_inkan1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.txt_nouki)
        Me.GroupBox4.Controls.Add(Me.txt_ukewatasi)
        Me.GroupBox4.Controls.Add(Me.txt_yukoukigen)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 280)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(536, 124)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "見積基本項目"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(140, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 23)
        Me.Label28.TabIndex = 66
        Me.Label28.Text = "日"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nouki
        '
        Me.txt_nouki.GetNonFormatText = ""
        Me.txt_nouki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_nouki.Location = New System.Drawing.Point(107, 87)
        Me.txt_nouki.MaxLength = 30
        Me.txt_nouki.Name = "txt_nouki"
        Me.txt_nouki.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nouki.OriginalText = ""
        Me.txt_nouki.Size = New System.Drawing.Size(248, 23)
        Me.txt_nouki.TabIndex = 2
        '
        'txt_ukewatasi
        '
        Me.txt_ukewatasi.GetNonFormatText = ""
        Me.txt_ukewatasi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_ukewatasi.Location = New System.Drawing.Point(107, 57)
        Me.txt_ukewatasi.MaxLength = 50
        Me.txt_ukewatasi.Name = "txt_ukewatasi"
        Me.txt_ukewatasi.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ukewatasi.OriginalText = ""
        Me.txt_ukewatasi.Size = New System.Drawing.Size(409, 23)
        Me.txt_ukewatasi.TabIndex = 1
        '
        'txt_yukoukigen
        '
        Me.txt_yukoukigen.AvailableType = CType(1, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_yukoukigen.Format = "00"
        Me.txt_yukoukigen.GetNonFormatText = ""
        Me.txt_yukoukigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_yukoukigen.Location = New System.Drawing.Point(107, 27)
        Me.txt_yukoukigen.MaxLength = 2
        Me.txt_yukoukigen.Name = "txt_yukoukigen"
        Me.txt_yukoukigen.OriginalBackColor = System.Drawing.Color.White
        Me.txt_yukoukigen.OriginalText = ""
        Me.txt_yukoukigen.Size = New System.Drawing.Size(27, 23)
        Me.txt_yukoukigen.TabIndex = 0
        Me.txt_yukoukigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(19, 87)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 24)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "納期:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(19, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 24)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "受渡場所:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(19, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 24)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "有効期限:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_tax_kbn
        '
        Me.cbo_tax_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_tax_kbn.FormattingEnabled = True
        Me.cbo_tax_kbn.Items.AddRange(New Object() {"外税", "内税", "非課税"})
        Me.cbo_tax_kbn.Location = New System.Drawing.Point(299, 246)
        Me.cbo_tax_kbn.Name = "cbo_tax_kbn"
        Me.cbo_tax_kbn.Size = New System.Drawing.Size(112, 24)
        Me.cbo_tax_kbn.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(180, 246)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(114, 24)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "税区分:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(158, 246)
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
        Me.cbo_ini_dentype.Location = New System.Drawing.Point(682, 377)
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
        Me.cbo_ini_nyukin.Location = New System.Drawing.Point(682, 347)
        Me.cbo_ini_nyukin.Name = "cbo_ini_nyukin"
        Me.cbo_ini_nyukin.Size = New System.Drawing.Size(263, 24)
        Me.cbo_ini_nyukin.TabIndex = 58
        Me.cbo_ini_nyukin.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(798, 277)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 24)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "初期入金方法:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(798, 415)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 21)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "シーズン開始年月:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'txt_season_dt
        '
        Me.txt_season_dt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_season_dt.Format = "yyyy/MM"
        Me.txt_season_dt.GetNonFormatText = ""
        Me.txt_season_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_season_dt.Location = New System.Drawing.Point(721, 413)
        Me.txt_season_dt.MaxLength = 6
        Me.txt_season_dt.Name = "txt_season_dt"
        Me.txt_season_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_season_dt.OriginalText = ""
        Me.txt_season_dt.Size = New System.Drawing.Size(65, 23)
        Me.txt_season_dt.TabIndex = 13
        Me.txt_season_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_season_dt.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(9, 216)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 21)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "e-mail:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_email
        '
        Me.txt_company_email.GetNonFormatText = ""
        Me.txt_company_email.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_email.Location = New System.Drawing.Point(128, 216)
        Me.txt_company_email.MaxLength = 50
        Me.txt_company_email.Name = "txt_company_email"
        Me.txt_company_email.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_email.OriginalText = ""
        Me.txt_company_email.Size = New System.Drawing.Size(408, 23)
        Me.txt_company_email.TabIndex = 8
        '
        'txt_compny_cd
        '
        Me.txt_compny_cd.GetNonFormatText = ""
        Me.txt_compny_cd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_compny_cd.Location = New System.Drawing.Point(128, 11)
        Me.txt_compny_cd.MaxLength = 7
        Me.txt_compny_cd.Name = "txt_compny_cd"
        Me.txt_compny_cd.OriginalBackColor = System.Drawing.Color.White
        Me.txt_compny_cd.OriginalText = ""
        Me.txt_compny_cd.Size = New System.Drawing.Size(65, 23)
        Me.txt_compny_cd.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(114, 21)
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
        Me.GroupBox3.Location = New System.Drawing.Point(662, 275)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(218, 129)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ヤマト送り状設定"
        Me.GroupBox3.Visible = False
        '
        'txt_rcd
        '
        Me.txt_rcd.GetNonFormatText = ""
        Me.txt_rcd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_rcd.Location = New System.Drawing.Point(14, 95)
        Me.txt_rcd.MaxLength = 19
        Me.txt_rcd.Name = "txt_rcd"
        Me.txt_rcd.OriginalBackColor = System.Drawing.Color.White
        Me.txt_rcd.OriginalText = ""
        Me.txt_rcd.Size = New System.Drawing.Size(161, 23)
        Me.txt_rcd.TabIndex = 1
        '
        'txt_lcd
        '
        Me.txt_lcd.GetNonFormatText = ""
        Me.txt_lcd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_lcd.Location = New System.Drawing.Point(14, 43)
        Me.txt_lcd.MaxLength = 13
        Me.txt_lcd.Name = "txt_lcd"
        Me.txt_lcd.OriginalBackColor = System.Drawing.Color.White
        Me.txt_lcd.OriginalText = ""
        Me.txt_lcd.Size = New System.Drawing.Size(112, 23)
        Me.txt_lcd.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(14, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 24)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "ヤマト便顧客CD"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(14, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(198, 24)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "ヤマト便発店CD　(00-00)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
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
        Me.GroupBox2.Location = New System.Drawing.Point(662, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(378, 129)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "郵便局"
        Me.GroupBox2.Visible = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(143, 101)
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
        Me.Label36.Location = New System.Drawing.Point(112, 101)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 5)
        Me.Label36.TabIndex = 63
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(7, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 21)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "口座名義人:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_13
        '
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_13.Location = New System.Drawing.Point(269, 91)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(20, 25)
        Me.lbl_13.TabIndex = 60
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_name
        '
        Me.txt_company_yubinaccount_name.GetNonFormatText = ""
        Me.txt_company_yubinaccount_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_yubinaccount_name.Location = New System.Drawing.Point(115, 20)
        Me.txt_company_yubinaccount_name.MaxLength = 30
        Me.txt_company_yubinaccount_name.Name = "txt_company_yubinaccount_name"
        Me.txt_company_yubinaccount_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_yubinaccount_name.OriginalText = ""
        Me.txt_company_yubinaccount_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_yubinaccount_name.TabIndex = 0
        '
        'lbl_12
        '
        Me.lbl_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12.Location = New System.Drawing.Point(250, 91)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(20, 25)
        Me.lbl_12.TabIndex = 59
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 21)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "口座番号:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_11
        '
        Me.lbl_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_11.Location = New System.Drawing.Point(231, 91)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(20, 25)
        Me.lbl_11.TabIndex = 58
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_yubinaccount_no
        '
        Me.txt_company_yubinaccount_no.GetNonFormatText = ""
        Me.txt_company_yubinaccount_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_yubinaccount_no.Location = New System.Drawing.Point(115, 45)
        Me.txt_company_yubinaccount_no.MaxLength = 13
        Me.txt_company_yubinaccount_no.Name = "txt_company_yubinaccount_no"
        Me.txt_company_yubinaccount_no.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_yubinaccount_no.OriginalText = ""
        Me.txt_company_yubinaccount_no.Size = New System.Drawing.Size(111, 23)
        Me.txt_company_yubinaccount_no.TabIndex = 1
        '
        'lbl_10
        '
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_10.Location = New System.Drawing.Point(212, 91)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(20, 25)
        Me.lbl_10.TabIndex = 57
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_4.Location = New System.Drawing.Point(74, 91)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(20, 25)
        Me.lbl_4.TabIndex = 50
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_9
        '
        Me.lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9.Location = New System.Drawing.Point(193, 91)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(20, 25)
        Me.lbl_9.TabIndex = 56
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_1
        '
        Me.lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_1.Location = New System.Drawing.Point(17, 91)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(20, 25)
        Me.lbl_1.TabIndex = 47
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8.Location = New System.Drawing.Point(174, 91)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(20, 25)
        Me.lbl_8.TabIndex = 55
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_2.Location = New System.Drawing.Point(36, 91)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(20, 25)
        Me.lbl_2.TabIndex = 48
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_7.Location = New System.Drawing.Point(155, 91)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(20, 25)
        Me.lbl_7.TabIndex = 54
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_3.Location = New System.Drawing.Point(55, 91)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(20, 25)
        Me.lbl_3.TabIndex = 49
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6.Location = New System.Drawing.Point(124, 91)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(20, 25)
        Me.lbl_6.TabIndex = 53
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_5.Location = New System.Drawing.Point(93, 91)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(20, 25)
        Me.lbl_5.TabIndex = 51
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(112, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 25)
        Me.Label25.TabIndex = 52
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(143, 91)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 25)
        Me.Label38.TabIndex = 65
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(17, 74)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(272, 18)
        Me.Label35.TabIndex = 62
        Me.Label35.Text = "口座番号"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_name)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank_branch)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txt_company_bank)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txt_company_bankaccount_no)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(570, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(378, 129)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "銀行"
        Me.GroupBox1.Visible = False
        '
        'txt_company_bankaccount_name
        '
        Me.txt_company_bankaccount_name.GetNonFormatText = ""
        Me.txt_company_bankaccount_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_bankaccount_name.Location = New System.Drawing.Point(115, 70)
        Me.txt_company_bankaccount_name.MaxLength = 30
        Me.txt_company_bankaccount_name.Name = "txt_company_bankaccount_name"
        Me.txt_company_bankaccount_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_bankaccount_name.OriginalText = ""
        Me.txt_company_bankaccount_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bankaccount_name.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(7, 72)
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
        Me.txt_company_bank_branch.Location = New System.Drawing.Point(115, 45)
        Me.txt_company_bank_branch.MaxLength = 30
        Me.txt_company_bank_branch.Name = "txt_company_bank_branch"
        Me.txt_company_bank_branch.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_bank_branch.OriginalText = ""
        Me.txt_company_bank_branch.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank_branch.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 47)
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
        Me.txt_company_bank.Location = New System.Drawing.Point(115, 20)
        Me.txt_company_bank.MaxLength = 30
        Me.txt_company_bank.Name = "txt_company_bank"
        Me.txt_company_bank.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_bank.OriginalText = ""
        Me.txt_company_bank.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_bank.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 21)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "口座番号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(7, 22)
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
        Me.txt_company_bankaccount_no.Location = New System.Drawing.Point(115, 95)
        Me.txt_company_bankaccount_no.MaxLength = 7
        Me.txt_company_bankaccount_no.Name = "txt_company_bankaccount_no"
        Me.txt_company_bankaccount_no.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_bankaccount_no.OriginalText = ""
        Me.txt_company_bankaccount_no.Size = New System.Drawing.Size(63, 23)
        Me.txt_company_bankaccount_no.TabIndex = 3
        '
        'txt_tax_rates
        '
        Me.txt_tax_rates.AvailableType = CType(1, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_tax_rates.Format = "#0"
        Me.txt_tax_rates.GetNonFormatText = "5"
        Me.txt_tax_rates.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tax_rates.Location = New System.Drawing.Point(128, 246)
        Me.txt_tax_rates.MaxLength = 2
        Me.txt_tax_rates.Name = "txt_tax_rates"
        Me.txt_tax_rates.OriginalBackColor = System.Drawing.Color.White
        Me.txt_tax_rates.OriginalText = "5"
        Me.txt_tax_rates.Size = New System.Drawing.Size(27, 23)
        Me.txt_tax_rates.TabIndex = 9
        Me.txt_tax_rates.Text = "5"
        Me.txt_tax_rates.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "住所:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_company_zip
        '
        Me.txt_company_zip.Location = New System.Drawing.Point(128, 101)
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
        Me.txt_company_fax.Location = New System.Drawing.Point(312, 186)
        Me.txt_company_fax.MaxLength = 13
        Me.txt_company_fax.Name = "txt_company_fax"
        Me.txt_company_fax.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_fax.OriginalText = ""
        Me.txt_company_fax.Size = New System.Drawing.Size(112, 23)
        Me.txt_company_fax.TabIndex = 7
        '
        'txt_company_tel
        '
        Me.txt_company_tel.GetNonFormatText = ""
        Me.txt_company_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_company_tel.Location = New System.Drawing.Point(128, 186)
        Me.txt_company_tel.MaxLength = 13
        Me.txt_company_tel.Name = "txt_company_tel"
        Me.txt_company_tel.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_tel.OriginalText = ""
        Me.txt_company_tel.Size = New System.Drawing.Size(112, 23)
        Me.txt_company_tel.TabIndex = 6
        '
        'txt_company_add2
        '
        Me.txt_company_add2.GetNonFormatText = ""
        Me.txt_company_add2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add2.Location = New System.Drawing.Point(128, 156)
        Me.txt_company_add2.MaxLength = 30
        Me.txt_company_add2.Name = "txt_company_add2"
        Me.txt_company_add2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_add2.OriginalText = ""
        Me.txt_company_add2.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add2.TabIndex = 5
        '
        'txt_company_add1
        '
        Me.txt_company_add1.GetNonFormatText = ""
        Me.txt_company_add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_add1.Location = New System.Drawing.Point(128, 131)
        Me.txt_company_add1.MaxLength = 30
        Me.txt_company_add1.Name = "txt_company_add1"
        Me.txt_company_add1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_add1.OriginalText = ""
        Me.txt_company_add1.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_add1.TabIndex = 4
        '
        'txt_company_name
        '
        Me.txt_company_name.GetNonFormatText = ""
        Me.txt_company_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_name.Location = New System.Drawing.Point(128, 41)
        Me.txt_company_name.MaxLength = 30
        Me.txt_company_name.Name = "txt_company_name"
        Me.txt_company_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_company_name.OriginalText = ""
        Me.txt_company_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_company_name.TabIndex = 1
        '
        'txt_daihyo_name
        '
        Me.txt_daihyo_name.GetNonFormatText = ""
        Me.txt_daihyo_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_daihyo_name.Location = New System.Drawing.Point(128, 71)
        Me.txt_daihyo_name.MaxLength = 30
        Me.txt_daihyo_name.Name = "txt_daihyo_name"
        Me.txt_daihyo_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_daihyo_name.OriginalText = ""
        Me.txt_daihyo_name.Size = New System.Drawing.Size(248, 23)
        Me.txt_daihyo_name.TabIndex = 2
        '
        'cbo_hasusyori_kbn
        '
        Me.cbo_hasusyori_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_hasusyori_kbn.FormattingEnabled = True
        Me.cbo_hasusyori_kbn.Location = New System.Drawing.Point(546, 246)
        Me.cbo_hasusyori_kbn.Name = "cbo_hasusyori_kbn"
        Me.cbo_hasusyori_kbn.Size = New System.Drawing.Size(112, 24)
        Me.cbo_hasusyori_kbn.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(243, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 21)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "FAX:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(426, 246)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 24)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "端数処理:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(798, 308)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 24)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "初期送り状:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 21)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "消費税率:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 21)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "電話番号:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 21)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "郵便番号:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "代表者名:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 21)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "会社名:"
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
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_company
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_company"
        Me.Text = "自社登録"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.syaban, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.inkan2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.inkan1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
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
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbo_hasusyori_kbn As System.Windows.Forms.ComboBox
    Friend WithEvents txt_daihyo_name As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_name As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_fax As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_tel As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_add2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_add1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_zip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents txt_tax_rates As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_rcd As ExTextBoxs.ExTextBox
    Friend WithEvents txt_lcd As ExTextBoxs.ExTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_company_email As ExTextBoxs.ExTextBox
    Friend WithEvents txt_compny_cd As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_season_dt As ExTextBoxs.ExTextBox
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_new As System.Windows.Forms.Button
    Friend WithEvents cbo_ini_nyukin As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ini_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbo_tax_kbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents txt_company_yubinaccount_name As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents txt_company_yubinaccount_no As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_company_bankaccount_name As ExTextBoxs.ExTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bank_branch As ExTextBoxs.ExTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bank As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bankaccount_no As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_nouki As ExTextBoxs.ExTextBox
    Friend WithEvents txt_ukewatasi As ExTextBoxs.ExTextBox
    Friend WithEvents txt_yukoukigen As ExTextBoxs.ExTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents inkan2 As System.Windows.Forms.PictureBox
    Friend WithEvents inkan1 As System.Windows.Forms.PictureBox
    Friend WithEvents cb_inkan2 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_inkan1 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_del_inkan2 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_del_inkan1 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_del_syaban As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_syaban As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents syaban As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GcResize1 As Global.GrapeCity.Win.Components.GcResize
End Class
