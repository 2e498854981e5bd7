Partial Class Uct_cust
    Inherits System.Windows.Forms.UserControl

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uct_cust))
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.lbl_comment = New System.Windows.Forms.Label()
        Me.txt_Customer_add2 = New ExTextBoxs.ExTextBox()
        Me.txt_customer_name = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_name2 = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_add3 = New ExTextBoxs.ExTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_Customer_id = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dm_eject = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_cust_memo2 = New ExTextBoxs.ExTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_priority_comment = New ExTextBoxs.ExTextBox()
        Me.cbo_priority = New System.Windows.Forms.ComboBox()
        Me.cbo_cust_bunrui = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_cust_memo = New ExTextBoxs.ExTextBox()
        Me.cbo_hasusyori_kbn = New System.Windows.Forms.ComboBox()
        Me.lbl_hasusyori = New System.Windows.Forms.Label()
        Me.cb_seikyu = New System.Windows.Forms.Button()
        Me.ckb_seikyu_flg = New System.Windows.Forms.CheckBox()
        Me.ckb_receive_flg = New System.Windows.Forms.CheckBox()
        Me.ckb_send_flg = New System.Windows.Forms.CheckBox()
        Me.lbl_kbn = New System.Windows.Forms.Label()
        Me.cbo_seikyu = New System.Windows.Forms.ComboBox()
        Me.lbl_ini_dentype = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_Customer_tel2 = New ExTextBoxs.ExTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cb_tellist = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_Customer_keitai = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Customer_add1 = New ExTextBoxs.ExTextBox()
        Me.cb_gyakuhiki = New System.Windows.Forms.Button()
        Me.cb_zip = New System.Windows.Forms.Button()
        Me.cbo_keisyo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_meisyo = New System.Windows.Forms.Button()
        Me.cb_tel = New System.Windows.Forms.Button()
        Me.txt_Customer_email = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Customer_zip = New System.Windows.Forms.MaskedTextBox()
        Me.txt_Customer_fax = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_tel = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_kana = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_Customer_id = New System.Windows.Forms.Button()
        Me.cm_meisyo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrefectureMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_town = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_city = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcBalloonTip1 = New GrapeCity.Win.Components.GcBalloonTip()
        Me.pnl_main.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.lbl_comment)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add2)
        Me.pnl_main.Controls.Add(Me.txt_customer_name)
        Me.pnl_main.Controls.Add(Me.txt_Customer_name2)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add3)
        Me.pnl_main.Controls.Add(Me.Label16)
        Me.pnl_main.Controls.Add(Me.Label18)
        Me.pnl_main.Controls.Add(Me.Label17)
        Me.pnl_main.Controls.Add(Me.Label12)
        Me.pnl_main.Controls.Add(Me.lbl_Customer_id)
        Me.pnl_main.Controls.Add(Me.Label22)
        Me.pnl_main.Controls.Add(Me.dm_eject)
        Me.pnl_main.Controls.Add(Me.Label8)
        Me.pnl_main.Controls.Add(Me.txt_cust_memo2)
        Me.pnl_main.Controls.Add(Me.GroupBox1)
        Me.pnl_main.Controls.Add(Me.cbo_cust_bunrui)
        Me.pnl_main.Controls.Add(Me.Label13)
        Me.pnl_main.Controls.Add(Me.Label15)
        Me.pnl_main.Controls.Add(Me.txt_cust_memo)
        Me.pnl_main.Controls.Add(Me.cbo_hasusyori_kbn)
        Me.pnl_main.Controls.Add(Me.lbl_hasusyori)
        Me.pnl_main.Controls.Add(Me.cb_seikyu)
        Me.pnl_main.Controls.Add(Me.ckb_seikyu_flg)
        Me.pnl_main.Controls.Add(Me.ckb_receive_flg)
        Me.pnl_main.Controls.Add(Me.ckb_send_flg)
        Me.pnl_main.Controls.Add(Me.lbl_kbn)
        Me.pnl_main.Controls.Add(Me.cbo_seikyu)
        Me.pnl_main.Controls.Add(Me.lbl_ini_dentype)
        Me.pnl_main.Controls.Add(Me.Label14)
        Me.pnl_main.Controls.Add(Me.txt_Customer_tel2)
        Me.pnl_main.Controls.Add(Me.Label21)
        Me.pnl_main.Controls.Add(Me.cb_tellist)
        Me.pnl_main.Controls.Add(Me.Label20)
        Me.pnl_main.Controls.Add(Me.Label19)
        Me.pnl_main.Controls.Add(Me.txt_Customer_keitai)
        Me.pnl_main.Controls.Add(Me.Label9)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add1)
        Me.pnl_main.Controls.Add(Me.cb_gyakuhiki)
        Me.pnl_main.Controls.Add(Me.cb_zip)
        Me.pnl_main.Controls.Add(Me.cbo_keisyo)
        Me.pnl_main.Controls.Add(Me.Label6)
        Me.pnl_main.Controls.Add(Me.cb_meisyo)
        Me.pnl_main.Controls.Add(Me.cb_tel)
        Me.pnl_main.Controls.Add(Me.txt_Customer_email)
        Me.pnl_main.Controls.Add(Me.Label10)
        Me.pnl_main.Controls.Add(Me.Label7)
        Me.pnl_main.Controls.Add(Me.Label4)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Controls.Add(Me.txt_Customer_zip)
        Me.pnl_main.Controls.Add(Me.txt_Customer_fax)
        Me.pnl_main.Controls.Add(Me.txt_Customer_tel)
        Me.pnl_main.Controls.Add(Me.txt_Customer_kana)
        Me.pnl_main.Controls.Add(Me.Label11)
        Me.pnl_main.Controls.Add(Me.Label3)
        Me.pnl_main.Controls.Add(Me.Label2)
        Me.pnl_main.Controls.Add(Me.cb_Customer_id)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(0, 0)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(1024, 533)
        Me.pnl_main.TabIndex = 0
        '
        'lbl_comment
        '
        Me.lbl_comment.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_comment.Location = New System.Drawing.Point(213, 487)
        Me.lbl_comment.Name = "lbl_comment"
        Me.lbl_comment.Size = New System.Drawing.Size(713, 34)
        Me.lbl_comment.TabIndex = 93
        Me.lbl_comment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Customer_add2
        '
        Me.txt_Customer_add2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_add2.GetNonFormatText = ""
        Me.txt_Customer_add2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add2.Location = New System.Drawing.Point(213, 290)
        Me.txt_Customer_add2.MaxLength = 50
        Me.txt_Customer_add2.Name = "txt_Customer_add2"
        Me.txt_Customer_add2.OriginalText = ""
        Me.txt_Customer_add2.Size = New System.Drawing.Size(713, 34)
        Me.txt_Customer_add2.TabIndex = 7
        '
        'txt_customer_name
        '
        Me.txt_customer_name.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_name.GetNonFormatText = ""
        Me.txt_customer_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_customer_name.Location = New System.Drawing.Point(213, 43)
        Me.txt_customer_name.MaxLength = 50
        Me.txt_customer_name.Name = "txt_customer_name"
        Me.txt_customer_name.OriginalText = ""
        Me.txt_customer_name.Size = New System.Drawing.Size(679, 34)
        Me.txt_customer_name.TabIndex = 1
        '
        'txt_Customer_name2
        '
        Me.txt_Customer_name2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_name2.GetNonFormatText = ""
        Me.txt_Customer_name2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_name2.Location = New System.Drawing.Point(213, 121)
        Me.txt_Customer_name2.MaxLength = 50
        Me.txt_Customer_name2.Name = "txt_Customer_name2"
        Me.txt_Customer_name2.OriginalText = ""
        Me.txt_Customer_name2.Size = New System.Drawing.Size(713, 34)
        Me.txt_Customer_name2.TabIndex = 3
        '
        'txt_Customer_add3
        '
        Me.txt_Customer_add3.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_add3.GetNonFormatText = ""
        Me.txt_Customer_add3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add3.Location = New System.Drawing.Point(213, 329)
        Me.txt_Customer_add3.MaxLength = 50
        Me.txt_Customer_add3.Name = "txt_Customer_add3"
        Me.txt_Customer_add3.OriginalText = ""
        Me.txt_Customer_add3.Size = New System.Drawing.Size(713, 34)
        Me.txt_Customer_add3.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Magenta
        Me.Label16.Location = New System.Drawing.Point(564, 364)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 24)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "↑"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Magenta
        Me.Label18.Location = New System.Drawing.Point(564, 262)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 24)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "↓"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Magenta
        Me.Label17.Location = New System.Drawing.Point(564, 156)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 24)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "↑"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Magenta
        Me.Label12.Location = New System.Drawing.Point(564, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 24)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "↓"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_Customer_id
        '
        Me.lbl_Customer_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Customer_id.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Customer_id.Location = New System.Drawing.Point(825, 4)
        Me.lbl_Customer_id.Name = "lbl_Customer_id"
        Me.lbl_Customer_id.Size = New System.Drawing.Size(101, 34)
        Me.lbl_Customer_id.TabIndex = 92
        Me.lbl_Customer_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(626, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(196, 36)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = "お客様番号:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dm_eject
        '
        Me.dm_eject.CheckMark.CheckedHoverImage = CType(resources.GetObject("dm_eject.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.dm_eject.CheckMark.CheckedNormalImage = CType(resources.GetObject("dm_eject.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.dm_eject.CheckMark.CheckedPressedImage = CType(resources.GetObject("dm_eject.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.dm_eject.CheckMark.UncheckedHoverImage = CType(resources.GetObject("dm_eject.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.dm_eject.CheckMark.UncheckedNormalImage = CType(resources.GetObject("dm_eject.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.dm_eject.CheckMark.UncheckedPressedImage = CType(resources.GetObject("dm_eject.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.dm_eject.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.dm_eject.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dm_eject.Location = New System.Drawing.Point(564, 1066)
        Me.dm_eject.Name = "dm_eject"
        Me.dm_eject.Size = New System.Drawing.Size(187, 46)
        Me.dm_eject.TabIndex = 87
        Me.dm_eject.Text = "DM不要"
        Me.dm_eject.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(564, 932)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 21)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "メモ2:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'txt_cust_memo2
        '
        Me.txt_cust_memo2.GetNonFormatText = ""
        Me.txt_cust_memo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_memo2.Location = New System.Drawing.Point(564, 953)
        Me.txt_cust_memo2.MaxLength = 200
        Me.txt_cust_memo2.Multiline = True
        Me.txt_cust_memo2.Name = "txt_cust_memo2"
        Me.txt_cust_memo2.OriginalText = ""
        Me.txt_cust_memo2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_cust_memo2.Size = New System.Drawing.Size(409, 87)
        Me.txt_cust_memo2.TabIndex = 86
        Me.txt_cust_memo2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_priority_comment)
        Me.GroupBox1.Controls.Add(Me.cbo_priority)
        Me.GroupBox1.Location = New System.Drawing.Point(564, 677)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 125)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "重要度"
        Me.GroupBox1.Visible = False
        '
        'txt_priority_comment
        '
        Me.txt_priority_comment.GetNonFormatText = ""
        Me.txt_priority_comment.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_priority_comment.Location = New System.Drawing.Point(14, 57)
        Me.txt_priority_comment.MaxLength = 50
        Me.txt_priority_comment.Multiline = True
        Me.txt_priority_comment.Name = "txt_priority_comment"
        Me.txt_priority_comment.OriginalText = ""
        Me.txt_priority_comment.Size = New System.Drawing.Size(381, 56)
        Me.txt_priority_comment.TabIndex = 1
        '
        'cbo_priority
        '
        Me.cbo_priority.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_priority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_priority.FormattingEnabled = True
        Me.cbo_priority.Location = New System.Drawing.Point(14, 27)
        Me.cbo_priority.Name = "cbo_priority"
        Me.cbo_priority.Size = New System.Drawing.Size(273, 24)
        Me.cbo_priority.TabIndex = 0
        '
        'cbo_cust_bunrui
        '
        Me.cbo_cust_bunrui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_cust_bunrui.FormattingEnabled = True
        Me.cbo_cust_bunrui.Location = New System.Drawing.Point(654, 647)
        Me.cbo_cust_bunrui.Name = "cbo_cust_bunrui"
        Me.cbo_cust_bunrui.Size = New System.Drawing.Size(273, 24)
        Me.cbo_cust_bunrui.TabIndex = 83
        Me.cbo_cust_bunrui.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(547, 647)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 21)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "お客様分類:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Visible = False
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(564, 816)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 21)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "メモ1:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Visible = False
        '
        'txt_cust_memo
        '
        Me.txt_cust_memo.GetNonFormatText = ""
        Me.txt_cust_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_memo.Location = New System.Drawing.Point(564, 839)
        Me.txt_cust_memo.MaxLength = 200
        Me.txt_cust_memo.Multiline = True
        Me.txt_cust_memo.Name = "txt_cust_memo"
        Me.txt_cust_memo.OriginalText = ""
        Me.txt_cust_memo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_cust_memo.Size = New System.Drawing.Size(409, 87)
        Me.txt_cust_memo.TabIndex = 85
        Me.txt_cust_memo.Visible = False
        '
        'cbo_hasusyori_kbn
        '
        Me.cbo_hasusyori_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_hasusyori_kbn.FormattingEnabled = True
        Me.cbo_hasusyori_kbn.Location = New System.Drawing.Point(449, 729)
        Me.cbo_hasusyori_kbn.Name = "cbo_hasusyori_kbn"
        Me.cbo_hasusyori_kbn.Size = New System.Drawing.Size(91, 24)
        Me.cbo_hasusyori_kbn.TabIndex = 79
        Me.cbo_hasusyori_kbn.Visible = False
        '
        'lbl_hasusyori
        '
        Me.lbl_hasusyori.Location = New System.Drawing.Point(370, 730)
        Me.lbl_hasusyori.Name = "lbl_hasusyori"
        Me.lbl_hasusyori.Size = New System.Drawing.Size(82, 21)
        Me.lbl_hasusyori.TabIndex = 78
        Me.lbl_hasusyori.Text = "端数処理:"
        Me.lbl_hasusyori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_hasusyori.Visible = False
        '
        'cb_seikyu
        '
        Me.cb_seikyu.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu.Location = New System.Drawing.Point(12, 696)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(104, 25)
        Me.cb_seikyu.TabIndex = 82
        Me.cb_seikyu.TabStop = False
        Me.cb_seikyu.Text = "請求先検索"
        Me.cb_seikyu.UseVisualStyleBackColor = False
        Me.cb_seikyu.Visible = False
        '
        'ckb_seikyu_flg
        '
        Me.ckb_seikyu_flg.AutoSize = True
        Me.ckb_seikyu_flg.Location = New System.Drawing.Point(273, 730)
        Me.ckb_seikyu_flg.Name = "ckb_seikyu_flg"
        Me.ckb_seikyu_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_seikyu_flg.TabIndex = 76
        Me.ckb_seikyu_flg.Text = "請求先"
        Me.ckb_seikyu_flg.UseVisualStyleBackColor = True
        Me.ckb_seikyu_flg.Visible = False
        '
        'ckb_receive_flg
        '
        Me.ckb_receive_flg.AutoSize = True
        Me.ckb_receive_flg.Location = New System.Drawing.Point(196, 730)
        Me.ckb_receive_flg.Name = "ckb_receive_flg"
        Me.ckb_receive_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_receive_flg.TabIndex = 75
        Me.ckb_receive_flg.Text = "届け先"
        Me.ckb_receive_flg.UseVisualStyleBackColor = True
        Me.ckb_receive_flg.Visible = False
        '
        'ckb_send_flg
        '
        Me.ckb_send_flg.AutoSize = True
        Me.ckb_send_flg.Location = New System.Drawing.Point(119, 730)
        Me.ckb_send_flg.Name = "ckb_send_flg"
        Me.ckb_send_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_send_flg.TabIndex = 74
        Me.ckb_send_flg.Text = "依頼主"
        Me.ckb_send_flg.UseVisualStyleBackColor = True
        Me.ckb_send_flg.Visible = False
        '
        'lbl_kbn
        '
        Me.lbl_kbn.Location = New System.Drawing.Point(17, 730)
        Me.lbl_kbn.Name = "lbl_kbn"
        Me.lbl_kbn.Size = New System.Drawing.Size(104, 21)
        Me.lbl_kbn.TabIndex = 81
        Me.lbl_kbn.Text = "区分:"
        Me.lbl_kbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_kbn.Visible = False
        '
        'cbo_seikyu
        '
        Me.cbo_seikyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_seikyu.FormattingEnabled = True
        Me.cbo_seikyu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cbo_seikyu.Location = New System.Drawing.Point(119, 696)
        Me.cbo_seikyu.MaxLength = 50
        Me.cbo_seikyu.Name = "cbo_seikyu"
        Me.cbo_seikyu.Size = New System.Drawing.Size(421, 24)
        Me.cbo_seikyu.TabIndex = 73
        Me.cbo_seikyu.Visible = False
        '
        'lbl_ini_dentype
        '
        Me.lbl_ini_dentype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ini_dentype.Location = New System.Drawing.Point(119, 772)
        Me.lbl_ini_dentype.Name = "lbl_ini_dentype"
        Me.lbl_ini_dentype.Size = New System.Drawing.Size(421, 23)
        Me.lbl_ini_dentype.TabIndex = 77
        Me.lbl_ini_dentype.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_ini_dentype.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(17, 772)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 21)
        Me.Label14.TabIndex = 80
        Me.Label14.Text = "使用送り状:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Visible = False
        '
        'txt_Customer_tel2
        '
        Me.txt_Customer_tel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_tel2.GetNonFormatText = ""
        Me.txt_Customer_tel2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_tel2.Location = New System.Drawing.Point(213, 407)
        Me.txt_Customer_tel2.MaxLength = 15
        Me.txt_Customer_tel2.Name = "txt_Customer_tel2"
        Me.txt_Customer_tel2.OriginalText = ""
        Me.txt_Customer_tel2.Size = New System.Drawing.Size(221, 34)
        Me.txt_Customer_tel2.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 407)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(196, 36)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "その他連絡先:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_tellist
        '
        Me.cb_tellist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tellist.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tellist.Location = New System.Drawing.Point(894, 42)
        Me.cb_tellist.Name = "cb_tellist"
        Me.cb_tellist.Size = New System.Drawing.Size(32, 36)
        Me.cb_tellist.TabIndex = 66
        Me.cb_tellist.Text = "▼"
        Me.cb_tellist.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(344, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(418, 17)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "(住所1に地名の一部を入力してクリックして下さい)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(596, 159)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(281, 16)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "(送り状の枠線内に収まる目安です)"
        '
        'txt_Customer_keitai
        '
        Me.txt_Customer_keitai.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_keitai.GetNonFormatText = ""
        Me.txt_Customer_keitai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_keitai.Location = New System.Drawing.Point(705, 407)
        Me.txt_Customer_keitai.MaxLength = 15
        Me.txt_Customer_keitai.Name = "txt_Customer_keitai"
        Me.txt_Customer_keitai.OriginalText = ""
        Me.txt_Customer_keitai.Size = New System.Drawing.Size(221, 34)
        Me.txt_Customer_keitai.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(506, 405)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(196, 36)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "携帯番号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Customer_add1
        '
        Me.txt_Customer_add1.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_add1.GetNonFormatText = ""
        Me.txt_Customer_add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add1.Location = New System.Drawing.Point(213, 251)
        Me.txt_Customer_add1.MaxLength = 10
        Me.txt_Customer_add1.Name = "txt_Customer_add1"
        Me.txt_Customer_add1.OriginalText = ""
        Me.txt_Customer_add1.Size = New System.Drawing.Size(121, 34)
        Me.txt_Customer_add1.TabIndex = 6
        '
        'cb_gyakuhiki
        '
        Me.cb_gyakuhiki.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_gyakuhiki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_gyakuhiki.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_gyakuhiki.Location = New System.Drawing.Point(344, 249)
        Me.cb_gyakuhiki.Name = "cb_gyakuhiki"
        Me.cb_gyakuhiki.Size = New System.Drawing.Size(184, 36)
        Me.cb_gyakuhiki.TabIndex = 50
        Me.cb_gyakuhiki.TabStop = False
        Me.cb_gyakuhiki.Text = "逆引き検索"
        Me.cb_gyakuhiki.UseVisualStyleBackColor = False
        '
        'cb_zip
        '
        Me.cb_zip.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_zip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zip.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zip.Location = New System.Drawing.Point(15, 211)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(184, 36)
        Me.cb_zip.TabIndex = 49
        Me.cb_zip.TabStop = False
        Me.cb_zip.Text = "郵便番号検索"
        Me.cb_zip.UseVisualStyleBackColor = False
        '
        'cbo_keisyo
        '
        Me.cbo_keisyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_keisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_keisyo.FormattingEnabled = True
        Me.cbo_keisyo.Location = New System.Drawing.Point(213, 160)
        Me.cbo_keisyo.Name = "cbo_keisyo"
        Me.cbo_keisyo.Size = New System.Drawing.Size(121, 35)
        Me.cbo_keisyo.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 36)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "敬称:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_meisyo
        '
        Me.cb_meisyo.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_meisyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_meisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_meisyo.Location = New System.Drawing.Point(15, 43)
        Me.cb_meisyo.Name = "cb_meisyo"
        Me.cb_meisyo.Size = New System.Drawing.Size(184, 34)
        Me.cb_meisyo.TabIndex = 44
        Me.cb_meisyo.TabStop = False
        Me.cb_meisyo.Text = "名称検索"
        Me.cb_meisyo.UseVisualStyleBackColor = False
        '
        'cb_tel
        '
        Me.cb_tel.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_tel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tel.Location = New System.Drawing.Point(15, 4)
        Me.cb_tel.Name = "cb_tel"
        Me.cb_tel.Size = New System.Drawing.Size(184, 34)
        Me.cb_tel.TabIndex = 43
        Me.cb_tel.TabStop = False
        Me.cb_tel.Text = "電話番号検索"
        Me.cb_tel.UseVisualStyleBackColor = False
        '
        'txt_Customer_email
        '
        Me.txt_Customer_email.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_email.GetNonFormatText = ""
        Me.txt_Customer_email.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_email.Location = New System.Drawing.Point(213, 446)
        Me.txt_Customer_email.MaxLength = 50
        Me.txt_Customer_email.Name = "txt_Customer_email"
        Me.txt_Customer_email.OriginalText = ""
        Me.txt_Customer_email.Size = New System.Drawing.Size(713, 34)
        Me.txt_Customer_email.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 446)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(196, 36)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "e-mail:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 329)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 36)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "住所2:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 251)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(196, 36)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "県:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 290)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 36)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "住所1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Customer_zip
        '
        Me.txt_Customer_zip.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_zip.Location = New System.Drawing.Point(213, 212)
        Me.txt_Customer_zip.Mask = "000-0000"
        Me.txt_Customer_zip.Name = "txt_Customer_zip"
        Me.txt_Customer_zip.Size = New System.Drawing.Size(121, 34)
        Me.txt_Customer_zip.TabIndex = 5
        Me.txt_Customer_zip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txt_Customer_fax
        '
        Me.txt_Customer_fax.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_fax.GetNonFormatText = ""
        Me.txt_Customer_fax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_fax.Location = New System.Drawing.Point(213, 368)
        Me.txt_Customer_fax.MaxLength = 15
        Me.txt_Customer_fax.Name = "txt_Customer_fax"
        Me.txt_Customer_fax.OriginalText = ""
        Me.txt_Customer_fax.Size = New System.Drawing.Size(221, 34)
        Me.txt_Customer_fax.TabIndex = 9
        '
        'txt_Customer_tel
        '
        Me.txt_Customer_tel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txt_Customer_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_tel.GetNonFormatText = ""
        Me.txt_Customer_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_tel.Location = New System.Drawing.Point(213, 4)
        Me.txt_Customer_tel.MaxLength = 15
        Me.txt_Customer_tel.Name = "txt_Customer_tel"
        Me.txt_Customer_tel.OriginalText = ""
        Me.txt_Customer_tel.Size = New System.Drawing.Size(221, 34)
        Me.txt_Customer_tel.TabIndex = 0
        '
        'txt_Customer_kana
        '
        Me.txt_Customer_kana.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Customer_kana.GetNonFormatText = ""
        Me.txt_Customer_kana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt_Customer_kana.Location = New System.Drawing.Point(213, 82)
        Me.txt_Customer_kana.MaxLength = 50
        Me.txt_Customer_kana.Name = "txt_Customer_kana"
        Me.txt_Customer_kana.OriginalText = ""
        Me.txt_Customer_kana.Size = New System.Drawing.Size(713, 34)
        Me.txt_Customer_kana.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 368)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(196, 36)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "FAX番号:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(196, 36)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "お客様ｶﾅ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 36)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "様方/会社名:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_Customer_id
        '
        Me.cb_Customer_id.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_Customer_id.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_Customer_id.Location = New System.Drawing.Point(825, 4)
        Me.cb_Customer_id.Name = "cb_Customer_id"
        Me.cb_Customer_id.Size = New System.Drawing.Size(101, 34)
        Me.cb_Customer_id.TabIndex = 94
        Me.cb_Customer_id.TabStop = False
        Me.cb_Customer_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_Customer_id.UseVisualStyleBackColor = False
        Me.cb_Customer_id.Visible = False
        '
        'cm_meisyo
        '
        Me.cm_meisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_meisyo.Name = "cm_meisyo"
        Me.cm_meisyo.Size = New System.Drawing.Size(61, 4)
        '
        'PrefectureMenu
        '
        Me.PrefectureMenu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrefectureMenu.Name = "cm_meisyo"
        Me.PrefectureMenu.Size = New System.Drawing.Size(61, 4)
        '
        'cm_town
        '
        Me.cm_town.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_town.Name = "cm_meisyo"
        Me.cm_town.Size = New System.Drawing.Size(61, 4)
        '
        'cm_city
        '
        Me.cm_city.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_city.Name = "cm_meisyo"
        Me.cm_city.Size = New System.Drawing.Size(61, 4)
        '
        'Uct_cust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnl_main)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Uct_cust"
        Me.Size = New System.Drawing.Size(1024, 533)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
