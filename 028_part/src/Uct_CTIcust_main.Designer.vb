<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uct_CTIcust_main
    Inherits System.Windows.Forms.UserControl

    'UserControl は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uct_CTIcust_main))
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.txt_syaten = New ExTextBoxs.ExTextBox()
        Me.dm_eject = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.txt_Customer_tel2 = New ExTextBoxs.ExTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_cust_memo2 = New ExTextBoxs.ExTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_priority_comment = New ExTextBoxs.ExTextBox()
        Me.cbo_priority = New System.Windows.Forms.ComboBox()
        Me.cb_tellist = New System.Windows.Forms.Button()
        Me.txt_customer_name = New ExTextBoxs.ExTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_Customer_keitai = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_Customer_add1 = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_add3 = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_add2 = New ExTextBoxs.ExTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_Customer_id = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbo_hasusyori_kbn = New System.Windows.Forms.ComboBox()
        Me.lbl_hasusyori = New System.Windows.Forms.Label()
        Me.cb_seikyu = New System.Windows.Forms.Button()
        Me.ckb_seikyu_flg = New System.Windows.Forms.CheckBox()
        Me.ckb_receive_flg = New System.Windows.Forms.CheckBox()
        Me.ckb_send_flg = New System.Windows.Forms.CheckBox()
        Me.lbl_kbn = New System.Windows.Forms.Label()
        Me.cbo_seikyu = New System.Windows.Forms.ComboBox()
        Me.cb_gyakuhiki = New System.Windows.Forms.Button()
        Me.cb_zip = New System.Windows.Forms.Button()
        Me.cbo_cust_bunrui = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbo_keisyo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_meisyo = New System.Windows.Forms.Button()
        Me.cb_tel = New System.Windows.Forms.Button()
        Me.lbl_ini_dentype = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_Customer_email = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Customer_zip = New System.Windows.Forms.MaskedTextBox()
        Me.txt_Customer_fax = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_tel = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_name2 = New ExTextBoxs.ExTextBox()
        Me.txt_Customer_kana = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_cust_memo = New ExTextBoxs.ExTextBox()
        Me.cm_meisyo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_ken = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_town = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_city = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnl_main.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.txt_syaten)
        Me.pnl_main.Controls.Add(Me.dm_eject)
        Me.pnl_main.Controls.Add(Me.txt_Customer_tel2)
        Me.pnl_main.Controls.Add(Me.Label21)
        Me.pnl_main.Controls.Add(Me.Label5)
        Me.pnl_main.Controls.Add(Me.txt_cust_memo2)
        Me.pnl_main.Controls.Add(Me.GroupBox1)
        Me.pnl_main.Controls.Add(Me.cb_tellist)
        Me.pnl_main.Controls.Add(Me.txt_customer_name)
        Me.pnl_main.Controls.Add(Me.Label20)
        Me.pnl_main.Controls.Add(Me.Label19)
        Me.pnl_main.Controls.Add(Me.Label18)
        Me.pnl_main.Controls.Add(Me.Label17)
        Me.pnl_main.Controls.Add(Me.txt_Customer_keitai)
        Me.pnl_main.Controls.Add(Me.Label9)
        Me.pnl_main.Controls.Add(Me.Label16)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add1)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add3)
        Me.pnl_main.Controls.Add(Me.txt_Customer_add2)
        Me.pnl_main.Controls.Add(Me.Label12)
        Me.pnl_main.Controls.Add(Me.lbl_Customer_id)
        Me.pnl_main.Controls.Add(Me.Label15)
        Me.pnl_main.Controls.Add(Me.cbo_hasusyori_kbn)
        Me.pnl_main.Controls.Add(Me.lbl_hasusyori)
        Me.pnl_main.Controls.Add(Me.cb_seikyu)
        Me.pnl_main.Controls.Add(Me.ckb_seikyu_flg)
        Me.pnl_main.Controls.Add(Me.ckb_receive_flg)
        Me.pnl_main.Controls.Add(Me.ckb_send_flg)
        Me.pnl_main.Controls.Add(Me.lbl_kbn)
        Me.pnl_main.Controls.Add(Me.cbo_seikyu)
        Me.pnl_main.Controls.Add(Me.cb_gyakuhiki)
        Me.pnl_main.Controls.Add(Me.cb_zip)
        Me.pnl_main.Controls.Add(Me.cbo_cust_bunrui)
        Me.pnl_main.Controls.Add(Me.Label8)
        Me.pnl_main.Controls.Add(Me.cbo_keisyo)
        Me.pnl_main.Controls.Add(Me.Label6)
        Me.pnl_main.Controls.Add(Me.cb_meisyo)
        Me.pnl_main.Controls.Add(Me.cb_tel)
        Me.pnl_main.Controls.Add(Me.lbl_ini_dentype)
        Me.pnl_main.Controls.Add(Me.Label14)
        Me.pnl_main.Controls.Add(Me.Label13)
        Me.pnl_main.Controls.Add(Me.txt_Customer_email)
        Me.pnl_main.Controls.Add(Me.Label10)
        Me.pnl_main.Controls.Add(Me.Label7)
        Me.pnl_main.Controls.Add(Me.Label4)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Controls.Add(Me.txt_Customer_zip)
        Me.pnl_main.Controls.Add(Me.txt_Customer_fax)
        Me.pnl_main.Controls.Add(Me.txt_Customer_tel)
        Me.pnl_main.Controls.Add(Me.txt_Customer_name2)
        Me.pnl_main.Controls.Add(Me.txt_Customer_kana)
        Me.pnl_main.Controls.Add(Me.Label11)
        Me.pnl_main.Controls.Add(Me.Label3)
        Me.pnl_main.Controls.Add(Me.Label2)
        Me.pnl_main.Controls.Add(Me.txt_cust_memo)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(0, 0)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(1024, 553)
        Me.pnl_main.TabIndex = 0
        '
        'txt_syaten
        '
        Me.txt_syaten.BackColor = System.Drawing.SystemColors.Window
        Me.txt_syaten.GetNonFormatText = ""
        Me.txt_syaten.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syaten.Location = New System.Drawing.Point(473, 14)
        Me.txt_syaten.MaxLength = 6
        Me.txt_syaten.Name = "txt_syaten"
        Me.txt_syaten.OriginalText = ""
        Me.txt_syaten.Size = New System.Drawing.Size(60, 23)
        Me.txt_syaten.TabIndex = 72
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
        Me.dm_eject.Location = New System.Drawing.Point(572, 434)
        Me.dm_eject.Name = "dm_eject"
        Me.dm_eject.Size = New System.Drawing.Size(187, 46)
        Me.dm_eject.TabIndex = 22
        Me.dm_eject.Text = "DM不要"
        Me.dm_eject.UseVisualStyleBackColor = True
        '
        'txt_Customer_tel2
        '
        Me.txt_Customer_tel2.GetNonFormatText = ""
        Me.txt_Customer_tel2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_tel2.Location = New System.Drawing.Point(112, 312)
        Me.txt_Customer_tel2.MaxLength = 15
        Me.txt_Customer_tel2.Name = "txt_Customer_tel2"
        Me.txt_Customer_tel2.OriginalText = ""
        Me.txt_Customer_tel2.Size = New System.Drawing.Size(131, 23)
        Me.txt_Customer_tel2.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(0, 312)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 21)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "その他連絡先:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(572, 300)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 21)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "メモ2:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_cust_memo2
        '
        Me.txt_cust_memo2.GetNonFormatText = ""
        Me.txt_cust_memo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_memo2.Location = New System.Drawing.Point(572, 321)
        Me.txt_cust_memo2.MaxLength = 200
        Me.txt_cust_memo2.Multiline = True
        Me.txt_cust_memo2.Name = "txt_cust_memo2"
        Me.txt_cust_memo2.OriginalText = ""
        Me.txt_cust_memo2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_cust_memo2.Size = New System.Drawing.Size(409, 87)
        Me.txt_cust_memo2.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_priority_comment)
        Me.GroupBox1.Controls.Add(Me.cbo_priority)
        Me.GroupBox1.Location = New System.Drawing.Point(572, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 125)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "重要度"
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
        'cb_tellist
        '
        Me.cb_tellist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tellist.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tellist.Location = New System.Drawing.Point(505, 44)
        Me.cb_tellist.Name = "cb_tellist"
        Me.cb_tellist.Size = New System.Drawing.Size(28, 24)
        Me.cb_tellist.TabIndex = 66
        Me.cb_tellist.Text = "▼"
        Me.cb_tellist.UseVisualStyleBackColor = True
        '
        'txt_customer_name
        '
        Me.txt_customer_name.GetNonFormatText = ""
        Me.txt_customer_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_customer_name.Location = New System.Drawing.Point(112, 45)
        Me.txt_customer_name.MaxLength = 50
        Me.txt_customer_name.Name = "txt_customer_name"
        Me.txt_customer_name.OriginalText = ""
        Me.txt_customer_name.Size = New System.Drawing.Size(391, 23)
        Me.txt_customer_name.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(206, 184)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(329, 13)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "(住所1に地名の一部を入力してクリックして下さい)"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(328, 126)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(215, 13)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "(送り状の枠線内に収まる目安です)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Magenta
        Me.Label18.Location = New System.Drawing.Point(311, 211)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 16)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "↓"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Magenta
        Me.Label17.Location = New System.Drawing.Point(311, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 16)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "↑"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_Customer_keitai
        '
        Me.txt_Customer_keitai.GetNonFormatText = ""
        Me.txt_Customer_keitai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_keitai.Location = New System.Drawing.Point(402, 284)
        Me.txt_Customer_keitai.MaxLength = 15
        Me.txt_Customer_keitai.Name = "txt_Customer_keitai"
        Me.txt_Customer_keitai.OriginalText = ""
        Me.txt_Customer_keitai.Size = New System.Drawing.Size(131, 23)
        Me.txt_Customer_keitai.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(325, 284)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 23)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "携帯番号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Magenta
        Me.Label16.Location = New System.Drawing.Point(311, 280)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 16)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "↑"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_Customer_add1
        '
        Me.txt_Customer_add1.GetNonFormatText = ""
        Me.txt_Customer_add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add1.Location = New System.Drawing.Point(112, 200)
        Me.txt_Customer_add1.MaxLength = 10
        Me.txt_Customer_add1.Name = "txt_Customer_add1"
        Me.txt_Customer_add1.OriginalText = ""
        Me.txt_Customer_add1.Size = New System.Drawing.Size(88, 23)
        Me.txt_Customer_add1.TabIndex = 6
        '
        'txt_Customer_add3
        '
        Me.txt_Customer_add3.GetNonFormatText = ""
        Me.txt_Customer_add3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add3.Location = New System.Drawing.Point(112, 256)
        Me.txt_Customer_add3.MaxLength = 50
        Me.txt_Customer_add3.Name = "txt_Customer_add3"
        Me.txt_Customer_add3.OriginalText = ""
        Me.txt_Customer_add3.Size = New System.Drawing.Size(421, 23)
        Me.txt_Customer_add3.TabIndex = 8
        '
        'txt_Customer_add2
        '
        Me.txt_Customer_add2.GetNonFormatText = ""
        Me.txt_Customer_add2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_add2.Location = New System.Drawing.Point(112, 228)
        Me.txt_Customer_add2.MaxLength = 50
        Me.txt_Customer_add2.Name = "txt_Customer_add2"
        Me.txt_Customer_add2.OriginalText = ""
        Me.txt_Customer_add2.Size = New System.Drawing.Size(421, 23)
        Me.txt_Customer_add2.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Magenta
        Me.Label12.Location = New System.Drawing.Point(311, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 16)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "↓"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbl_Customer_id
        '
        Me.lbl_Customer_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Customer_id.Location = New System.Drawing.Point(474, 15)
        Me.lbl_Customer_id.Name = "lbl_Customer_id"
        Me.lbl_Customer_id.Size = New System.Drawing.Size(59, 21)
        Me.lbl_Customer_id.TabIndex = 58
        Me.lbl_Customer_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(373, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 21)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "お客様番号:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_hasusyori_kbn
        '
        Me.cbo_hasusyori_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_hasusyori_kbn.FormattingEnabled = True
        Me.cbo_hasusyori_kbn.Location = New System.Drawing.Point(442, 416)
        Me.cbo_hasusyori_kbn.Name = "cbo_hasusyori_kbn"
        Me.cbo_hasusyori_kbn.Size = New System.Drawing.Size(91, 24)
        Me.cbo_hasusyori_kbn.TabIndex = 17
        Me.cbo_hasusyori_kbn.Visible = False
        '
        'lbl_hasusyori
        '
        Me.lbl_hasusyori.Location = New System.Drawing.Point(363, 417)
        Me.lbl_hasusyori.Name = "lbl_hasusyori"
        Me.lbl_hasusyori.Size = New System.Drawing.Size(82, 21)
        Me.lbl_hasusyori.TabIndex = 17
        Me.lbl_hasusyori.Text = "端数処理:"
        Me.lbl_hasusyori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_hasusyori.Visible = False
        '
        'cb_seikyu
        '
        Me.cb_seikyu.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu.Location = New System.Drawing.Point(5, 383)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(104, 25)
        Me.cb_seikyu.TabIndex = 56
        Me.cb_seikyu.TabStop = False
        Me.cb_seikyu.Text = "請求先検索"
        Me.cb_seikyu.UseVisualStyleBackColor = False
        Me.cb_seikyu.Visible = False
        '
        'ckb_seikyu_flg
        '
        Me.ckb_seikyu_flg.AutoSize = True
        Me.ckb_seikyu_flg.Location = New System.Drawing.Point(266, 417)
        Me.ckb_seikyu_flg.Name = "ckb_seikyu_flg"
        Me.ckb_seikyu_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_seikyu_flg.TabIndex = 16
        Me.ckb_seikyu_flg.Text = "請求先"
        Me.ckb_seikyu_flg.UseVisualStyleBackColor = True
        Me.ckb_seikyu_flg.Visible = False
        '
        'ckb_receive_flg
        '
        Me.ckb_receive_flg.AutoSize = True
        Me.ckb_receive_flg.Location = New System.Drawing.Point(189, 417)
        Me.ckb_receive_flg.Name = "ckb_receive_flg"
        Me.ckb_receive_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_receive_flg.TabIndex = 15
        Me.ckb_receive_flg.Text = "届け先"
        Me.ckb_receive_flg.UseVisualStyleBackColor = True
        Me.ckb_receive_flg.Visible = False
        '
        'ckb_send_flg
        '
        Me.ckb_send_flg.AutoSize = True
        Me.ckb_send_flg.Checked = True
        Me.ckb_send_flg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckb_send_flg.Location = New System.Drawing.Point(112, 417)
        Me.ckb_send_flg.Name = "ckb_send_flg"
        Me.ckb_send_flg.Size = New System.Drawing.Size(75, 20)
        Me.ckb_send_flg.TabIndex = 14
        Me.ckb_send_flg.Text = "依頼主"
        Me.ckb_send_flg.UseVisualStyleBackColor = True
        Me.ckb_send_flg.Visible = False
        '
        'lbl_kbn
        '
        Me.lbl_kbn.Location = New System.Drawing.Point(10, 417)
        Me.lbl_kbn.Name = "lbl_kbn"
        Me.lbl_kbn.Size = New System.Drawing.Size(104, 21)
        Me.lbl_kbn.TabIndex = 52
        Me.lbl_kbn.Text = "区分:"
        Me.lbl_kbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_kbn.Visible = False
        '
        'cbo_seikyu
        '
        Me.cbo_seikyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_seikyu.FormattingEnabled = True
        Me.cbo_seikyu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cbo_seikyu.Location = New System.Drawing.Point(112, 383)
        Me.cbo_seikyu.MaxLength = 50
        Me.cbo_seikyu.Name = "cbo_seikyu"
        Me.cbo_seikyu.Size = New System.Drawing.Size(421, 24)
        Me.cbo_seikyu.TabIndex = 13
        Me.cbo_seikyu.Visible = False
        '
        'cb_gyakuhiki
        '
        Me.cb_gyakuhiki.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_gyakuhiki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_gyakuhiki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_gyakuhiki.Location = New System.Drawing.Point(206, 198)
        Me.cb_gyakuhiki.Name = "cb_gyakuhiki"
        Me.cb_gyakuhiki.Size = New System.Drawing.Size(104, 25)
        Me.cb_gyakuhiki.TabIndex = 50
        Me.cb_gyakuhiki.TabStop = False
        Me.cb_gyakuhiki.Text = "逆引き検索"
        Me.cb_gyakuhiki.UseVisualStyleBackColor = False
        '
        'cb_zip
        '
        Me.cb_zip.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_zip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zip.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zip.Location = New System.Drawing.Point(5, 170)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(104, 25)
        Me.cb_zip.TabIndex = 49
        Me.cb_zip.TabStop = False
        Me.cb_zip.Text = "郵便番号検索"
        Me.cb_zip.UseVisualStyleBackColor = False
        '
        'cbo_cust_bunrui
        '
        Me.cbo_cust_bunrui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_cust_bunrui.FormattingEnabled = True
        Me.cbo_cust_bunrui.Location = New System.Drawing.Point(662, 15)
        Me.cbo_cust_bunrui.Name = "cbo_cust_bunrui"
        Me.cbo_cust_bunrui.Size = New System.Drawing.Size(273, 24)
        Me.cbo_cust_bunrui.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(555, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 21)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "お客様分類:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_keisyo
        '
        Me.cbo_keisyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_keisyo.FormattingEnabled = True
        Me.cbo_keisyo.Location = New System.Drawing.Point(112, 127)
        Me.cbo_keisyo.Name = "cbo_keisyo"
        Me.cbo_keisyo.Size = New System.Drawing.Size(63, 24)
        Me.cbo_keisyo.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 21)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "敬称:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_meisyo
        '
        Me.cb_meisyo.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_meisyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_meisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_meisyo.Location = New System.Drawing.Point(5, 43)
        Me.cb_meisyo.Name = "cb_meisyo"
        Me.cb_meisyo.Size = New System.Drawing.Size(104, 25)
        Me.cb_meisyo.TabIndex = 44
        Me.cb_meisyo.TabStop = False
        Me.cb_meisyo.Text = "名称検索"
        Me.cb_meisyo.UseVisualStyleBackColor = False
        '
        'cb_tel
        '
        Me.cb_tel.BackColor = System.Drawing.Color.SkyBlue
        Me.cb_tel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tel.Location = New System.Drawing.Point(5, 14)
        Me.cb_tel.Name = "cb_tel"
        Me.cb_tel.Size = New System.Drawing.Size(104, 25)
        Me.cb_tel.TabIndex = 43
        Me.cb_tel.TabStop = False
        Me.cb_tel.Text = "電話番号検索"
        Me.cb_tel.UseVisualStyleBackColor = False
        '
        'lbl_ini_dentype
        '
        Me.lbl_ini_dentype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ini_dentype.Location = New System.Drawing.Point(112, 459)
        Me.lbl_ini_dentype.Name = "lbl_ini_dentype"
        Me.lbl_ini_dentype.Size = New System.Drawing.Size(421, 23)
        Me.lbl_ini_dentype.TabIndex = 17
        Me.lbl_ini_dentype.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_ini_dentype.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 459)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 21)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "使用送り状:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(572, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 21)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "メモ1:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Customer_email
        '
        Me.txt_Customer_email.GetNonFormatText = ""
        Me.txt_Customer_email.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_email.Location = New System.Drawing.Point(112, 341)
        Me.txt_Customer_email.MaxLength = 50
        Me.txt_Customer_email.Name = "txt_Customer_email"
        Me.txt_Customer_email.OriginalText = ""
        Me.txt_Customer_email.Size = New System.Drawing.Size(421, 23)
        Me.txt_Customer_email.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 341)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 21)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "e-mail:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 21)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "住所2:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 21)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "県:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "住所1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Customer_zip
        '
        Me.txt_Customer_zip.Location = New System.Drawing.Point(112, 171)
        Me.txt_Customer_zip.Mask = "000-0000"
        Me.txt_Customer_zip.Name = "txt_Customer_zip"
        Me.txt_Customer_zip.Size = New System.Drawing.Size(72, 23)
        Me.txt_Customer_zip.TabIndex = 5
        Me.txt_Customer_zip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txt_Customer_fax
        '
        Me.txt_Customer_fax.GetNonFormatText = ""
        Me.txt_Customer_fax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_fax.Location = New System.Drawing.Point(112, 284)
        Me.txt_Customer_fax.MaxLength = 15
        Me.txt_Customer_fax.Name = "txt_Customer_fax"
        Me.txt_Customer_fax.OriginalText = ""
        Me.txt_Customer_fax.Size = New System.Drawing.Size(131, 23)
        Me.txt_Customer_fax.TabIndex = 9
        '
        'txt_Customer_tel
        '
        Me.txt_Customer_tel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txt_Customer_tel.GetNonFormatText = ""
        Me.txt_Customer_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Customer_tel.Location = New System.Drawing.Point(112, 15)
        Me.txt_Customer_tel.MaxLength = 15
        Me.txt_Customer_tel.Name = "txt_Customer_tel"
        Me.txt_Customer_tel.OriginalText = ""
        Me.txt_Customer_tel.Size = New System.Drawing.Size(131, 23)
        Me.txt_Customer_tel.TabIndex = 0
        '
        'txt_Customer_name2
        '
        Me.txt_Customer_name2.GetNonFormatText = ""
        Me.txt_Customer_name2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Customer_name2.Location = New System.Drawing.Point(112, 100)
        Me.txt_Customer_name2.MaxLength = 50
        Me.txt_Customer_name2.Name = "txt_Customer_name2"
        Me.txt_Customer_name2.OriginalText = ""
        Me.txt_Customer_name2.Size = New System.Drawing.Size(421, 23)
        Me.txt_Customer_name2.TabIndex = 3
        '
        'txt_Customer_kana
        '
        Me.txt_Customer_kana.GetNonFormatText = ""
        Me.txt_Customer_kana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt_Customer_kana.Location = New System.Drawing.Point(112, 72)
        Me.txt_Customer_kana.MaxLength = 50
        Me.txt_Customer_kana.Name = "txt_Customer_kana"
        Me.txt_Customer_kana.OriginalText = ""
        Me.txt_Customer_kana.Size = New System.Drawing.Size(421, 23)
        Me.txt_Customer_kana.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 284)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 21)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "FAX番号:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "お客様ｶﾅ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 21)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "様方/会社名:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_cust_memo
        '
        Me.txt_cust_memo.GetNonFormatText = ""
        Me.txt_cust_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_memo.Location = New System.Drawing.Point(572, 207)
        Me.txt_cust_memo.MaxLength = 200
        Me.txt_cust_memo.Multiline = True
        Me.txt_cust_memo.Name = "txt_cust_memo"
        Me.txt_cust_memo.OriginalText = ""
        Me.txt_cust_memo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_cust_memo.Size = New System.Drawing.Size(409, 87)
        Me.txt_cust_memo.TabIndex = 20
        '
        'cm_meisyo
        '
        Me.cm_meisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_meisyo.Name = "cm_meisyo"
        Me.cm_meisyo.Size = New System.Drawing.Size(61, 4)
        '
        'cm_ken
        '
        Me.cm_ken.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_ken.Name = "cm_meisyo"
        Me.cm_ken.Size = New System.Drawing.Size(61, 4)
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
        'Uct_CTIcust_main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnl_main)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Uct_CTIcust_main"
        Me.Size = New System.Drawing.Size(1024, 553)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_main As System.Windows.Forms.Panel
    Friend WithEvents lbl_ini_dentype As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_Customer_email As ExTextBoxs.ExTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Customer_keitai As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Customer_add1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Customer_zip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_Customer_fax As ExTextBoxs.ExTextBox
    Public WithEvents txt_Customer_tel As ExTextBoxs.ExTextBox
    Friend WithEvents txt_Customer_add3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_Customer_add2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_Customer_name2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_Customer_kana As ExTextBoxs.ExTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_tel As System.Windows.Forms.Button
    Friend WithEvents cb_meisyo As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_gyakuhiki As System.Windows.Forms.Button
    Friend WithEvents cb_zip As System.Windows.Forms.Button
    Friend WithEvents cbo_cust_bunrui As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbo_keisyo As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_seikyu As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_seikyu_flg As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_receive_flg As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_send_flg As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_kbn As System.Windows.Forms.Label
    Friend WithEvents cb_seikyu As System.Windows.Forms.Button
    Friend WithEvents cbo_hasusyori_kbn As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_hasusyori As System.Windows.Forms.Label
    Friend WithEvents lbl_Customer_id As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cb_tellist As System.Windows.Forms.Button
    Friend WithEvents txt_customer_name As ExTextBoxs.ExTextBox
    Friend WithEvents cm_meisyo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txt_cust_memo As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_priority As System.Windows.Forms.ComboBox
    Friend WithEvents txt_priority_comment As ExTextBoxs.ExTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_cust_memo2 As ExTextBoxs.ExTextBox
    Friend WithEvents cm_ken As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cm_town As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cm_city As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txt_Customer_tel2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dm_eject As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents txt_syaten As ExTextBoxs.ExTextBox

End Class
