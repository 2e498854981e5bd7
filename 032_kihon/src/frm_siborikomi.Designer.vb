<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_siborikomi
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ckxlb_cust_bunrui2 = New System.Windows.Forms.CheckedListBox()
        Me.gb_tag = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbo_tag3 = New System.Windows.Forms.ComboBox()
        Me.cbo_tag2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_tag1 = New System.Windows.Forms.ComboBox()
        Me.chk_tag3 = New System.Windows.Forms.CheckBox()
        Me.chk_tag2 = New System.Windows.Forms.CheckBox()
        Me.chk_tag1 = New System.Windows.Forms.CheckBox()
        Me.gb_buy1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_buy_amount = New ExTextBoxs.ExTextBox()
        Me.txt_buy_su = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb_buy2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cb_calendar_kijun = New System.Windows.Forms.Button()
        Me.cbo_buy_kbn = New System.Windows.Forms.ComboBox()
        Me.txt_kijun = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_years = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckxlb_syohin = New System.Windows.Forms.CheckedListBox()
        Me.gb_syo = New System.Windows.Forms.GroupBox()
        Me.rb_syo_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_syo_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_syohin = New System.Windows.Forms.RadioButton()
        Me.gb_dt = New System.Windows.Forms.GroupBox()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.rb_hassou_dt = New System.Windows.Forms.RadioButton()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.rb_uke_dt = New System.Windows.Forms.RadioButton()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.rb_dt_nasi = New System.Windows.Forms.RadioButton()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.chk_family = New System.Windows.Forms.CheckBox()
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
        Me.gb_cust_kbn = New System.Windows.Forms.GroupBox()
        Me.rb_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.ckxlb_cust_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_syo_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_priority = New System.Windows.Forms.CheckedListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gb_tag.SuspendLayout()
        Me.gb_buy1.SuspendLayout()
        Me.gb_buy2.SuspendLayout()
        Me.gb_syo.SuspendLayout()
        Me.gb_dt.SuspendLayout()
        Me.pnl_cust_joken.SuspendLayout()
        Me.gb_cust_kbn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(770, 606)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ckxlb_cust_bunrui2)
        Me.Panel1.Controls.Add(Me.gb_tag)
        Me.Panel1.Controls.Add(Me.gb_buy1)
        Me.Panel1.Controls.Add(Me.gb_buy2)
        Me.Panel1.Controls.Add(Me.ckxlb_syohin)
        Me.Panel1.Controls.Add(Me.gb_syo)
        Me.Panel1.Controls.Add(Me.gb_dt)
        Me.Panel1.Controls.Add(Me.chk_family)
        Me.Panel1.Controls.Add(Me.pnl_cust_joken)
        Me.Panel1.Controls.Add(Me.gb_cust_kbn)
        Me.Panel1.Controls.Add(Me.txt_con)
        Me.Panel1.Controls.Add(Me.ckxlb_cust_bunrui)
        Me.Panel1.Controls.Add(Me.ckxlb_syo_bunrui)
        Me.Panel1.Controls.Add(Me.ckxlb_priority)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 539)
        Me.Panel1.TabIndex = 0
        '
        'ckxlb_cust_bunrui2
        '
        Me.ckxlb_cust_bunrui2.CheckOnClick = True
        Me.ckxlb_cust_bunrui2.FormattingEnabled = True
        Me.ckxlb_cust_bunrui2.HorizontalScrollbar = True
        Me.ckxlb_cust_bunrui2.Location = New System.Drawing.Point(448, 6)
        Me.ckxlb_cust_bunrui2.Name = "ckxlb_cust_bunrui2"
        Me.ckxlb_cust_bunrui2.ScrollAlwaysVisible = True
        Me.ckxlb_cust_bunrui2.Size = New System.Drawing.Size(248, 202)
        Me.ckxlb_cust_bunrui2.TabIndex = 13
        Me.ckxlb_cust_bunrui2.TabStop = False
        '
        'gb_tag
        '
        Me.gb_tag.Controls.Add(Me.Label8)
        Me.gb_tag.Controls.Add(Me.Label7)
        Me.gb_tag.Controls.Add(Me.cbo_tag3)
        Me.gb_tag.Controls.Add(Me.cbo_tag2)
        Me.gb_tag.Controls.Add(Me.Label5)
        Me.gb_tag.Controls.Add(Me.cbo_tag1)
        Me.gb_tag.Controls.Add(Me.chk_tag3)
        Me.gb_tag.Controls.Add(Me.chk_tag2)
        Me.gb_tag.Controls.Add(Me.chk_tag1)
        Me.gb_tag.Location = New System.Drawing.Point(2, 428)
        Me.gb_tag.Name = "gb_tag"
        Me.gb_tag.Size = New System.Drawing.Size(413, 108)
        Me.gb_tag.TabIndex = 11
        Me.gb_tag.TabStop = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(241, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 24)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "お客様を対象とする"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(241, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 24)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "お客様を対象とする"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_tag3
        '
        Me.cbo_tag3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_tag3.FormattingEnabled = True
        Me.cbo_tag3.Items.AddRange(New Object() {"ない", "ある"})
        Me.cbo_tag3.Location = New System.Drawing.Point(177, 77)
        Me.cbo_tag3.Name = "cbo_tag3"
        Me.cbo_tag3.Size = New System.Drawing.Size(64, 24)
        Me.cbo_tag3.TabIndex = 5
        '
        'cbo_tag2
        '
        Me.cbo_tag2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_tag2.FormattingEnabled = True
        Me.cbo_tag2.Items.AddRange(New Object() {"ない", "ある"})
        Me.cbo_tag2.Location = New System.Drawing.Point(177, 46)
        Me.cbo_tag2.Name = "cbo_tag2"
        Me.cbo_tag2.Size = New System.Drawing.Size(64, 24)
        Me.cbo_tag2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(241, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 24)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "お客様を対象とする"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbo_tag1
        '
        Me.cbo_tag1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_tag1.FormattingEnabled = True
        Me.cbo_tag1.Items.AddRange(New Object() {"ない", "ある"})
        Me.cbo_tag1.Location = New System.Drawing.Point(177, 15)
        Me.cbo_tag1.Name = "cbo_tag1"
        Me.cbo_tag1.Size = New System.Drawing.Size(64, 24)
        Me.cbo_tag1.TabIndex = 1
        '
        'chk_tag3
        '
        Me.chk_tag3.Location = New System.Drawing.Point(15, 77)
        Me.chk_tag3.Name = "chk_tag3"
        Me.chk_tag3.Size = New System.Drawing.Size(163, 24)
        Me.chk_tag3.TabIndex = 4
        Me.chk_tag3.Text = "付箋3にチェックが"
        Me.chk_tag3.UseVisualStyleBackColor = True
        '
        'chk_tag2
        '
        Me.chk_tag2.Location = New System.Drawing.Point(15, 46)
        Me.chk_tag2.Name = "chk_tag2"
        Me.chk_tag2.Size = New System.Drawing.Size(163, 24)
        Me.chk_tag2.TabIndex = 2
        Me.chk_tag2.Text = "付箋2にチェックが"
        Me.chk_tag2.UseVisualStyleBackColor = True
        '
        'chk_tag1
        '
        Me.chk_tag1.Location = New System.Drawing.Point(15, 15)
        Me.chk_tag1.Name = "chk_tag1"
        Me.chk_tag1.Size = New System.Drawing.Size(163, 24)
        Me.chk_tag1.TabIndex = 0
        Me.chk_tag1.Text = "付箋1にチェックが"
        Me.chk_tag1.UseVisualStyleBackColor = True
        '
        'gb_buy1
        '
        Me.gb_buy1.Controls.Add(Me.Label2)
        Me.gb_buy1.Controls.Add(Me.txt_buy_amount)
        Me.gb_buy1.Controls.Add(Me.txt_buy_su)
        Me.gb_buy1.Controls.Add(Me.Label1)
        Me.gb_buy1.Location = New System.Drawing.Point(2, 298)
        Me.gb_buy1.Name = "gb_buy1"
        Me.gb_buy1.Size = New System.Drawing.Size(413, 46)
        Me.gb_buy1.TabIndex = 9
        Me.gb_buy1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(211, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 23)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "購入金額:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_buy_amount
        '
        Me.txt_buy_amount.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_buy_amount.Format = "#,###"
        Me.txt_buy_amount.GetNonFormatText = ""
        Me.txt_buy_amount.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_buy_amount.Location = New System.Drawing.Point(297, 16)
        Me.txt_buy_amount.MaxLength = 9
        Me.txt_buy_amount.Name = "txt_buy_amount"
        Me.txt_buy_amount.OriginalBackColor = System.Drawing.Color.White
        Me.txt_buy_amount.OriginalText = ""
        Me.txt_buy_amount.Size = New System.Drawing.Size(96, 23)
        Me.txt_buy_amount.TabIndex = 2
        Me.txt_buy_amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_buy_su
        '
        Me.txt_buy_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_buy_su.Format = "#,###"
        Me.txt_buy_su.GetNonFormatText = ""
        Me.txt_buy_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_buy_su.Location = New System.Drawing.Point(97, 16)
        Me.txt_buy_su.MaxLength = 9
        Me.txt_buy_su.Name = "txt_buy_su"
        Me.txt_buy_su.OriginalBackColor = System.Drawing.Color.White
        Me.txt_buy_su.OriginalText = ""
        Me.txt_buy_su.Size = New System.Drawing.Size(96, 23)
        Me.txt_buy_su.TabIndex = 0
        Me.txt_buy_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "購入回数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gb_buy2
        '
        Me.gb_buy2.Controls.Add(Me.Label9)
        Me.gb_buy2.Controls.Add(Me.cb_calendar_kijun)
        Me.gb_buy2.Controls.Add(Me.cbo_buy_kbn)
        Me.gb_buy2.Controls.Add(Me.txt_kijun)
        Me.gb_buy2.Controls.Add(Me.Label6)
        Me.gb_buy2.Controls.Add(Me.Label3)
        Me.gb_buy2.Controls.Add(Me.txt_years)
        Me.gb_buy2.Controls.Add(Me.Label4)
        Me.gb_buy2.Location = New System.Drawing.Point(2, 342)
        Me.gb_buy2.Name = "gb_buy2"
        Me.gb_buy2.Size = New System.Drawing.Size(413, 76)
        Me.gb_buy2.TabIndex = 10
        Me.gb_buy2.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(251, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 23)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "年間に"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cbo_buy_kbn.Size = New System.Drawing.Size(64, 24)
        Me.cbo_buy_kbn.TabIndex = 2
        '
        'txt_kijun
        '
        Me.txt_kijun.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_kijun.Format = "yyyy/MM/dd"
        Me.txt_kijun.GetNonFormatText = ""
        Me.txt_kijun.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kijun.Location = New System.Drawing.Point(16, 16)
        Me.txt_kijun.MaxLength = 8
        Me.txt_kijun.Name = "txt_kijun"
        Me.txt_kijun.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kijun.OriginalText = ""
        Me.txt_kijun.Size = New System.Drawing.Size(88, 23)
        Me.txt_kijun.TabIndex = 0
        Me.txt_kijun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 23)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "注文が"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(134, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 23)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "お客様を対象とする"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_years
        '
        Me.txt_years.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_years.Format = "##"
        Me.txt_years.GetNonFormatText = ""
        Me.txt_years.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_years.Location = New System.Drawing.Point(222, 16)
        Me.txt_years.MaxLength = 2
        Me.txt_years.Name = "txt_years"
        Me.txt_years.OriginalBackColor = System.Drawing.Color.White
        Me.txt_years.OriginalText = ""
        Me.txt_years.Size = New System.Drawing.Size(25, 23)
        Me.txt_years.TabIndex = 1
        Me.txt_years.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(132, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "より、過去"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckxlb_syohin
        '
        Me.ckxlb_syohin.CheckOnClick = True
        Me.ckxlb_syohin.FormattingEnabled = True
        Me.ckxlb_syohin.HorizontalScrollbar = True
        Me.ckxlb_syohin.Location = New System.Drawing.Point(448, 225)
        Me.ckxlb_syohin.Name = "ckxlb_syohin"
        Me.ckxlb_syohin.ScrollAlwaysVisible = True
        Me.ckxlb_syohin.Size = New System.Drawing.Size(248, 310)
        Me.ckxlb_syohin.TabIndex = 8
        Me.ckxlb_syohin.TabStop = False
        '
        'gb_syo
        '
        Me.gb_syo.Controls.Add(Me.rb_syo_nasi)
        Me.gb_syo.Controls.Add(Me.rb_syo_bunrui)
        Me.gb_syo.Controls.Add(Me.rb_syohin)
        Me.gb_syo.Location = New System.Drawing.Point(2, 243)
        Me.gb_syo.Name = "gb_syo"
        Me.gb_syo.Size = New System.Drawing.Size(413, 40)
        Me.gb_syo.TabIndex = 6
        Me.gb_syo.TabStop = False
        '
        'rb_syo_nasi
        '
        Me.rb_syo_nasi.AutoSize = True
        Me.rb_syo_nasi.Checked = True
        Me.rb_syo_nasi.Location = New System.Drawing.Point(16, 14)
        Me.rb_syo_nasi.Name = "rb_syo_nasi"
        Me.rb_syo_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_syo_nasi.TabIndex = 0
        Me.rb_syo_nasi.TabStop = True
        Me.rb_syo_nasi.Text = "指定なし"
        Me.rb_syo_nasi.UseVisualStyleBackColor = True
        '
        'rb_syo_bunrui
        '
        Me.rb_syo_bunrui.AutoSize = True
        Me.rb_syo_bunrui.Location = New System.Drawing.Point(237, 14)
        Me.rb_syo_bunrui.Name = "rb_syo_bunrui"
        Me.rb_syo_bunrui.Size = New System.Drawing.Size(90, 20)
        Me.rb_syo_bunrui.TabIndex = 2
        Me.rb_syo_bunrui.Text = "商品分類"
        Me.rb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Location = New System.Drawing.Point(126, 14)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 1
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
        '
        'gb_dt
        '
        Me.gb_dt.Controls.Add(Me.cb_calendar_e)
        Me.gb_dt.Controls.Add(Me.rb_hassou_dt)
        Me.gb_dt.Controls.Add(Me.txt_dte)
        Me.gb_dt.Controls.Add(Me.rb_uke_dt)
        Me.gb_dt.Controls.Add(Me.cb_calendar_s)
        Me.gb_dt.Controls.Add(Me.rb_dt_nasi)
        Me.gb_dt.Controls.Add(Me.lbl_dt_kara)
        Me.gb_dt.Controls.Add(Me.txt_dts)
        Me.gb_dt.Location = New System.Drawing.Point(2, 158)
        Me.gb_dt.Name = "gb_dt"
        Me.gb_dt.Size = New System.Drawing.Size(413, 69)
        Me.gb_dt.TabIndex = 5
        Me.gb_dt.TabStop = False
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(257, 38)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 6
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'rb_hassou_dt
        '
        Me.rb_hassou_dt.AutoSize = True
        Me.rb_hassou_dt.Location = New System.Drawing.Point(237, 14)
        Me.rb_hassou_dt.Name = "rb_hassou_dt"
        Me.rb_hassou_dt.Size = New System.Drawing.Size(74, 20)
        Me.rb_hassou_dt.TabIndex = 2
        Me.rb_hassou_dt.Text = "発送日"
        Me.rb_hassou_dt.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(169, 38)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 5
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_uke_dt
        '
        Me.rb_uke_dt.AutoSize = True
        Me.rb_uke_dt.Location = New System.Drawing.Point(126, 14)
        Me.rb_uke_dt.Name = "rb_uke_dt"
        Me.rb_uke_dt.Size = New System.Drawing.Size(74, 20)
        Me.rb_uke_dt.TabIndex = 1
        Me.rb_uke_dt.Text = "受付日"
        Me.rb_uke_dt.UseVisualStyleBackColor = True
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(104, 38)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 4
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'rb_dt_nasi
        '
        Me.rb_dt_nasi.AutoSize = True
        Me.rb_dt_nasi.Checked = True
        Me.rb_dt_nasi.Location = New System.Drawing.Point(16, 14)
        Me.rb_dt_nasi.Name = "rb_dt_nasi"
        Me.rb_dt_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_dt_nasi.TabIndex = 0
        Me.rb_dt_nasi.TabStop = True
        Me.rb_dt_nasi.Text = "指定なし"
        Me.rb_dt_nasi.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(135, 40)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 29
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(16, 38)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 3
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_family
        '
        Me.chk_family.AutoSize = True
        Me.chk_family.Location = New System.Drawing.Point(18, 131)
        Me.chk_family.Name = "chk_family"
        Me.chk_family.Size = New System.Drawing.Size(139, 20)
        Me.chk_family.TabIndex = 4
        Me.chk_family.Text = "家族単位で表示"
        Me.chk_family.UseVisualStyleBackColor = True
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
        Me.pnl_cust_joken.Location = New System.Drawing.Point(2, 46)
        Me.pnl_cust_joken.Name = "pnl_cust_joken"
        Me.pnl_cust_joken.Size = New System.Drawing.Size(444, 76)
        Me.pnl_cust_joken.TabIndex = 1
        '
        'rb_bunrui2
        '
        Me.rb_bunrui2.AutoSize = True
        Me.rb_bunrui2.Location = New System.Drawing.Point(16, 53)
        Me.rb_bunrui2.Name = "rb_bunrui2"
        Me.rb_bunrui2.Size = New System.Drawing.Size(114, 20)
        Me.rb_bunrui2.TabIndex = 6
        Me.rb_bunrui2.Text = "お客様分類2"
        Me.rb_bunrui2.UseVisualStyleBackColor = True
        '
        'rb_priority
        '
        Me.rb_priority.AutoSize = True
        Me.rb_priority.Location = New System.Drawing.Point(284, 53)
        Me.rb_priority.Name = "rb_priority"
        Me.rb_priority.Size = New System.Drawing.Size(74, 20)
        Me.rb_priority.TabIndex = 8
        Me.rb_priority.Text = "重要度"
        Me.rb_priority.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.AutoSize = True
        Me.rb_tel.Location = New System.Drawing.Point(16, 28)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(90, 20)
        Me.rb_tel.TabIndex = 3
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_memo
        '
        Me.rb_memo.AutoSize = True
        Me.rb_memo.Location = New System.Drawing.Point(150, 53)
        Me.rb_memo.Name = "rb_memo"
        Me.rb_memo.Size = New System.Drawing.Size(58, 20)
        Me.rb_memo.TabIndex = 7
        Me.rb_memo.Text = "メモ"
        Me.rb_memo.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.AutoSize = True
        Me.rb_name.Location = New System.Drawing.Point(284, 3)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(58, 20)
        Me.rb_name.TabIndex = 2
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(16, 3)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.AutoSize = True
        Me.rb_add.Location = New System.Drawing.Point(150, 28)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(58, 20)
        Me.rb_add.TabIndex = 4
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_bunrui
        '
        Me.rb_bunrui.AutoSize = True
        Me.rb_bunrui.Location = New System.Drawing.Point(284, 28)
        Me.rb_bunrui.Name = "rb_bunrui"
        Me.rb_bunrui.Size = New System.Drawing.Size(114, 20)
        Me.rb_bunrui.TabIndex = 5
        Me.rb_bunrui.Text = "お客様分類1"
        Me.rb_bunrui.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(150, 3)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(42, 20)
        Me.rb_kana.TabIndex = 1
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'gb_cust_kbn
        '
        Me.gb_cust_kbn.Controls.Add(Me.rb_nasi)
        Me.gb_cust_kbn.Controls.Add(Me.rb_irai)
        Me.gb_cust_kbn.Controls.Add(Me.rb_todoke)
        Me.gb_cust_kbn.Controls.Add(Me.rb_seikyu)
        Me.gb_cust_kbn.Location = New System.Drawing.Point(2, -1)
        Me.gb_cust_kbn.Name = "gb_cust_kbn"
        Me.gb_cust_kbn.Size = New System.Drawing.Size(438, 41)
        Me.gb_cust_kbn.TabIndex = 0
        Me.gb_cust_kbn.TabStop = False
        '
        'rb_nasi
        '
        Me.rb_nasi.AutoSize = True
        Me.rb_nasi.Checked = True
        Me.rb_nasi.Location = New System.Drawing.Point(16, 15)
        Me.rb_nasi.Name = "rb_nasi"
        Me.rb_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_nasi.TabIndex = 0
        Me.rb_nasi.TabStop = True
        Me.rb_nasi.Text = "指定なし"
        Me.rb_nasi.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.Location = New System.Drawing.Point(126, 15)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(90, 20)
        Me.rb_irai.TabIndex = 1
        Me.rb_irai.Text = "依頼主"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'rb_todoke
        '
        Me.rb_todoke.Location = New System.Drawing.Point(237, 15)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(90, 20)
        Me.rb_todoke.TabIndex = 2
        Me.rb_todoke.Text = "届け先"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_seikyu
        '
        Me.rb_seikyu.Location = New System.Drawing.Point(348, 15)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(84, 20)
        Me.rb_seikyu.TabIndex = 3
        Me.rb_seikyu.Text = "請求先"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(448, 46)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 23)
        Me.txt_con.TabIndex = 2
        '
        'ckxlb_cust_bunrui
        '
        Me.ckxlb_cust_bunrui.CheckOnClick = True
        Me.ckxlb_cust_bunrui.FormattingEnabled = True
        Me.ckxlb_cust_bunrui.HorizontalScrollbar = True
        Me.ckxlb_cust_bunrui.Location = New System.Drawing.Point(448, 6)
        Me.ckxlb_cust_bunrui.Name = "ckxlb_cust_bunrui"
        Me.ckxlb_cust_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_cust_bunrui.Size = New System.Drawing.Size(248, 202)
        Me.ckxlb_cust_bunrui.TabIndex = 3
        Me.ckxlb_cust_bunrui.TabStop = False
        '
        'ckxlb_syo_bunrui
        '
        Me.ckxlb_syo_bunrui.CheckOnClick = True
        Me.ckxlb_syo_bunrui.FormattingEnabled = True
        Me.ckxlb_syo_bunrui.HorizontalScrollbar = True
        Me.ckxlb_syo_bunrui.Location = New System.Drawing.Point(448, 225)
        Me.ckxlb_syo_bunrui.Name = "ckxlb_syo_bunrui"
        Me.ckxlb_syo_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_syo_bunrui.Size = New System.Drawing.Size(248, 310)
        Me.ckxlb_syo_bunrui.TabIndex = 7
        Me.ckxlb_syo_bunrui.TabStop = False
        '
        'ckxlb_priority
        '
        Me.ckxlb_priority.CheckOnClick = True
        Me.ckxlb_priority.FormattingEnabled = True
        Me.ckxlb_priority.HorizontalScrollbar = True
        Me.ckxlb_priority.Location = New System.Drawing.Point(448, 6)
        Me.ckxlb_priority.Name = "ckxlb_priority"
        Me.ckxlb_priority.ScrollAlwaysVisible = True
        Me.ckxlb_priority.Size = New System.Drawing.Size(248, 202)
        Me.ckxlb_priority.TabIndex = 12
        Me.ckxlb_priority.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 548)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(764, 55)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(419, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 55)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(220, 0)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(125, 55)
        Me.cb_search.TabIndex = 0
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Frm_siborikomi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 606)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_siborikomi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件絞込み"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gb_tag.ResumeLayout(False)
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
        Me.gb_cust_kbn.ResumeLayout(False)
        Me.gb_cust_kbn.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents chk_family As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_cust_joken As System.Windows.Forms.Panel
    Friend WithEvents rb_tel As System.Windows.Forms.RadioButton
    Friend WithEvents rb_memo As System.Windows.Forms.RadioButton
    Friend WithEvents rb_name As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents rb_add As System.Windows.Forms.RadioButton
    Friend WithEvents rb_bunrui As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kana As System.Windows.Forms.RadioButton
    Friend WithEvents gb_cust_kbn As System.Windows.Forms.GroupBox
    Friend WithEvents rb_nasi As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_cust_bunrui As System.Windows.Forms.CheckedListBox
    Friend WithEvents gb_dt As System.Windows.Forms.GroupBox
    Friend WithEvents rb_hassou_dt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_uke_dt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt_nasi As System.Windows.Forms.RadioButton
    Friend WithEvents cb_calendar_e As System.Windows.Forms.Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As System.Windows.Forms.Button
    Friend WithEvents lbl_dt_kara As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_syohin As System.Windows.Forms.CheckedListBox
    Friend WithEvents gb_syo As System.Windows.Forms.GroupBox
    Friend WithEvents rb_syo_bunrui As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syohin As System.Windows.Forms.RadioButton
    Friend WithEvents ckxlb_syo_bunrui As System.Windows.Forms.CheckedListBox
    Friend WithEvents gb_buy1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_buy_su As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_buy_amount As ExTextBoxs.ExTextBox
    Friend WithEvents rb_syo_nasi As System.Windows.Forms.RadioButton
    Friend WithEvents gb_buy2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_years As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbo_buy_kbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gb_tag As System.Windows.Forms.GroupBox
    Friend WithEvents chk_tag3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tag2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tag1 As System.Windows.Forms.CheckBox
    Friend WithEvents rb_priority As System.Windows.Forms.RadioButton
    Friend WithEvents ckxlb_priority As System.Windows.Forms.CheckedListBox
    Friend WithEvents cbo_tag1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbo_tag3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_tag2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_calendar_kijun As System.Windows.Forms.Button
    Friend WithEvents txt_kijun As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rb_bunrui2 As System.Windows.Forms.RadioButton
    Friend WithEvents ckxlb_cust_bunrui2 As System.Windows.Forms.CheckedListBox
End Class
