Partial Class FrmCreateCondition
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp_period = New System.Windows.Forms.TabPage()
        Me.cb_color = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnl_c_yobi = New System.Windows.Forms.Panel()
        Me.ckb_c_yobi0 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi6 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi5 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi4 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi3 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi2 = New System.Windows.Forms.CheckBox()
        Me.ckb_c_yobi1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_period_cycle_su = New ExTextBoxs.ExTextBox()
        Me.pnl_goldenweek = New System.Windows.Forms.Panel()
        Me.rb_goldenweek_off = New System.Windows.Forms.RadioButton()
        Me.rb_goldenweek_on = New System.Windows.Forms.RadioButton()
        Me.txb_period_syohin_su_sum = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txb_period_syohin_su3 = New ExTextBoxs.ExTextBox()
        Me.cmb_period_syohins3 = New System.Windows.Forms.ComboBox()
        Me.txb_period_syohin_su2 = New ExTextBoxs.ExTextBox()
        Me.cmb_period_syohins2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txb_period_syohin_su = New ExTextBoxs.ExTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmb_period_syohins = New System.Windows.Forms.ComboBox()
        Me.dtp_period_dte = New System.Windows.Forms.DateTimePicker()
        Me.dtp_period_dts = New System.Windows.Forms.DateTimePicker()
        Me.cmb_period_cycle = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tp_spot = New System.Windows.Forms.TabPage()
        Me.cb_color_spot = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txb_spot_syohin_su_sum = New ExTextBoxs.ExTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txb_spot_syohin_tanka1 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_amount_sum = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_amount3 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_amount2 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_su3 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_su2 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_tanka3 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_tanka2 = New ExTextBoxs.ExTextBox()
        Me.cmb_spot_syohin3 = New System.Windows.Forms.ComboBox()
        Me.cmb_spot_syohin2 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txb_spot_syohin_amount1 = New ExTextBoxs.ExTextBox()
        Me.txb_spot_syohin_su1 = New ExTextBoxs.ExTextBox()
        Me.cmb_spot_syohin1 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtp_uketuke_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnl_header = New System.Windows.Forms.Panel()
        Me.txt_maisu = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_huka = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.print_off = New System.Windows.Forms.RadioButton()
        Me.print_on = New System.Windows.Forms.RadioButton()
        Me.lbl_seikyu_name = New System.Windows.Forms.Label()
        Me.rb_seikyu_sitei = New System.Windows.Forms.RadioButton()
        Me.rb_todoke_dou_sei = New System.Windows.Forms.RadioButton()
        Me.cb_seikyu = New System.Windows.Forms.Button()
        Me.lbl_seikyu_id = New System.Windows.Forms.Label()
        Me.b_seikyu = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_irai_sitei = New System.Windows.Forms.RadioButton()
        Me.rb_todoke_dou_irai = New System.Windows.Forms.RadioButton()
        Me.cb_irai = New System.Windows.Forms.Button()
        Me.lbl_irai_name = New System.Windows.Forms.Label()
        Me.lbl_irai_id = New System.Windows.Forms.Label()
        Me.b_irai = New System.Windows.Forms.Button()
        Me.pnl_order_type = New System.Windows.Forms.GroupBox()
        Me.rb_spot = New System.Windows.Forms.RadioButton()
        Me.rb_period = New System.Windows.Forms.RadioButton()
        Me.cmb_dentype = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txb_memo = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.b_create_yotei_p = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tp_period.SuspendLayout()
        Me.pnl_c_yobi.SuspendLayout()
        Me.pnl_goldenweek.SuspendLayout()
        Me.tp_spot.SuspendLayout()
        Me.pnl_header.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_order_type.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.pnl_header, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 354.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(659, 705)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp_period)
        Me.TabControl1.Controls.Add(Me.tp_spot)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 354)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(659, 294)
        Me.TabControl1.TabIndex = 0
        '
        'tp_period
        '
        Me.tp_period.Controls.Add(Me.cb_color)
        Me.tp_period.Controls.Add(Me.Label20)
        Me.tp_period.Controls.Add(Me.pnl_c_yobi)
        Me.tp_period.Controls.Add(Me.Label18)
        Me.tp_period.Controls.Add(Me.txt_period_cycle_su)
        Me.tp_period.Controls.Add(Me.pnl_goldenweek)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su_sum)
        Me.tp_period.Controls.Add(Me.Label11)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su3)
        Me.tp_period.Controls.Add(Me.cmb_period_syohins3)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su2)
        Me.tp_period.Controls.Add(Me.cmb_period_syohins2)
        Me.tp_period.Controls.Add(Me.Label9)
        Me.tp_period.Controls.Add(Me.Label29)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su)
        Me.tp_period.Controls.Add(Me.Label19)
        Me.tp_period.Controls.Add(Me.cmb_period_syohins)
        Me.tp_period.Controls.Add(Me.dtp_period_dte)
        Me.tp_period.Controls.Add(Me.dtp_period_dts)
        Me.tp_period.Controls.Add(Me.cmb_period_cycle)
        Me.tp_period.Controls.Add(Me.Label17)
        Me.tp_period.Controls.Add(Me.Label16)
        Me.tp_period.Controls.Add(Me.Label15)
        Me.tp_period.Location = New System.Drawing.Point(4, 26)
        Me.tp_period.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_period.Name = "tp_period"
        Me.tp_period.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_period.Size = New System.Drawing.Size(651, 264)
        Me.tp_period.TabIndex = 0
        Me.tp_period.Text = "定期データ作成"
        Me.tp_period.UseVisualStyleBackColor = True
        '
        'cb_color
        '
        Me.cb_color.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_color.Location = New System.Drawing.Point(433, 13)
        Me.cb_color.Name = "cb_color"
        Me.cb_color.Size = New System.Drawing.Size(99, 25)
        Me.cb_color.TabIndex = 0
        Me.cb_color.TabStop = False
        Me.cb_color.Text = "色選択"
        Me.cb_color.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(331, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 23)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "予定表示色:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl_c_yobi
        '
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi0)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi6)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi5)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi4)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi3)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi2)
        Me.pnl_c_yobi.Controls.Add(Me.ckb_c_yobi1)
        Me.pnl_c_yobi.Location = New System.Drawing.Point(114, 77)
        Me.pnl_c_yobi.Name = "pnl_c_yobi"
        Me.pnl_c_yobi.Size = New System.Drawing.Size(366, 25)
        Me.pnl_c_yobi.TabIndex = 6
        '
        'ckb_c_yobi0
        '
        Me.ckb_c_yobi0.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi0.Location = New System.Drawing.Point(300, 0)
        Me.ckb_c_yobi0.Name = "ckb_c_yobi0"
        Me.ckb_c_yobi0.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi0.TabIndex = 6
        Me.ckb_c_yobi0.Text = "日"
        Me.ckb_c_yobi0.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi6
        '
        Me.ckb_c_yobi6.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi6.Location = New System.Drawing.Point(250, 0)
        Me.ckb_c_yobi6.Name = "ckb_c_yobi6"
        Me.ckb_c_yobi6.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi6.TabIndex = 5
        Me.ckb_c_yobi6.Text = "土"
        Me.ckb_c_yobi6.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi5
        '
        Me.ckb_c_yobi5.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi5.Location = New System.Drawing.Point(200, 0)
        Me.ckb_c_yobi5.Name = "ckb_c_yobi5"
        Me.ckb_c_yobi5.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi5.TabIndex = 4
        Me.ckb_c_yobi5.Text = "金"
        Me.ckb_c_yobi5.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi4
        '
        Me.ckb_c_yobi4.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi4.Location = New System.Drawing.Point(150, 0)
        Me.ckb_c_yobi4.Name = "ckb_c_yobi4"
        Me.ckb_c_yobi4.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi4.TabIndex = 3
        Me.ckb_c_yobi4.Text = "木"
        Me.ckb_c_yobi4.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi3
        '
        Me.ckb_c_yobi3.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi3.Location = New System.Drawing.Point(100, 0)
        Me.ckb_c_yobi3.Name = "ckb_c_yobi3"
        Me.ckb_c_yobi3.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi3.TabIndex = 2
        Me.ckb_c_yobi3.Text = "水"
        Me.ckb_c_yobi3.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi2
        '
        Me.ckb_c_yobi2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi2.Location = New System.Drawing.Point(50, 0)
        Me.ckb_c_yobi2.Name = "ckb_c_yobi2"
        Me.ckb_c_yobi2.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi2.TabIndex = 1
        Me.ckb_c_yobi2.Text = "火"
        Me.ckb_c_yobi2.UseVisualStyleBackColor = True
        '
        'ckb_c_yobi1
        '
        Me.ckb_c_yobi1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_c_yobi1.Location = New System.Drawing.Point(0, 0)
        Me.ckb_c_yobi1.Name = "ckb_c_yobi1"
        Me.ckb_c_yobi1.Size = New System.Drawing.Size(50, 25)
        Me.ckb_c_yobi1.TabIndex = 0
        Me.ckb_c_yobi1.Text = "月"
        Me.ckb_c_yobi1.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(216, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 23)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "ごと"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_period_cycle_su
        '
        Me.txt_period_cycle_su.AcceptsReturn = True
        Me.txt_period_cycle_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_period_cycle_su.GetNonFormatText = ""
        Me.txt_period_cycle_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_period_cycle_su.Location = New System.Drawing.Point(179, 47)
        Me.txt_period_cycle_su.MaxLength = 3
        Me.txt_period_cycle_su.Name = "txt_period_cycle_su"
        Me.txt_period_cycle_su.OriginalText = ""
        Me.txt_period_cycle_su.Size = New System.Drawing.Size(33, 23)
        Me.txt_period_cycle_su.TabIndex = 3
        Me.txt_period_cycle_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl_goldenweek
        '
        Me.pnl_goldenweek.Controls.Add(Me.rb_goldenweek_off)
        Me.pnl_goldenweek.Controls.Add(Me.rb_goldenweek_on)
        Me.pnl_goldenweek.Location = New System.Drawing.Point(166, 13)
        Me.pnl_goldenweek.Name = "pnl_goldenweek"
        Me.pnl_goldenweek.Size = New System.Drawing.Size(136, 25)
        Me.pnl_goldenweek.TabIndex = 0
        '
        'rb_goldenweek_off
        '
        Me.rb_goldenweek_off.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_goldenweek_off.Location = New System.Drawing.Point(59, 0)
        Me.rb_goldenweek_off.Name = "rb_goldenweek_off"
        Me.rb_goldenweek_off.Size = New System.Drawing.Size(59, 25)
        Me.rb_goldenweek_off.TabIndex = 1
        Me.rb_goldenweek_off.Text = "不可"
        Me.rb_goldenweek_off.UseVisualStyleBackColor = True
        '
        'rb_goldenweek_on
        '
        Me.rb_goldenweek_on.Checked = True
        Me.rb_goldenweek_on.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_goldenweek_on.Location = New System.Drawing.Point(0, 0)
        Me.rb_goldenweek_on.Name = "rb_goldenweek_on"
        Me.rb_goldenweek_on.Size = New System.Drawing.Size(59, 25)
        Me.rb_goldenweek_on.TabIndex = 0
        Me.rb_goldenweek_on.TabStop = True
        Me.rb_goldenweek_on.Text = "可"
        Me.rb_goldenweek_on.UseVisualStyleBackColor = True
        '
        'txb_period_syohin_su_sum
        '
        Me.txb_period_syohin_su_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_period_syohin_su_sum.Enabled = False
        Me.txb_period_syohin_su_sum.Format = "#,##0"
        Me.txb_period_syohin_su_sum.GetNonFormatText = ""
        Me.txb_period_syohin_su_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su_sum.Location = New System.Drawing.Point(371, 234)
        Me.txb_period_syohin_su_sum.MaxLength = 5
        Me.txb_period_syohin_su_sum.Name = "txb_period_syohin_su_sum"
        Me.txb_period_syohin_su_sum.OriginalText = "0"
        Me.txb_period_syohin_su_sum.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su_sum.TabIndex = 12
        Me.txb_period_syohin_su_sum.Text = "0"
        Me.txb_period_syohin_su_sum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(153, 23)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "祝日期間中の送付:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_period_syohin_su3
        '
        Me.txb_period_syohin_su3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_period_syohin_su3.Format = "#,##0"
        Me.txb_period_syohin_su3.GetNonFormatText = ""
        Me.txb_period_syohin_su3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su3.Location = New System.Drawing.Point(371, 212)
        Me.txb_period_syohin_su3.MaxLength = 5
        Me.txb_period_syohin_su3.Name = "txb_period_syohin_su3"
        Me.txb_period_syohin_su3.OriginalText = "0"
        Me.txb_period_syohin_su3.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su3.TabIndex = 11
        Me.txb_period_syohin_su3.Text = "0"
        Me.txb_period_syohin_su3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_period_syohins3
        '
        Me.cmb_period_syohins3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_syohins3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_period_syohins3.FormattingEnabled = True
        Me.cmb_period_syohins3.Location = New System.Drawing.Point(113, 212)
        Me.cmb_period_syohins3.Name = "cmb_period_syohins3"
        Me.cmb_period_syohins3.Size = New System.Drawing.Size(259, 23)
        Me.cmb_period_syohins3.TabIndex = 8
        '
        'txb_period_syohin_su2
        '
        Me.txb_period_syohin_su2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_period_syohin_su2.Format = "#,##0"
        Me.txb_period_syohin_su2.GetNonFormatText = ""
        Me.txb_period_syohin_su2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su2.Location = New System.Drawing.Point(371, 190)
        Me.txb_period_syohin_su2.MaxLength = 5
        Me.txb_period_syohin_su2.Name = "txb_period_syohin_su2"
        Me.txb_period_syohin_su2.OriginalText = "0"
        Me.txb_period_syohin_su2.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su2.TabIndex = 10
        Me.txb_period_syohin_su2.Text = "0"
        Me.txb_period_syohin_su2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_period_syohins2
        '
        Me.cmb_period_syohins2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_syohins2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_period_syohins2.FormattingEnabled = True
        Me.cmb_period_syohins2.Location = New System.Drawing.Point(113, 190)
        Me.cmb_period_syohins2.Name = "cmb_period_syohins2"
        Me.cmb_period_syohins2.Size = New System.Drawing.Size(259, 23)
        Me.cmb_period_syohins2.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Navy
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(371, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 23)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "数量"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Navy
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(113, 145)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(259, 23)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "商品"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_period_syohin_su
        '
        Me.txb_period_syohin_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_period_syohin_su.Format = "#,##0"
        Me.txb_period_syohin_su.GetNonFormatText = "1"
        Me.txb_period_syohin_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su.Location = New System.Drawing.Point(371, 168)
        Me.txb_period_syohin_su.MaxLength = 5
        Me.txb_period_syohin_su.Name = "txb_period_syohin_su"
        Me.txb_period_syohin_su.OriginalText = "1"
        Me.txb_period_syohin_su.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su.TabIndex = 9
        Me.txb_period_syohin_su.Text = "1"
        Me.txb_period_syohin_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(230, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 20)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "～"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_period_syohins
        '
        Me.cmb_period_syohins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_syohins.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_period_syohins.FormattingEnabled = True
        Me.cmb_period_syohins.Location = New System.Drawing.Point(113, 168)
        Me.cmb_period_syohins.Name = "cmb_period_syohins"
        Me.cmb_period_syohins.Size = New System.Drawing.Size(259, 23)
        Me.cmb_period_syohins.TabIndex = 6
        '
        'dtp_period_dte
        '
        Me.dtp_period_dte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_period_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_period_dte.Location = New System.Drawing.Point(266, 110)
        Me.dtp_period_dte.Name = "dtp_period_dte"
        Me.dtp_period_dte.Size = New System.Drawing.Size(109, 23)
        Me.dtp_period_dte.TabIndex = 5
        '
        'dtp_period_dts
        '
        Me.dtp_period_dts.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_period_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_period_dts.Location = New System.Drawing.Point(116, 110)
        Me.dtp_period_dts.Name = "dtp_period_dts"
        Me.dtp_period_dts.Size = New System.Drawing.Size(109, 23)
        Me.dtp_period_dts.TabIndex = 4
        '
        'cmb_period_cycle
        '
        Me.cmb_period_cycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_cycle.FormattingEnabled = True
        Me.cmb_period_cycle.Location = New System.Drawing.Point(113, 47)
        Me.cmb_period_cycle.Name = "cmb_period_cycle"
        Me.cmb_period_cycle.Size = New System.Drawing.Size(62, 24)
        Me.cmb_period_cycle.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(11, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 23)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "商品:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(44, 109)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 23)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "期間:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(11, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 23)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "サイクル:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tp_spot
        '
        Me.tp_spot.Controls.Add(Me.cb_color_spot)
        Me.tp_spot.Controls.Add(Me.Label21)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_su_sum)
        Me.tp_spot.Controls.Add(Me.Label25)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_tanka1)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_amount_sum)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_amount3)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_amount2)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_su3)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_su2)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_tanka3)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_tanka2)
        Me.tp_spot.Controls.Add(Me.cmb_spot_syohin3)
        Me.tp_spot.Controls.Add(Me.cmb_spot_syohin2)
        Me.tp_spot.Controls.Add(Me.Label27)
        Me.tp_spot.Controls.Add(Me.Label26)
        Me.tp_spot.Controls.Add(Me.Label24)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_amount1)
        Me.tp_spot.Controls.Add(Me.txb_spot_syohin_su1)
        Me.tp_spot.Controls.Add(Me.cmb_spot_syohin1)
        Me.tp_spot.Controls.Add(Me.Label23)
        Me.tp_spot.Controls.Add(Me.dtp_uketuke_dt)
        Me.tp_spot.Controls.Add(Me.Label22)
        Me.tp_spot.Location = New System.Drawing.Point(4, 26)
        Me.tp_spot.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_spot.Name = "tp_spot"
        Me.tp_spot.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_spot.Size = New System.Drawing.Size(651, 264)
        Me.tp_spot.TabIndex = 1
        Me.tp_spot.Text = "スポットデータ作成"
        Me.tp_spot.UseVisualStyleBackColor = True
        '
        'cb_color_spot
        '
        Me.cb_color_spot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_color_spot.Location = New System.Drawing.Point(129, 187)
        Me.cb_color_spot.Name = "cb_color_spot"
        Me.cb_color_spot.Size = New System.Drawing.Size(99, 25)
        Me.cb_color_spot.TabIndex = 13
        Me.cb_color_spot.TabStop = False
        Me.cb_color_spot.Text = "色選択"
        Me.cb_color_spot.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(24, 188)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 23)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "予定表示色:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_spot_syohin_su_sum
        '
        Me.txb_spot_syohin_su_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_su_sum.Enabled = False
        Me.txb_spot_syohin_su_sum.Format = "#,##0"
        Me.txb_spot_syohin_su_sum.GetNonFormatText = ""
        Me.txb_spot_syohin_su_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su_sum.Location = New System.Drawing.Point(404, 134)
        Me.txb_spot_syohin_su_sum.MaxLength = 5
        Me.txb_spot_syohin_su_sum.Name = "txb_spot_syohin_su_sum"
        Me.txb_spot_syohin_su_sum.OriginalText = "0"
        Me.txb_spot_syohin_su_sum.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su_sum.TabIndex = 54
        Me.txb_spot_syohin_su_sum.Text = "0"
        Me.txb_spot_syohin_su_sum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Navy
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(338, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 23)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "単価"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_spot_syohin_tanka1
        '
        Me.txb_spot_syohin_tanka1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_tanka1.Format = "#,##0"
        Me.txb_spot_syohin_tanka1.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka1.Location = New System.Drawing.Point(338, 68)
        Me.txb_spot_syohin_tanka1.MaxLength = 6
        Me.txb_spot_syohin_tanka1.Name = "txb_spot_syohin_tanka1"
        Me.txb_spot_syohin_tanka1.OriginalText = "0"
        Me.txb_spot_syohin_tanka1.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka1.TabIndex = 2
        Me.txb_spot_syohin_tanka1.Text = "0"
        Me.txb_spot_syohin_tanka1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_amount_sum
        '
        Me.txb_spot_syohin_amount_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_amount_sum.Enabled = False
        Me.txb_spot_syohin_amount_sum.Format = "#,##0"
        Me.txb_spot_syohin_amount_sum.GetNonFormatText = ""
        Me.txb_spot_syohin_amount_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount_sum.Location = New System.Drawing.Point(462, 134)
        Me.txb_spot_syohin_amount_sum.MaxLength = 11
        Me.txb_spot_syohin_amount_sum.Name = "txb_spot_syohin_amount_sum"
        Me.txb_spot_syohin_amount_sum.OriginalText = "0"
        Me.txb_spot_syohin_amount_sum.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount_sum.TabIndex = 51
        Me.txb_spot_syohin_amount_sum.TabStop = False
        Me.txb_spot_syohin_amount_sum.Text = "0"
        Me.txb_spot_syohin_amount_sum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_amount3
        '
        Me.txb_spot_syohin_amount3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_amount3.Enabled = False
        Me.txb_spot_syohin_amount3.Format = "#,##0"
        Me.txb_spot_syohin_amount3.GetNonFormatText = ""
        Me.txb_spot_syohin_amount3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount3.Location = New System.Drawing.Point(462, 112)
        Me.txb_spot_syohin_amount3.MaxLength = 11
        Me.txb_spot_syohin_amount3.Name = "txb_spot_syohin_amount3"
        Me.txb_spot_syohin_amount3.OriginalText = "0"
        Me.txb_spot_syohin_amount3.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount3.TabIndex = 12
        Me.txb_spot_syohin_amount3.Text = "0"
        Me.txb_spot_syohin_amount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_amount2
        '
        Me.txb_spot_syohin_amount2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_amount2.Enabled = False
        Me.txb_spot_syohin_amount2.Format = "#,##0"
        Me.txb_spot_syohin_amount2.GetNonFormatText = ""
        Me.txb_spot_syohin_amount2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount2.Location = New System.Drawing.Point(462, 90)
        Me.txb_spot_syohin_amount2.MaxLength = 11
        Me.txb_spot_syohin_amount2.Name = "txb_spot_syohin_amount2"
        Me.txb_spot_syohin_amount2.OriginalText = "0"
        Me.txb_spot_syohin_amount2.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount2.TabIndex = 8
        Me.txb_spot_syohin_amount2.Text = "0"
        Me.txb_spot_syohin_amount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su3
        '
        Me.txb_spot_syohin_su3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_su3.Format = "#,##0"
        Me.txb_spot_syohin_su3.GetNonFormatText = ""
        Me.txb_spot_syohin_su3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su3.Location = New System.Drawing.Point(404, 112)
        Me.txb_spot_syohin_su3.MaxLength = 5
        Me.txb_spot_syohin_su3.Name = "txb_spot_syohin_su3"
        Me.txb_spot_syohin_su3.OriginalText = "0"
        Me.txb_spot_syohin_su3.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su3.TabIndex = 11
        Me.txb_spot_syohin_su3.Text = "0"
        Me.txb_spot_syohin_su3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su2
        '
        Me.txb_spot_syohin_su2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_su2.Format = "#,##0"
        Me.txb_spot_syohin_su2.GetNonFormatText = ""
        Me.txb_spot_syohin_su2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su2.Location = New System.Drawing.Point(404, 90)
        Me.txb_spot_syohin_su2.MaxLength = 5
        Me.txb_spot_syohin_su2.Name = "txb_spot_syohin_su2"
        Me.txb_spot_syohin_su2.OriginalText = "0"
        Me.txb_spot_syohin_su2.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su2.TabIndex = 7
        Me.txb_spot_syohin_su2.Text = "0"
        Me.txb_spot_syohin_su2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_tanka3
        '
        Me.txb_spot_syohin_tanka3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_tanka3.Format = "#,##0"
        Me.txb_spot_syohin_tanka3.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka3.Location = New System.Drawing.Point(338, 112)
        Me.txb_spot_syohin_tanka3.MaxLength = 6
        Me.txb_spot_syohin_tanka3.Name = "txb_spot_syohin_tanka3"
        Me.txb_spot_syohin_tanka3.OriginalText = "0"
        Me.txb_spot_syohin_tanka3.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka3.TabIndex = 10
        Me.txb_spot_syohin_tanka3.Text = "0"
        Me.txb_spot_syohin_tanka3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_tanka2
        '
        Me.txb_spot_syohin_tanka2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_tanka2.Format = "#,##0"
        Me.txb_spot_syohin_tanka2.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka2.Location = New System.Drawing.Point(338, 90)
        Me.txb_spot_syohin_tanka2.MaxLength = 6
        Me.txb_spot_syohin_tanka2.Name = "txb_spot_syohin_tanka2"
        Me.txb_spot_syohin_tanka2.OriginalText = "0"
        Me.txb_spot_syohin_tanka2.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka2.TabIndex = 6
        Me.txb_spot_syohin_tanka2.Text = "0"
        Me.txb_spot_syohin_tanka2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_spot_syohin3
        '
        Me.cmb_spot_syohin3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin3.FormattingEnabled = True
        Me.cmb_spot_syohin3.Location = New System.Drawing.Point(80, 112)
        Me.cmb_spot_syohin3.Name = "cmb_spot_syohin3"
        Me.cmb_spot_syohin3.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin3.TabIndex = 9
        '
        'cmb_spot_syohin2
        '
        Me.cmb_spot_syohin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin2.FormattingEnabled = True
        Me.cmb_spot_syohin2.Location = New System.Drawing.Point(80, 90)
        Me.cmb_spot_syohin2.Name = "cmb_spot_syohin2"
        Me.cmb_spot_syohin2.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin2.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Navy
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(462, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 23)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "金額"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Navy
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(404, 46)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 23)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "数量"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Navy
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(80, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(259, 23)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "商品"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_spot_syohin_amount1
        '
        Me.txb_spot_syohin_amount1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_amount1.Enabled = False
        Me.txb_spot_syohin_amount1.Format = "#,##0"
        Me.txb_spot_syohin_amount1.GetNonFormatText = ""
        Me.txb_spot_syohin_amount1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount1.Location = New System.Drawing.Point(462, 68)
        Me.txb_spot_syohin_amount1.MaxLength = 11
        Me.txb_spot_syohin_amount1.Name = "txb_spot_syohin_amount1"
        Me.txb_spot_syohin_amount1.OriginalText = "0"
        Me.txb_spot_syohin_amount1.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount1.TabIndex = 4
        Me.txb_spot_syohin_amount1.Text = "0"
        Me.txb_spot_syohin_amount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su1
        '
        Me.txb_spot_syohin_su1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txb_spot_syohin_su1.Format = "#,##0"
        Me.txb_spot_syohin_su1.GetNonFormatText = "1"
        Me.txb_spot_syohin_su1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su1.Location = New System.Drawing.Point(404, 68)
        Me.txb_spot_syohin_su1.MaxLength = 5
        Me.txb_spot_syohin_su1.Name = "txb_spot_syohin_su1"
        Me.txb_spot_syohin_su1.OriginalText = "1"
        Me.txb_spot_syohin_su1.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su1.TabIndex = 3
        Me.txb_spot_syohin_su1.Text = "1"
        Me.txb_spot_syohin_su1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_spot_syohin1
        '
        Me.cmb_spot_syohin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin1.FormattingEnabled = True
        Me.cmb_spot_syohin1.Location = New System.Drawing.Point(80, 68)
        Me.cmb_spot_syohin1.Name = "cmb_spot_syohin1"
        Me.cmb_spot_syohin1.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin1.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(7, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 23)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "商品:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_uketuke_dt
        '
        Me.dtp_uketuke_dt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_uketuke_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_uketuke_dt.Location = New System.Drawing.Point(80, 11)
        Me.dtp_uketuke_dt.Name = "dtp_uketuke_dt"
        Me.dtp_uketuke_dt.Size = New System.Drawing.Size(109, 23)
        Me.dtp_uketuke_dt.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(7, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 23)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "受付日:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl_header
        '
        Me.pnl_header.Controls.Add(Me.txt_maisu)
        Me.pnl_header.Controls.Add(Me.Label3)
        Me.pnl_header.Controls.Add(Me.Label2)
        Me.pnl_header.Controls.Add(Me.cmb_huka)
        Me.pnl_header.Controls.Add(Me.GroupBox2)
        Me.pnl_header.Controls.Add(Me.GroupBox1)
        Me.pnl_header.Controls.Add(Me.pnl_order_type)
        Me.pnl_header.Controls.Add(Me.cmb_dentype)
        Me.pnl_header.Controls.Add(Me.Label30)
        Me.pnl_header.Controls.Add(Me.Label6)
        Me.pnl_header.Controls.Add(Me.txb_memo)
        Me.pnl_header.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_header.Margin = New System.Windows.Forms.Padding(0)
        Me.pnl_header.Name = "pnl_header"
        Me.pnl_header.Size = New System.Drawing.Size(659, 354)
        Me.pnl_header.TabIndex = 0
        '
        'txt_maisu
        '
        Me.txt_maisu.AcceptsReturn = True
        Me.txt_maisu.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_maisu.GetNonFormatText = "1"
        Me.txt_maisu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_maisu.Location = New System.Drawing.Point(451, 319)
        Me.txt_maisu.MaxLength = 5
        Me.txt_maisu.Name = "txt_maisu"
        Me.txt_maisu.OriginalText = "1"
        Me.txt_maisu.Size = New System.Drawing.Size(67, 23)
        Me.txt_maisu.TabIndex = 6
        Me.txt_maisu.Text = "1"
        Me.txt_maisu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(358, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "印刷枚数:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(430, 289)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "+"
        '
        'cmb_huka
        '
        Me.cmb_huka.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_huka.FormattingEnabled = True
        Me.cmb_huka.Items.AddRange(New Object() {"", "発送回数を追加する"})
        Me.cmb_huka.Location = New System.Drawing.Point(452, 286)
        Me.cmb_huka.Name = "cmb_huka"
        Me.cmb_huka.Size = New System.Drawing.Size(195, 24)
        Me.cmb_huka.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.lbl_seikyu_name)
        Me.GroupBox2.Controls.Add(Me.rb_seikyu_sitei)
        Me.GroupBox2.Controls.Add(Me.rb_todoke_dou_sei)
        Me.GroupBox2.Controls.Add(Me.cb_seikyu)
        Me.GroupBox2.Controls.Add(Me.lbl_seikyu_id)
        Me.GroupBox2.Controls.Add(Me.b_seikyu)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 154)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(423, 121)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "請求先"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 27)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "請求書印刷:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.print_off)
        Me.Panel2.Controls.Add(Me.print_on)
        Me.Panel2.Location = New System.Drawing.Point(116, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(224, 27)
        Me.Panel2.TabIndex = 30
        '
        'print_off
        '
        Me.print_off.AutoSize = True
        Me.print_off.Dock = System.Windows.Forms.DockStyle.Left
        Me.print_off.Location = New System.Drawing.Point(90, 0)
        Me.print_off.Name = "print_off"
        Me.print_off.Size = New System.Drawing.Size(106, 27)
        Me.print_off.TabIndex = 1
        Me.print_off.Text = "印刷しない"
        Me.print_off.UseVisualStyleBackColor = True
        '
        'print_on
        '
        Me.print_on.AutoSize = True
        Me.print_on.Dock = System.Windows.Forms.DockStyle.Left
        Me.print_on.Location = New System.Drawing.Point(0, 0)
        Me.print_on.Name = "print_on"
        Me.print_on.Size = New System.Drawing.Size(90, 27)
        Me.print_on.TabIndex = 0
        Me.print_on.Text = "印刷する"
        Me.print_on.UseVisualStyleBackColor = True
        '
        'lbl_seikyu_name
        '
        Me.lbl_seikyu_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_name.Location = New System.Drawing.Point(165, 49)
        Me.lbl_seikyu_name.Name = "lbl_seikyu_name"
        Me.lbl_seikyu_name.Size = New System.Drawing.Size(248, 23)
        Me.lbl_seikyu_name.TabIndex = 4
        Me.lbl_seikyu_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rb_seikyu_sitei
        '
        Me.rb_seikyu_sitei.AutoSize = True
        Me.rb_seikyu_sitei.Location = New System.Drawing.Point(190, 22)
        Me.rb_seikyu_sitei.Name = "rb_seikyu_sitei"
        Me.rb_seikyu_sitei.Size = New System.Drawing.Size(122, 20)
        Me.rb_seikyu_sitei.TabIndex = 1
        Me.rb_seikyu_sitei.Text = "請求先を指定"
        Me.rb_seikyu_sitei.UseVisualStyleBackColor = True
        '
        'rb_todoke_dou_sei
        '
        Me.rb_todoke_dou_sei.AutoSize = True
        Me.rb_todoke_dou_sei.Checked = True
        Me.rb_todoke_dou_sei.Location = New System.Drawing.Point(14, 22)
        Me.rb_todoke_dou_sei.Name = "rb_todoke_dou_sei"
        Me.rb_todoke_dou_sei.Size = New System.Drawing.Size(170, 20)
        Me.rb_todoke_dou_sei.TabIndex = 0
        Me.rb_todoke_dou_sei.TabStop = True
        Me.rb_todoke_dou_sei.Text = "届け先と同じにする"
        Me.rb_todoke_dou_sei.UseVisualStyleBackColor = True
        '
        'cb_seikyu
        '
        Me.cb_seikyu.BackColor = System.Drawing.Color.Pink
        Me.cb_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu.Location = New System.Drawing.Point(14, 48)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(72, 26)
        Me.cb_seikyu.TabIndex = 2
        Me.cb_seikyu.TabStop = False
        Me.cb_seikyu.Text = "請求先:"
        Me.cb_seikyu.UseVisualStyleBackColor = False
        '
        'lbl_seikyu_id
        '
        Me.lbl_seikyu_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_id.Location = New System.Drawing.Point(342, 51)
        Me.lbl_seikyu_id.Name = "lbl_seikyu_id"
        Me.lbl_seikyu_id.Size = New System.Drawing.Size(67, 23)
        Me.lbl_seikyu_id.TabIndex = 17
        Me.lbl_seikyu_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_seikyu_id.Visible = False
        '
        'b_seikyu
        '
        Me.b_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_seikyu.Location = New System.Drawing.Point(88, 48)
        Me.b_seikyu.Name = "b_seikyu"
        Me.b_seikyu.Size = New System.Drawing.Size(71, 26)
        Me.b_seikyu.TabIndex = 3
        Me.b_seikyu.TabStop = False
        Me.b_seikyu.Text = "検索"
        Me.b_seikyu.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_irai_sitei)
        Me.GroupBox1.Controls.Add(Me.rb_todoke_dou_irai)
        Me.GroupBox1.Controls.Add(Me.cb_irai)
        Me.GroupBox1.Controls.Add(Me.lbl_irai_name)
        Me.GroupBox1.Controls.Add(Me.lbl_irai_id)
        Me.GroupBox1.Controls.Add(Me.b_irai)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(423, 85)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "依頼主"
        '
        'rb_irai_sitei
        '
        Me.rb_irai_sitei.AutoSize = True
        Me.rb_irai_sitei.Location = New System.Drawing.Point(190, 22)
        Me.rb_irai_sitei.Name = "rb_irai_sitei"
        Me.rb_irai_sitei.Size = New System.Drawing.Size(122, 20)
        Me.rb_irai_sitei.TabIndex = 1
        Me.rb_irai_sitei.Text = "依頼主を指定"
        Me.rb_irai_sitei.UseVisualStyleBackColor = True
        '
        'rb_todoke_dou_irai
        '
        Me.rb_todoke_dou_irai.AutoSize = True
        Me.rb_todoke_dou_irai.Checked = True
        Me.rb_todoke_dou_irai.Location = New System.Drawing.Point(14, 22)
        Me.rb_todoke_dou_irai.Name = "rb_todoke_dou_irai"
        Me.rb_todoke_dou_irai.Size = New System.Drawing.Size(170, 20)
        Me.rb_todoke_dou_irai.TabIndex = 0
        Me.rb_todoke_dou_irai.TabStop = True
        Me.rb_todoke_dou_irai.Text = "届け先と同じにする"
        Me.rb_todoke_dou_irai.UseVisualStyleBackColor = True
        '
        'cb_irai
        '
        Me.cb_irai.BackColor = System.Drawing.Color.Pink
        Me.cb_irai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_irai.Location = New System.Drawing.Point(14, 48)
        Me.cb_irai.Name = "cb_irai"
        Me.cb_irai.Size = New System.Drawing.Size(72, 26)
        Me.cb_irai.TabIndex = 2
        Me.cb_irai.TabStop = False
        Me.cb_irai.Text = "依頼主:"
        Me.cb_irai.UseVisualStyleBackColor = False
        '
        'lbl_irai_name
        '
        Me.lbl_irai_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irai_name.Location = New System.Drawing.Point(165, 49)
        Me.lbl_irai_name.Name = "lbl_irai_name"
        Me.lbl_irai_name.Size = New System.Drawing.Size(248, 23)
        Me.lbl_irai_name.TabIndex = 4
        Me.lbl_irai_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_irai_id
        '
        Me.lbl_irai_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irai_id.Location = New System.Drawing.Point(342, 51)
        Me.lbl_irai_id.Name = "lbl_irai_id"
        Me.lbl_irai_id.Size = New System.Drawing.Size(67, 23)
        Me.lbl_irai_id.TabIndex = 18
        Me.lbl_irai_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_irai_id.Visible = False
        '
        'b_irai
        '
        Me.b_irai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_irai.Location = New System.Drawing.Point(88, 48)
        Me.b_irai.Name = "b_irai"
        Me.b_irai.Size = New System.Drawing.Size(71, 26)
        Me.b_irai.TabIndex = 3
        Me.b_irai.TabStop = False
        Me.b_irai.Text = "検索"
        Me.b_irai.UseVisualStyleBackColor = True
        '
        'pnl_order_type
        '
        Me.pnl_order_type.Controls.Add(Me.rb_spot)
        Me.pnl_order_type.Controls.Add(Me.rb_period)
        Me.pnl_order_type.Location = New System.Drawing.Point(11, 8)
        Me.pnl_order_type.Name = "pnl_order_type"
        Me.pnl_order_type.Size = New System.Drawing.Size(357, 49)
        Me.pnl_order_type.TabIndex = 0
        Me.pnl_order_type.TabStop = False
        Me.pnl_order_type.Text = "作成方法"
        '
        'rb_spot
        '
        Me.rb_spot.Location = New System.Drawing.Point(164, 19)
        Me.rb_spot.Name = "rb_spot"
        Me.rb_spot.Size = New System.Drawing.Size(176, 27)
        Me.rb_spot.TabIndex = 1
        Me.rb_spot.TabStop = True
        Me.rb_spot.Text = "スポットデータ作成"
        Me.rb_spot.UseVisualStyleBackColor = True
        '
        'rb_period
        '
        Me.rb_period.Checked = True
        Me.rb_period.Location = New System.Drawing.Point(14, 19)
        Me.rb_period.Name = "rb_period"
        Me.rb_period.Size = New System.Drawing.Size(138, 27)
        Me.rb_period.TabIndex = 0
        Me.rb_period.TabStop = True
        Me.rb_period.Text = "定期データ作成"
        Me.rb_period.UseVisualStyleBackColor = True
        '
        'cmb_dentype
        '
        Me.cmb_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dentype.FormattingEnabled = True
        Me.cmb_dentype.Location = New System.Drawing.Point(119, 319)
        Me.cmb_dentype.Name = "cmb_dentype"
        Me.cmb_dentype.Size = New System.Drawing.Size(224, 24)
        Me.cmb_dentype.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 319)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(107, 23)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "送り状種類:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "注文メモ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_memo
        '
        Me.txb_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txb_memo.Location = New System.Drawing.Point(102, 286)
        Me.txb_memo.MaxLength = 50
        Me.txb_memo.Name = "txb_memo"
        Me.txb_memo.Size = New System.Drawing.Size(325, 23)
        Me.txb_memo.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.b_create_yotei_p)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 651)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(653, 51)
        Me.Panel1.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(430, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(223, 51)
        Me.Button1.TabIndex = 14
        Me.Button1.TabStop = False
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'b_create_yotei_p
        '
        Me.b_create_yotei_p.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_create_yotei_p.Dock = System.Windows.Forms.DockStyle.Left
        Me.b_create_yotei_p.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_create_yotei_p.Location = New System.Drawing.Point(0, 0)
        Me.b_create_yotei_p.Name = "b_create_yotei_p"
        Me.b_create_yotei_p.Size = New System.Drawing.Size(223, 51)
        Me.b_create_yotei_p.TabIndex = 13
        Me.b_create_yotei_p.TabStop = False
        Me.b_create_yotei_p.Text = "注文データ作成"
        Me.b_create_yotei_p.UseVisualStyleBackColor = True
        '
        'FrmCreateCondition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 705)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCreateCondition"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "作成条件"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tp_period.ResumeLayout(False)
        Me.tp_period.PerformLayout()
        Me.pnl_c_yobi.ResumeLayout(False)
        Me.pnl_goldenweek.ResumeLayout(False)
        Me.tp_spot.ResumeLayout(False)
        Me.tp_spot.PerformLayout()
        Me.pnl_header.ResumeLayout(False)
        Me.pnl_header.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_order_type.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
