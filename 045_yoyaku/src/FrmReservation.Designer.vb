Partial Class FrmReservation
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_mod = New System.Windows.Forms.Label()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_copy = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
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
        Me.txb_period_syohin_su_sum = New ExTextBoxs.ExTextBox()
        Me.txb_period_syohin_su3 = New ExTextBoxs.ExTextBox()
        Me.cmb_period_syohins3 = New System.Windows.Forms.ComboBox()
        Me.txb_period_syohin_su2 = New ExTextBoxs.ExTextBox()
        Me.cmb_period_syohins2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txb_period_syohin_su = New ExTextBoxs.ExTextBox()
        Me.b_create_yotei_p = New System.Windows.Forms.Button()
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
        Me.b_create_yotei_s = New System.Windows.Forms.Button()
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
        Me.dtp_spot_haitatsu_kibo = New System.Windows.Forms.DateTimePicker()
        Me.pnl_spot_haitatsu_kibo = New System.Windows.Forms.Panel()
        Me.rb_spot_haitatsu_kibo_off = New System.Windows.Forms.RadioButton()
        Me.rb_spot_haitatsu_kibo_on = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.pnl_header = New System.Windows.Forms.Panel()
        Me.cmb_dentype = New System.Windows.Forms.ComboBox()
        Me.lbl_irai_name = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_todoke_name = New System.Windows.Forms.Label()
        Me.lbl_seikyu_name = New System.Windows.Forms.Label()
        Me.cb_todoke = New System.Windows.Forms.Button()
        Me.cb_seikyu = New System.Windows.Forms.Button()
        Me.cb_irai = New System.Windows.Forms.Button()
        Me.cmb_nosi = New System.Windows.Forms.ComboBox()
        Me.pnl_nosi = New System.Windows.Forms.Panel()
        Me.rb_nosi_off = New System.Windows.Forms.RadioButton()
        Me.rb_nosi_on = New System.Windows.Forms.RadioButton()
        Me.cmb_kibojikan = New System.Windows.Forms.ComboBox()
        Me.pnl_goldenweek = New System.Windows.Forms.Panel()
        Me.rb_goldenweek_off = New System.Windows.Forms.RadioButton()
        Me.rb_goldenweek_on = New System.Windows.Forms.RadioButton()
        Me.cmb_connect = New System.Windows.Forms.ComboBox()
        Me.pnl_connect = New System.Windows.Forms.Panel()
        Me.rb_connect_off = New System.Windows.Forms.RadioButton()
        Me.rb_connect_on = New System.Windows.Forms.RadioButton()
        Me.pnl_yobi = New System.Windows.Forms.Panel()
        Me.ckb_yobi7 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi6 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi5 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi4 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi3 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi2 = New System.Windows.Forms.CheckBox()
        Me.ckb_yobi1 = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_denno = New System.Windows.Forms.Label()
        Me.cmb_siharai = New System.Windows.Forms.ComboBox()
        Me.b_todoke = New System.Windows.Forms.Button()
        Me.b_seikyu = New System.Windows.Forms.Button()
        Me.pnl_order_type = New System.Windows.Forms.Panel()
        Me.rb_spot = New System.Windows.Forms.RadioButton()
        Me.rb_period = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_uketuke = New System.Windows.Forms.DateTimePicker()
        Me.gb_connect = New System.Windows.Forms.GroupBox()
        Me.cmn_kanryo_hina = New System.Windows.Forms.ComboBox()
        Me.cmn_yotei_hina = New System.Windows.Forms.ComboBox()
        Me.cmb_nyukin_hina = New System.Windows.Forms.ComboBox()
        Me.cmb_hinagata = New System.Windows.Forms.ComboBox()
        Me.ckb_hassou = New System.Windows.Forms.CheckBox()
        Me.ckb_hassou_yotei = New System.Windows.Forms.CheckBox()
        Me.ckb_nyukin = New System.Windows.Forms.CheckBox()
        Me.ckb_jutyu = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.b_irai = New System.Windows.Forms.Button()
        Me.lbl_dbcd = New System.Windows.Forms.Label()
        Me.lbl_irai_id = New System.Windows.Forms.Label()
        Me.lbl_seikyu_id = New System.Windows.Forms.Label()
        Me.lbl_todoke_id = New System.Windows.Forms.Label()
        Me.txb_memo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cms_irai = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新規ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.修正ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_seikyu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_todoke = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tp_period.SuspendLayout()
        Me.pnl_c_yobi.SuspendLayout()
        Me.tp_spot.SuspendLayout()
        Me.pnl_spot_haitatsu_kibo.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_header.SuspendLayout()
        Me.pnl_nosi.SuspendLayout()
        Me.pnl_goldenweek.SuspendLayout()
        Me.pnl_connect.SuspendLayout()
        Me.pnl_yobi.SuspendLayout()
        Me.pnl_order_type.SuspendLayout()
        Me.gb_connect.SuspendLayout()
        Me.cms_irai.SuspendLayout()
        Me.cms_seikyu.SuspendLayout()
        Me.cms_todoke.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1020, 710)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_mod)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_copy)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 49)
        Me.Panel1.TabIndex = 1
        '
        'lbl_mod
        '
        Me.lbl_mod.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_mod.Font = New System.Drawing.Font("ＭＳ ゴシック", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mod.ForeColor = System.Drawing.Color.Blue
        Me.lbl_mod.Location = New System.Drawing.Point(770, 0)
        Me.lbl_mod.Name = "lbl_mod"
        Me.lbl_mod.Size = New System.Drawing.Size(149, 49)
        Me.lbl_mod.TabIndex = 9
        Me.lbl_mod.Text = "新規"
        Me.lbl_mod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(645, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 49)
        Me.cb_close.TabIndex = 8
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(520, 0)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(125, 49)
        Me.cb_search.TabIndex = 7
        Me.cb_search.Text = "修正"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(395, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(125, 49)
        Me.cb_delete.TabIndex = 6
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(270, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 49)
        Me.cb_update.TabIndex = 5
        Me.cb_update.Text = "保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_copy
        '
        Me.cb_copy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_copy.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_copy.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_copy.Location = New System.Drawing.Point(125, 0)
        Me.cb_copy.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_copy.Name = "cb_copy"
        Me.cb_copy.Size = New System.Drawing.Size(145, 49)
        Me.cb_copy.TabIndex = 10
        Me.cb_copy.Text = "保存してコピー"
        Me.cb_copy.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(125, 49)
        Me.cb_new.TabIndex = 4
        Me.cb_new.Text = "新規"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.pnl_header, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 63)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 319.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1012, 643)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 322)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fp_list)
        Me.SplitContainer1.Size = New System.Drawing.Size(1006, 318)
        Me.SplitContainer1.SplitterDistance = 618
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 31
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp_period)
        Me.TabControl1.Controls.Add(Me.tp_spot)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(618, 318)
        Me.TabControl1.TabIndex = 1
        '
        'tp_period
        '
        Me.tp_period.Controls.Add(Me.cb_color)
        Me.tp_period.Controls.Add(Me.Label20)
        Me.tp_period.Controls.Add(Me.pnl_c_yobi)
        Me.tp_period.Controls.Add(Me.Label18)
        Me.tp_period.Controls.Add(Me.txt_period_cycle_su)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su_sum)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su3)
        Me.tp_period.Controls.Add(Me.cmb_period_syohins3)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su2)
        Me.tp_period.Controls.Add(Me.cmb_period_syohins2)
        Me.tp_period.Controls.Add(Me.Label9)
        Me.tp_period.Controls.Add(Me.Label29)
        Me.tp_period.Controls.Add(Me.txb_period_syohin_su)
        Me.tp_period.Controls.Add(Me.b_create_yotei_p)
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
        Me.tp_period.Size = New System.Drawing.Size(610, 288)
        Me.tp_period.TabIndex = 0
        Me.tp_period.Text = "定期購入者"
        Me.tp_period.UseVisualStyleBackColor = True
        '
        'cb_color
        '
        Me.cb_color.Location = New System.Drawing.Point(113, 248)
        Me.cb_color.Name = "cb_color"
        Me.cb_color.Size = New System.Drawing.Size(99, 25)
        Me.cb_color.TabIndex = 13
        Me.cb_color.TabStop = False
        Me.cb_color.Text = "色選択"
        Me.cb_color.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(11, 248)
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
        Me.pnl_c_yobi.Location = New System.Drawing.Point(114, 43)
        Me.pnl_c_yobi.Name = "pnl_c_yobi"
        Me.pnl_c_yobi.Size = New System.Drawing.Size(366, 25)
        Me.pnl_c_yobi.TabIndex = 2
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
        Me.Label18.Location = New System.Drawing.Point(216, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 23)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "ごと"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_period_cycle_su
        '
        Me.txt_period_cycle_su.AcceptsReturn = True
        Me.txt_period_cycle_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_period_cycle_su.GetNonFormatText = ""
        Me.txt_period_cycle_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_period_cycle_su.Location = New System.Drawing.Point(179, 13)
        Me.txt_period_cycle_su.MaxLength = 3
        Me.txt_period_cycle_su.Name = "txt_period_cycle_su"
        Me.txt_period_cycle_su.OriginalText = ""
        Me.txt_period_cycle_su.Size = New System.Drawing.Size(33, 23)
        Me.txt_period_cycle_su.TabIndex = 1
        Me.txt_period_cycle_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_period_syohin_su_sum
        '
        Me.txb_period_syohin_su_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_period_syohin_su_sum.Enabled = False
        Me.txb_period_syohin_su_sum.Format = "#,##0"
        Me.txb_period_syohin_su_sum.GetNonFormatText = ""
        Me.txb_period_syohin_su_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su_sum.Location = New System.Drawing.Point(371, 202)
        Me.txb_period_syohin_su_sum.MaxLength = 5
        Me.txb_period_syohin_su_sum.Name = "txb_period_syohin_su_sum"
        Me.txb_period_syohin_su_sum.OriginalText = "0"
        Me.txb_period_syohin_su_sum.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su_sum.TabIndex = 11
        Me.txb_period_syohin_su_sum.Text = "0"
        Me.txb_period_syohin_su_sum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_period_syohin_su3
        '
        Me.txb_period_syohin_su3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_period_syohin_su3.Format = "#,##0"
        Me.txb_period_syohin_su3.GetNonFormatText = ""
        Me.txb_period_syohin_su3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su3.Location = New System.Drawing.Point(371, 180)
        Me.txb_period_syohin_su3.MaxLength = 5
        Me.txb_period_syohin_su3.Name = "txb_period_syohin_su3"
        Me.txb_period_syohin_su3.OriginalText = "0"
        Me.txb_period_syohin_su3.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su3.TabIndex = 10
        Me.txb_period_syohin_su3.Text = "0"
        Me.txb_period_syohin_su3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_period_syohins3
        '
        Me.cmb_period_syohins3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_syohins3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_period_syohins3.FormattingEnabled = True
        Me.cmb_period_syohins3.Location = New System.Drawing.Point(113, 180)
        Me.cmb_period_syohins3.Name = "cmb_period_syohins3"
        Me.cmb_period_syohins3.Size = New System.Drawing.Size(259, 23)
        Me.cmb_period_syohins3.TabIndex = 9
        '
        'txb_period_syohin_su2
        '
        Me.txb_period_syohin_su2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_period_syohin_su2.Format = "#,##0"
        Me.txb_period_syohin_su2.GetNonFormatText = ""
        Me.txb_period_syohin_su2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su2.Location = New System.Drawing.Point(371, 158)
        Me.txb_period_syohin_su2.MaxLength = 5
        Me.txb_period_syohin_su2.Name = "txb_period_syohin_su2"
        Me.txb_period_syohin_su2.OriginalText = "0"
        Me.txb_period_syohin_su2.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su2.TabIndex = 8
        Me.txb_period_syohin_su2.Text = "0"
        Me.txb_period_syohin_su2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_period_syohins2
        '
        Me.cmb_period_syohins2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_syohins2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_period_syohins2.FormattingEnabled = True
        Me.cmb_period_syohins2.Location = New System.Drawing.Point(113, 158)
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
        Me.Label9.Location = New System.Drawing.Point(371, 113)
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
        Me.Label29.Location = New System.Drawing.Point(113, 113)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(259, 23)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "商品"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_period_syohin_su
        '
        Me.txb_period_syohin_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_period_syohin_su.Format = "#,##0"
        Me.txb_period_syohin_su.GetNonFormatText = "1"
        Me.txb_period_syohin_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_period_syohin_su.Location = New System.Drawing.Point(371, 136)
        Me.txb_period_syohin_su.MaxLength = 5
        Me.txb_period_syohin_su.Name = "txb_period_syohin_su"
        Me.txb_period_syohin_su.OriginalText = "1"
        Me.txb_period_syohin_su.Size = New System.Drawing.Size(71, 23)
        Me.txb_period_syohin_su.TabIndex = 6
        Me.txb_period_syohin_su.Text = "1"
        Me.txb_period_syohin_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'b_create_yotei_p
        '
        Me.b_create_yotei_p.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_create_yotei_p.Location = New System.Drawing.Point(257, 239)
        Me.b_create_yotei_p.Name = "b_create_yotei_p"
        Me.b_create_yotei_p.Size = New System.Drawing.Size(223, 45)
        Me.b_create_yotei_p.TabIndex = 13
        Me.b_create_yotei_p.TabStop = False
        Me.b_create_yotei_p.Text = "注文受付データ作成"
        Me.b_create_yotei_p.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(227, 77)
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
        Me.cmb_period_syohins.Location = New System.Drawing.Point(113, 136)
        Me.cmb_period_syohins.Name = "cmb_period_syohins"
        Me.cmb_period_syohins.Size = New System.Drawing.Size(259, 23)
        Me.cmb_period_syohins.TabIndex = 5
        '
        'dtp_period_dte
        '
        Me.dtp_period_dte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_period_dte.Location = New System.Drawing.Point(263, 77)
        Me.dtp_period_dte.Name = "dtp_period_dte"
        Me.dtp_period_dte.Size = New System.Drawing.Size(109, 23)
        Me.dtp_period_dte.TabIndex = 4
        '
        'dtp_period_dts
        '
        Me.dtp_period_dts.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_period_dts.Location = New System.Drawing.Point(113, 77)
        Me.dtp_period_dts.Name = "dtp_period_dts"
        Me.dtp_period_dts.Size = New System.Drawing.Size(109, 23)
        Me.dtp_period_dts.TabIndex = 3
        '
        'cmb_period_cycle
        '
        Me.cmb_period_cycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_period_cycle.FormattingEnabled = True
        Me.cmb_period_cycle.Location = New System.Drawing.Point(113, 13)
        Me.cmb_period_cycle.Name = "cmb_period_cycle"
        Me.cmb_period_cycle.Size = New System.Drawing.Size(62, 24)
        Me.cmb_period_cycle.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(11, 113)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 23)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "商品:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(11, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 23)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "期間:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(11, 13)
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
        Me.tp_spot.Controls.Add(Me.b_create_yotei_s)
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
        Me.tp_spot.Controls.Add(Me.dtp_spot_haitatsu_kibo)
        Me.tp_spot.Controls.Add(Me.pnl_spot_haitatsu_kibo)
        Me.tp_spot.Controls.Add(Me.Label22)
        Me.tp_spot.Location = New System.Drawing.Point(4, 22)
        Me.tp_spot.Margin = New System.Windows.Forms.Padding(4)
        Me.tp_spot.Name = "tp_spot"
        Me.tp_spot.Padding = New System.Windows.Forms.Padding(4)
        Me.tp_spot.Size = New System.Drawing.Size(610, 292)
        Me.tp_spot.TabIndex = 1
        Me.tp_spot.Text = "スポット"
        Me.tp_spot.UseVisualStyleBackColor = True
        '
        'cb_color_spot
        '
        Me.cb_color_spot.Location = New System.Drawing.Point(143, 187)
        Me.cb_color_spot.Name = "cb_color_spot"
        Me.cb_color_spot.Size = New System.Drawing.Size(99, 25)
        Me.cb_color_spot.TabIndex = 55
        Me.cb_color_spot.TabStop = False
        Me.cb_color_spot.Text = "色選択"
        Me.cb_color_spot.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(38, 188)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 23)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "予定表示色:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_spot_syohin_su_sum
        '
        Me.txb_spot_syohin_su_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_su_sum.Enabled = False
        Me.txb_spot_syohin_su_sum.Format = "#,##0"
        Me.txb_spot_syohin_su_sum.GetNonFormatText = ""
        Me.txb_spot_syohin_su_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su_sum.Location = New System.Drawing.Point(418, 134)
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
        Me.Label25.Location = New System.Drawing.Point(352, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 23)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "単価"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_spot_syohin_tanka1
        '
        Me.txb_spot_syohin_tanka1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_tanka1.Format = "#,##0"
        Me.txb_spot_syohin_tanka1.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka1.Location = New System.Drawing.Point(352, 68)
        Me.txb_spot_syohin_tanka1.MaxLength = 6
        Me.txb_spot_syohin_tanka1.Name = "txb_spot_syohin_tanka1"
        Me.txb_spot_syohin_tanka1.OriginalText = "0"
        Me.txb_spot_syohin_tanka1.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka1.TabIndex = 3
        Me.txb_spot_syohin_tanka1.Text = "0"
        Me.txb_spot_syohin_tanka1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'b_create_yotei_s
        '
        Me.b_create_yotei_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_create_yotei_s.Location = New System.Drawing.Point(269, 176)
        Me.b_create_yotei_s.Name = "b_create_yotei_s"
        Me.b_create_yotei_s.Size = New System.Drawing.Size(216, 45)
        Me.b_create_yotei_s.TabIndex = 52
        Me.b_create_yotei_s.TabStop = False
        Me.b_create_yotei_s.Text = "注文受付データ作成"
        Me.b_create_yotei_s.UseVisualStyleBackColor = True
        '
        'txb_spot_syohin_amount_sum
        '
        Me.txb_spot_syohin_amount_sum.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_amount_sum.Enabled = False
        Me.txb_spot_syohin_amount_sum.Format = "#,##0"
        Me.txb_spot_syohin_amount_sum.GetNonFormatText = ""
        Me.txb_spot_syohin_amount_sum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount_sum.Location = New System.Drawing.Point(476, 134)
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
        Me.txb_spot_syohin_amount3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_amount3.Enabled = False
        Me.txb_spot_syohin_amount3.Format = "#,##0"
        Me.txb_spot_syohin_amount3.GetNonFormatText = ""
        Me.txb_spot_syohin_amount3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount3.Location = New System.Drawing.Point(476, 112)
        Me.txb_spot_syohin_amount3.MaxLength = 11
        Me.txb_spot_syohin_amount3.Name = "txb_spot_syohin_amount3"
        Me.txb_spot_syohin_amount3.OriginalText = "0"
        Me.txb_spot_syohin_amount3.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount3.TabIndex = 13
        Me.txb_spot_syohin_amount3.Text = "0"
        Me.txb_spot_syohin_amount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_amount2
        '
        Me.txb_spot_syohin_amount2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_amount2.Enabled = False
        Me.txb_spot_syohin_amount2.Format = "#,##0"
        Me.txb_spot_syohin_amount2.GetNonFormatText = ""
        Me.txb_spot_syohin_amount2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount2.Location = New System.Drawing.Point(476, 90)
        Me.txb_spot_syohin_amount2.MaxLength = 11
        Me.txb_spot_syohin_amount2.Name = "txb_spot_syohin_amount2"
        Me.txb_spot_syohin_amount2.OriginalText = "0"
        Me.txb_spot_syohin_amount2.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount2.TabIndex = 9
        Me.txb_spot_syohin_amount2.Text = "0"
        Me.txb_spot_syohin_amount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su3
        '
        Me.txb_spot_syohin_su3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_su3.Format = "#,##0"
        Me.txb_spot_syohin_su3.GetNonFormatText = ""
        Me.txb_spot_syohin_su3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su3.Location = New System.Drawing.Point(418, 112)
        Me.txb_spot_syohin_su3.MaxLength = 5
        Me.txb_spot_syohin_su3.Name = "txb_spot_syohin_su3"
        Me.txb_spot_syohin_su3.OriginalText = "0"
        Me.txb_spot_syohin_su3.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su3.TabIndex = 12
        Me.txb_spot_syohin_su3.Text = "0"
        Me.txb_spot_syohin_su3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su2
        '
        Me.txb_spot_syohin_su2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_su2.Format = "#,##0"
        Me.txb_spot_syohin_su2.GetNonFormatText = ""
        Me.txb_spot_syohin_su2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su2.Location = New System.Drawing.Point(418, 90)
        Me.txb_spot_syohin_su2.MaxLength = 5
        Me.txb_spot_syohin_su2.Name = "txb_spot_syohin_su2"
        Me.txb_spot_syohin_su2.OriginalText = "0"
        Me.txb_spot_syohin_su2.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su2.TabIndex = 8
        Me.txb_spot_syohin_su2.Text = "0"
        Me.txb_spot_syohin_su2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_tanka3
        '
        Me.txb_spot_syohin_tanka3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_tanka3.Format = "#,##0"
        Me.txb_spot_syohin_tanka3.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka3.Location = New System.Drawing.Point(352, 112)
        Me.txb_spot_syohin_tanka3.MaxLength = 6
        Me.txb_spot_syohin_tanka3.Name = "txb_spot_syohin_tanka3"
        Me.txb_spot_syohin_tanka3.OriginalText = "0"
        Me.txb_spot_syohin_tanka3.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka3.TabIndex = 11
        Me.txb_spot_syohin_tanka3.Text = "0"
        Me.txb_spot_syohin_tanka3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_tanka2
        '
        Me.txb_spot_syohin_tanka2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_tanka2.Format = "#,##0"
        Me.txb_spot_syohin_tanka2.GetNonFormatText = ""
        Me.txb_spot_syohin_tanka2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_tanka2.Location = New System.Drawing.Point(352, 90)
        Me.txb_spot_syohin_tanka2.MaxLength = 6
        Me.txb_spot_syohin_tanka2.Name = "txb_spot_syohin_tanka2"
        Me.txb_spot_syohin_tanka2.OriginalText = "0"
        Me.txb_spot_syohin_tanka2.Size = New System.Drawing.Size(67, 23)
        Me.txb_spot_syohin_tanka2.TabIndex = 7
        Me.txb_spot_syohin_tanka2.Text = "0"
        Me.txb_spot_syohin_tanka2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_spot_syohin3
        '
        Me.cmb_spot_syohin3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin3.FormattingEnabled = True
        Me.cmb_spot_syohin3.Location = New System.Drawing.Point(94, 112)
        Me.cmb_spot_syohin3.Name = "cmb_spot_syohin3"
        Me.cmb_spot_syohin3.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin3.TabIndex = 10
        '
        'cmb_spot_syohin2
        '
        Me.cmb_spot_syohin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin2.FormattingEnabled = True
        Me.cmb_spot_syohin2.Location = New System.Drawing.Point(94, 90)
        Me.cmb_spot_syohin2.Name = "cmb_spot_syohin2"
        Me.cmb_spot_syohin2.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin2.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Navy
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(476, 46)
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
        Me.Label26.Location = New System.Drawing.Point(418, 46)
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
        Me.Label24.Location = New System.Drawing.Point(94, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(259, 23)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "商品"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_spot_syohin_amount1
        '
        Me.txb_spot_syohin_amount1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_amount1.Enabled = False
        Me.txb_spot_syohin_amount1.Format = "#,##0"
        Me.txb_spot_syohin_amount1.GetNonFormatText = ""
        Me.txb_spot_syohin_amount1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_amount1.Location = New System.Drawing.Point(476, 68)
        Me.txb_spot_syohin_amount1.MaxLength = 11
        Me.txb_spot_syohin_amount1.Name = "txb_spot_syohin_amount1"
        Me.txb_spot_syohin_amount1.OriginalText = "0"
        Me.txb_spot_syohin_amount1.Size = New System.Drawing.Size(123, 23)
        Me.txb_spot_syohin_amount1.TabIndex = 5
        Me.txb_spot_syohin_amount1.Text = "0"
        Me.txb_spot_syohin_amount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txb_spot_syohin_su1
        '
        Me.txb_spot_syohin_su1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txb_spot_syohin_su1.Format = "#,##0"
        Me.txb_spot_syohin_su1.GetNonFormatText = "1"
        Me.txb_spot_syohin_su1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txb_spot_syohin_su1.Location = New System.Drawing.Point(418, 68)
        Me.txb_spot_syohin_su1.MaxLength = 5
        Me.txb_spot_syohin_su1.Name = "txb_spot_syohin_su1"
        Me.txb_spot_syohin_su1.OriginalText = "1"
        Me.txb_spot_syohin_su1.Size = New System.Drawing.Size(59, 23)
        Me.txb_spot_syohin_su1.TabIndex = 4
        Me.txb_spot_syohin_su1.Text = "1"
        Me.txb_spot_syohin_su1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_spot_syohin1
        '
        Me.cmb_spot_syohin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_spot_syohin1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_spot_syohin1.FormattingEnabled = True
        Me.cmb_spot_syohin1.Location = New System.Drawing.Point(94, 68)
        Me.cmb_spot_syohin1.Name = "cmb_spot_syohin1"
        Me.cmb_spot_syohin1.Size = New System.Drawing.Size(259, 23)
        Me.cmb_spot_syohin1.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(0, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 23)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "商品:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_spot_haitatsu_kibo
        '
        Me.dtp_spot_haitatsu_kibo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_spot_haitatsu_kibo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_spot_haitatsu_kibo.Location = New System.Drawing.Point(223, 14)
        Me.dtp_spot_haitatsu_kibo.Name = "dtp_spot_haitatsu_kibo"
        Me.dtp_spot_haitatsu_kibo.Size = New System.Drawing.Size(109, 23)
        Me.dtp_spot_haitatsu_kibo.TabIndex = 1
        '
        'pnl_spot_haitatsu_kibo
        '
        Me.pnl_spot_haitatsu_kibo.Controls.Add(Me.rb_spot_haitatsu_kibo_off)
        Me.pnl_spot_haitatsu_kibo.Controls.Add(Me.rb_spot_haitatsu_kibo_on)
        Me.pnl_spot_haitatsu_kibo.Location = New System.Drawing.Point(94, 13)
        Me.pnl_spot_haitatsu_kibo.Name = "pnl_spot_haitatsu_kibo"
        Me.pnl_spot_haitatsu_kibo.Size = New System.Drawing.Size(124, 25)
        Me.pnl_spot_haitatsu_kibo.TabIndex = 0
        '
        'rb_spot_haitatsu_kibo_off
        '
        Me.rb_spot_haitatsu_kibo_off.Checked = True
        Me.rb_spot_haitatsu_kibo_off.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_spot_haitatsu_kibo_off.Location = New System.Drawing.Point(59, 0)
        Me.rb_spot_haitatsu_kibo_off.Name = "rb_spot_haitatsu_kibo_off"
        Me.rb_spot_haitatsu_kibo_off.Size = New System.Drawing.Size(59, 25)
        Me.rb_spot_haitatsu_kibo_off.TabIndex = 1
        Me.rb_spot_haitatsu_kibo_off.TabStop = True
        Me.rb_spot_haitatsu_kibo_off.Text = "無"
        Me.rb_spot_haitatsu_kibo_off.UseVisualStyleBackColor = True
        '
        'rb_spot_haitatsu_kibo_on
        '
        Me.rb_spot_haitatsu_kibo_on.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_spot_haitatsu_kibo_on.Location = New System.Drawing.Point(0, 0)
        Me.rb_spot_haitatsu_kibo_on.Name = "rb_spot_haitatsu_kibo_on"
        Me.rb_spot_haitatsu_kibo_on.Size = New System.Drawing.Size(59, 25)
        Me.rb_spot_haitatsu_kibo_on.TabIndex = 0
        Me.rb_spot_haitatsu_kibo_on.Text = "有"
        Me.rb_spot_haitatsu_kibo_on.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(0, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 23)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "日付指定:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.AllowColumnMove = True
        Me.fp_list.AllowRowMove = True
        Me.fp_list.BackColor = System.Drawing.Color.White
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.SelectionBlockOptions = CType(FarPoint.Win.Spread.SelectionBlockOptions.Cells, FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(378, 318)
        Me.fp_list.TabIndex = 2
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 5
        Me.fps_list.ColumnHeader.RowCount = 2
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Tag = ""
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品コード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "保存数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "未定数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "決定数"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.fps_list.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.Columns.Get(0).CellType = TextCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 166.0!
        Me.fps_list.Columns.Get(1).CellType = TextCellType2
        Me.fps_list.Columns.Get(1).Width = 89.0!
        Me.fps_list.Columns.Get(2).Width = 95.0!
        Me.fps_list.Columns.Get(3).Width = 95.0!
        Me.fps_list.Columns.Get(4).Width = 95.0!
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.DisplayZero = False
        Me.fps_list.FrozenColumnCount = 5
        Me.fps_list.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.fps_list.PrintInfo.Footer = ""
        Me.fps_list.PrintInfo.Header = "/fz""14""/fb1/l分類別売上集計表"
        Me.fps_list.PrintInfo.Margin.Bottom = 50
        Me.fps_list.PrintInfo.Margin.Header = 40
        Me.fps_list.PrintInfo.Margin.Left = 50
        Me.fps_list.PrintInfo.Margin.Right = 50
        Me.fps_list.PrintInfo.Margin.Top = 70
        Me.fps_list.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        Me.fps_list.PrintInfo.ShowBorder = False
        Me.fps_list.PrintInfo.ShowColumnHeaders = False
        Me.fps_list.PrintInfo.ShowGrid = False
        Me.fps_list.PrintInfo.ShowRowHeaders = False
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.UseSmartPrint = True
        Me.fps_list.Protect = False
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.Rows.Default.Height = 25.0!
        Me.fps_list.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fp_list.SetViewportLeftColumn(0, 0, 5)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'pnl_header
        '
        Me.pnl_header.Controls.Add(Me.Button3)
        Me.pnl_header.Controls.Add(Me.Button2)
        Me.pnl_header.Controls.Add(Me.Button1)
        Me.pnl_header.Controls.Add(Me.cmb_dentype)
        Me.pnl_header.Controls.Add(Me.lbl_irai_name)
        Me.pnl_header.Controls.Add(Me.Label30)
        Me.pnl_header.Controls.Add(Me.lbl_todoke_name)
        Me.pnl_header.Controls.Add(Me.lbl_seikyu_name)
        Me.pnl_header.Controls.Add(Me.cb_todoke)
        Me.pnl_header.Controls.Add(Me.cb_seikyu)
        Me.pnl_header.Controls.Add(Me.cb_irai)
        Me.pnl_header.Controls.Add(Me.cmb_nosi)
        Me.pnl_header.Controls.Add(Me.pnl_nosi)
        Me.pnl_header.Controls.Add(Me.cmb_kibojikan)
        Me.pnl_header.Controls.Add(Me.pnl_goldenweek)
        Me.pnl_header.Controls.Add(Me.cmb_connect)
        Me.pnl_header.Controls.Add(Me.pnl_connect)
        Me.pnl_header.Controls.Add(Me.pnl_yobi)
        Me.pnl_header.Controls.Add(Me.Label14)
        Me.pnl_header.Controls.Add(Me.Label13)
        Me.pnl_header.Controls.Add(Me.Label12)
        Me.pnl_header.Controls.Add(Me.Label11)
        Me.pnl_header.Controls.Add(Me.Label10)
        Me.pnl_header.Controls.Add(Me.lbl_denno)
        Me.pnl_header.Controls.Add(Me.cmb_siharai)
        Me.pnl_header.Controls.Add(Me.b_todoke)
        Me.pnl_header.Controls.Add(Me.b_seikyu)
        Me.pnl_header.Controls.Add(Me.pnl_order_type)
        Me.pnl_header.Controls.Add(Me.Label8)
        Me.pnl_header.Controls.Add(Me.Label7)
        Me.pnl_header.Controls.Add(Me.Label6)
        Me.pnl_header.Controls.Add(Me.Label5)
        Me.pnl_header.Controls.Add(Me.Label3)
        Me.pnl_header.Controls.Add(Me.Label2)
        Me.pnl_header.Controls.Add(Me.Label1)
        Me.pnl_header.Controls.Add(Me.dtp_uketuke)
        Me.pnl_header.Controls.Add(Me.gb_connect)
        Me.pnl_header.Controls.Add(Me.Label4)
        Me.pnl_header.Controls.Add(Me.b_irai)
        Me.pnl_header.Controls.Add(Me.lbl_dbcd)
        Me.pnl_header.Controls.Add(Me.lbl_irai_id)
        Me.pnl_header.Controls.Add(Me.lbl_seikyu_id)
        Me.pnl_header.Controls.Add(Me.lbl_todoke_id)
        Me.pnl_header.Controls.Add(Me.txb_memo)
        Me.pnl_header.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_header.Location = New System.Drawing.Point(4, 4)
        Me.pnl_header.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_header.Name = "pnl_header"
        Me.pnl_header.Size = New System.Drawing.Size(1004, 311)
        Me.pnl_header.TabIndex = 0
        '
        'cmb_dentype
        '
        Me.cmb_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dentype.FormattingEnabled = True
        Me.cmb_dentype.Location = New System.Drawing.Point(609, 280)
        Me.cmb_dentype.Name = "cmb_dentype"
        Me.cmb_dentype.Size = New System.Drawing.Size(224, 24)
        Me.cmb_dentype.TabIndex = 15
        '
        'lbl_irai_name
        '
        Me.lbl_irai_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irai_name.Location = New System.Drawing.Point(193, 40)
        Me.lbl_irai_name.Name = "lbl_irai_name"
        Me.lbl_irai_name.Size = New System.Drawing.Size(248, 23)
        Me.lbl_irai_name.TabIndex = 14
        Me.lbl_irai_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(496, 281)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(107, 23)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "送り状種類:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todoke_name
        '
        Me.lbl_todoke_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todoke_name.Location = New System.Drawing.Point(193, 106)
        Me.lbl_todoke_name.Name = "lbl_todoke_name"
        Me.lbl_todoke_name.Size = New System.Drawing.Size(248, 23)
        Me.lbl_todoke_name.TabIndex = 15
        Me.lbl_todoke_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_seikyu_name
        '
        Me.lbl_seikyu_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_name.Location = New System.Drawing.Point(193, 73)
        Me.lbl_seikyu_name.Name = "lbl_seikyu_name"
        Me.lbl_seikyu_name.Size = New System.Drawing.Size(248, 23)
        Me.lbl_seikyu_name.TabIndex = 9
        Me.lbl_seikyu_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_todoke
        '
        Me.cb_todoke.BackColor = System.Drawing.Color.Pink
        Me.cb_todoke.Location = New System.Drawing.Point(15, 104)
        Me.cb_todoke.Name = "cb_todoke"
        Me.cb_todoke.Size = New System.Drawing.Size(72, 26)
        Me.cb_todoke.TabIndex = 30
        Me.cb_todoke.TabStop = False
        Me.cb_todoke.Text = "届け先:"
        Me.cb_todoke.UseVisualStyleBackColor = False
        '
        'cb_seikyu
        '
        Me.cb_seikyu.BackColor = System.Drawing.Color.Pink
        Me.cb_seikyu.Location = New System.Drawing.Point(15, 72)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(72, 26)
        Me.cb_seikyu.TabIndex = 29
        Me.cb_seikyu.TabStop = False
        Me.cb_seikyu.Text = "請求先:"
        Me.cb_seikyu.UseVisualStyleBackColor = False
        '
        'cb_irai
        '
        Me.cb_irai.BackColor = System.Drawing.Color.Pink
        Me.cb_irai.Location = New System.Drawing.Point(15, 39)
        Me.cb_irai.Name = "cb_irai"
        Me.cb_irai.Size = New System.Drawing.Size(72, 26)
        Me.cb_irai.TabIndex = 28
        Me.cb_irai.TabStop = False
        Me.cb_irai.Text = "依頼主:"
        Me.cb_irai.UseVisualStyleBackColor = False
        '
        'cmb_nosi
        '
        Me.cmb_nosi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nosi.FormattingEnabled = True
        Me.cmb_nosi.Location = New System.Drawing.Point(751, 251)
        Me.cmb_nosi.Name = "cmb_nosi"
        Me.cmb_nosi.Size = New System.Drawing.Size(171, 24)
        Me.cmb_nosi.TabIndex = 14
        '
        'pnl_nosi
        '
        Me.pnl_nosi.Controls.Add(Me.rb_nosi_off)
        Me.pnl_nosi.Controls.Add(Me.rb_nosi_on)
        Me.pnl_nosi.Location = New System.Drawing.Point(609, 250)
        Me.pnl_nosi.Name = "pnl_nosi"
        Me.pnl_nosi.Size = New System.Drawing.Size(136, 25)
        Me.pnl_nosi.TabIndex = 13
        '
        'rb_nosi_off
        '
        Me.rb_nosi_off.Checked = True
        Me.rb_nosi_off.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_nosi_off.Location = New System.Drawing.Point(59, 0)
        Me.rb_nosi_off.Name = "rb_nosi_off"
        Me.rb_nosi_off.Size = New System.Drawing.Size(59, 25)
        Me.rb_nosi_off.TabIndex = 1
        Me.rb_nosi_off.TabStop = True
        Me.rb_nosi_off.Text = "不要"
        Me.rb_nosi_off.UseVisualStyleBackColor = True
        '
        'rb_nosi_on
        '
        Me.rb_nosi_on.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_nosi_on.Location = New System.Drawing.Point(0, 0)
        Me.rb_nosi_on.Name = "rb_nosi_on"
        Me.rb_nosi_on.Size = New System.Drawing.Size(59, 25)
        Me.rb_nosi_on.TabIndex = 0
        Me.rb_nosi_on.Text = "要"
        Me.rb_nosi_on.UseVisualStyleBackColor = True
        '
        'cmb_kibojikan
        '
        Me.cmb_kibojikan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kibojikan.FormattingEnabled = True
        Me.cmb_kibojikan.Location = New System.Drawing.Point(609, 5)
        Me.cmb_kibojikan.Name = "cmb_kibojikan"
        Me.cmb_kibojikan.Size = New System.Drawing.Size(118, 24)
        Me.cmb_kibojikan.TabIndex = 7
        '
        'pnl_goldenweek
        '
        Me.pnl_goldenweek.Controls.Add(Me.rb_goldenweek_off)
        Me.pnl_goldenweek.Controls.Add(Me.rb_goldenweek_on)
        Me.pnl_goldenweek.Location = New System.Drawing.Point(609, 61)
        Me.pnl_goldenweek.Name = "pnl_goldenweek"
        Me.pnl_goldenweek.Size = New System.Drawing.Size(136, 25)
        Me.pnl_goldenweek.TabIndex = 9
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
        'cmb_connect
        '
        Me.cmb_connect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_connect.FormattingEnabled = True
        Me.cmb_connect.Location = New System.Drawing.Point(759, 91)
        Me.cmb_connect.Name = "cmb_connect"
        Me.cmb_connect.Size = New System.Drawing.Size(84, 24)
        Me.cmb_connect.TabIndex = 11
        '
        'pnl_connect
        '
        Me.pnl_connect.Controls.Add(Me.rb_connect_off)
        Me.pnl_connect.Controls.Add(Me.rb_connect_on)
        Me.pnl_connect.Location = New System.Drawing.Point(609, 91)
        Me.pnl_connect.Name = "pnl_connect"
        Me.pnl_connect.Size = New System.Drawing.Size(136, 25)
        Me.pnl_connect.TabIndex = 10
        '
        'rb_connect_off
        '
        Me.rb_connect_off.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_connect_off.Location = New System.Drawing.Point(59, 0)
        Me.rb_connect_off.Name = "rb_connect_off"
        Me.rb_connect_off.Size = New System.Drawing.Size(59, 25)
        Me.rb_connect_off.TabIndex = 1
        Me.rb_connect_off.Text = "不要"
        Me.rb_connect_off.UseVisualStyleBackColor = True
        '
        'rb_connect_on
        '
        Me.rb_connect_on.Checked = True
        Me.rb_connect_on.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_connect_on.Location = New System.Drawing.Point(0, 0)
        Me.rb_connect_on.Name = "rb_connect_on"
        Me.rb_connect_on.Size = New System.Drawing.Size(59, 25)
        Me.rb_connect_on.TabIndex = 0
        Me.rb_connect_on.TabStop = True
        Me.rb_connect_on.Text = "要"
        Me.rb_connect_on.UseVisualStyleBackColor = True
        '
        'pnl_yobi
        '
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi7)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi6)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi5)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi4)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi3)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi2)
        Me.pnl_yobi.Controls.Add(Me.ckb_yobi1)
        Me.pnl_yobi.Location = New System.Drawing.Point(609, 32)
        Me.pnl_yobi.Name = "pnl_yobi"
        Me.pnl_yobi.Size = New System.Drawing.Size(366, 25)
        Me.pnl_yobi.TabIndex = 8
        '
        'ckb_yobi7
        '
        Me.ckb_yobi7.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi7.Location = New System.Drawing.Point(300, 0)
        Me.ckb_yobi7.Name = "ckb_yobi7"
        Me.ckb_yobi7.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi7.TabIndex = 6
        Me.ckb_yobi7.Text = "日"
        Me.ckb_yobi7.UseVisualStyleBackColor = True
        '
        'ckb_yobi6
        '
        Me.ckb_yobi6.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi6.Location = New System.Drawing.Point(250, 0)
        Me.ckb_yobi6.Name = "ckb_yobi6"
        Me.ckb_yobi6.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi6.TabIndex = 5
        Me.ckb_yobi6.Text = "土"
        Me.ckb_yobi6.UseVisualStyleBackColor = True
        '
        'ckb_yobi5
        '
        Me.ckb_yobi5.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi5.Location = New System.Drawing.Point(200, 0)
        Me.ckb_yobi5.Name = "ckb_yobi5"
        Me.ckb_yobi5.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi5.TabIndex = 4
        Me.ckb_yobi5.Text = "金"
        Me.ckb_yobi5.UseVisualStyleBackColor = True
        '
        'ckb_yobi4
        '
        Me.ckb_yobi4.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi4.Location = New System.Drawing.Point(150, 0)
        Me.ckb_yobi4.Name = "ckb_yobi4"
        Me.ckb_yobi4.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi4.TabIndex = 3
        Me.ckb_yobi4.Text = "木"
        Me.ckb_yobi4.UseVisualStyleBackColor = True
        '
        'ckb_yobi3
        '
        Me.ckb_yobi3.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi3.Location = New System.Drawing.Point(100, 0)
        Me.ckb_yobi3.Name = "ckb_yobi3"
        Me.ckb_yobi3.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi3.TabIndex = 2
        Me.ckb_yobi3.Text = "水"
        Me.ckb_yobi3.UseVisualStyleBackColor = True
        '
        'ckb_yobi2
        '
        Me.ckb_yobi2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi2.Location = New System.Drawing.Point(50, 0)
        Me.ckb_yobi2.Name = "ckb_yobi2"
        Me.ckb_yobi2.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi2.TabIndex = 1
        Me.ckb_yobi2.Text = "火"
        Me.ckb_yobi2.UseVisualStyleBackColor = True
        '
        'ckb_yobi1
        '
        Me.ckb_yobi1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ckb_yobi1.Location = New System.Drawing.Point(0, 0)
        Me.ckb_yobi1.Name = "ckb_yobi1"
        Me.ckb_yobi1.Size = New System.Drawing.Size(50, 25)
        Me.ckb_yobi1.TabIndex = 0
        Me.ckb_yobi1.Text = "月"
        Me.ckb_yobi1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(535, 252)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 23)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "のし:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(453, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 23)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "事前連絡:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(473, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 23)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "都合の悪い曜日:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(450, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(153, 23)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "祝日期間中の送付:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(481, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 23)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "希望時間帯:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_denno
        '
        Me.lbl_denno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_denno.Location = New System.Drawing.Point(381, 5)
        Me.lbl_denno.Name = "lbl_denno"
        Me.lbl_denno.Size = New System.Drawing.Size(59, 23)
        Me.lbl_denno.TabIndex = 21
        Me.lbl_denno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_siharai
        '
        Me.cmb_siharai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_siharai.FormattingEnabled = True
        Me.cmb_siharai.Location = New System.Drawing.Point(116, 172)
        Me.cmb_siharai.Name = "cmb_siharai"
        Me.cmb_siharai.Size = New System.Drawing.Size(325, 24)
        Me.cmb_siharai.TabIndex = 5
        '
        'b_todoke
        '
        Me.b_todoke.Location = New System.Drawing.Point(116, 104)
        Me.b_todoke.Name = "b_todoke"
        Me.b_todoke.Size = New System.Drawing.Size(71, 26)
        Me.b_todoke.TabIndex = 3
        Me.b_todoke.TabStop = False
        Me.b_todoke.Text = "検索"
        Me.b_todoke.UseVisualStyleBackColor = True
        '
        'b_seikyu
        '
        Me.b_seikyu.Location = New System.Drawing.Point(116, 72)
        Me.b_seikyu.Name = "b_seikyu"
        Me.b_seikyu.Size = New System.Drawing.Size(71, 26)
        Me.b_seikyu.TabIndex = 2
        Me.b_seikyu.TabStop = False
        Me.b_seikyu.Text = "検索"
        Me.b_seikyu.UseVisualStyleBackColor = True
        '
        'pnl_order_type
        '
        Me.pnl_order_type.Controls.Add(Me.rb_spot)
        Me.pnl_order_type.Controls.Add(Me.rb_period)
        Me.pnl_order_type.Location = New System.Drawing.Point(116, 203)
        Me.pnl_order_type.Name = "pnl_order_type"
        Me.pnl_order_type.Size = New System.Drawing.Size(200, 25)
        Me.pnl_order_type.TabIndex = 6
        '
        'rb_spot
        '
        Me.rb_spot.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_spot.Location = New System.Drawing.Point(90, 0)
        Me.rb_spot.Name = "rb_spot"
        Me.rb_spot.Size = New System.Drawing.Size(92, 25)
        Me.rb_spot.TabIndex = 1
        Me.rb_spot.TabStop = True
        Me.rb_spot.Text = "スポット"
        Me.rb_spot.UseVisualStyleBackColor = True
        '
        'rb_period
        '
        Me.rb_period.Checked = True
        Me.rb_period.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_period.Location = New System.Drawing.Point(0, 0)
        Me.rb_period.Name = "rb_period"
        Me.rb_period.Size = New System.Drawing.Size(90, 25)
        Me.rb_period.TabIndex = 0
        Me.rb_period.TabStop = True
        Me.rb_period.Text = "定期"
        Me.rb_period.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(286, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "予約番号:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 23)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "支払方法:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(22, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "注文メモ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(76, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "届け先:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(76, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "請求先:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ｵｰﾀﾞｰﾀｲﾌﾟ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "受付日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_uketuke
        '
        Me.dtp_uketuke.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_uketuke.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_uketuke.Location = New System.Drawing.Point(98, 5)
        Me.dtp_uketuke.Name = "dtp_uketuke"
        Me.dtp_uketuke.Size = New System.Drawing.Size(109, 23)
        Me.dtp_uketuke.TabIndex = 0
        '
        'gb_connect
        '
        Me.gb_connect.Controls.Add(Me.cmn_kanryo_hina)
        Me.gb_connect.Controls.Add(Me.cmn_yotei_hina)
        Me.gb_connect.Controls.Add(Me.cmb_nyukin_hina)
        Me.gb_connect.Controls.Add(Me.cmb_hinagata)
        Me.gb_connect.Controls.Add(Me.ckb_hassou)
        Me.gb_connect.Controls.Add(Me.ckb_hassou_yotei)
        Me.gb_connect.Controls.Add(Me.ckb_nyukin)
        Me.gb_connect.Controls.Add(Me.ckb_jutyu)
        Me.gb_connect.Location = New System.Drawing.Point(481, 117)
        Me.gb_connect.Name = "gb_connect"
        Me.gb_connect.Size = New System.Drawing.Size(494, 127)
        Me.gb_connect.TabIndex = 12
        Me.gb_connect.TabStop = False
        '
        'cmn_kanryo_hina
        '
        Me.cmn_kanryo_hina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmn_kanryo_hina.FormattingEnabled = True
        Me.cmn_kanryo_hina.Location = New System.Drawing.Point(109, 94)
        Me.cmn_kanryo_hina.Name = "cmn_kanryo_hina"
        Me.cmn_kanryo_hina.Size = New System.Drawing.Size(370, 24)
        Me.cmn_kanryo_hina.TabIndex = 7
        '
        'cmn_yotei_hina
        '
        Me.cmn_yotei_hina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmn_yotei_hina.FormattingEnabled = True
        Me.cmn_yotei_hina.Location = New System.Drawing.Point(109, 68)
        Me.cmn_yotei_hina.Name = "cmn_yotei_hina"
        Me.cmn_yotei_hina.Size = New System.Drawing.Size(370, 24)
        Me.cmn_yotei_hina.TabIndex = 6
        '
        'cmb_nyukin_hina
        '
        Me.cmb_nyukin_hina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nyukin_hina.FormattingEnabled = True
        Me.cmb_nyukin_hina.Location = New System.Drawing.Point(109, 42)
        Me.cmb_nyukin_hina.Name = "cmb_nyukin_hina"
        Me.cmb_nyukin_hina.Size = New System.Drawing.Size(370, 24)
        Me.cmb_nyukin_hina.TabIndex = 5
        '
        'cmb_hinagata
        '
        Me.cmb_hinagata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_hinagata.FormattingEnabled = True
        Me.cmb_hinagata.Location = New System.Drawing.Point(109, 16)
        Me.cmb_hinagata.Name = "cmb_hinagata"
        Me.cmb_hinagata.Size = New System.Drawing.Size(370, 24)
        Me.cmb_hinagata.TabIndex = 4
        '
        'ckb_hassou
        '
        Me.ckb_hassou.Location = New System.Drawing.Point(12, 96)
        Me.ckb_hassou.Name = "ckb_hassou"
        Me.ckb_hassou.Size = New System.Drawing.Size(91, 20)
        Me.ckb_hassou.TabIndex = 3
        Me.ckb_hassou.Text = "発送完了"
        Me.ckb_hassou.UseVisualStyleBackColor = True
        '
        'ckb_hassou_yotei
        '
        Me.ckb_hassou_yotei.Location = New System.Drawing.Point(12, 70)
        Me.ckb_hassou_yotei.Name = "ckb_hassou_yotei"
        Me.ckb_hassou_yotei.Size = New System.Drawing.Size(91, 20)
        Me.ckb_hassou_yotei.TabIndex = 2
        Me.ckb_hassou_yotei.Text = "発送予定"
        Me.ckb_hassou_yotei.UseVisualStyleBackColor = True
        '
        'ckb_nyukin
        '
        Me.ckb_nyukin.Location = New System.Drawing.Point(12, 44)
        Me.ckb_nyukin.Name = "ckb_nyukin"
        Me.ckb_nyukin.Size = New System.Drawing.Size(91, 20)
        Me.ckb_nyukin.TabIndex = 1
        Me.ckb_nyukin.Text = "入金確認"
        Me.ckb_nyukin.UseVisualStyleBackColor = True
        '
        'ckb_jutyu
        '
        Me.ckb_jutyu.Location = New System.Drawing.Point(12, 13)
        Me.ckb_jutyu.Name = "ckb_jutyu"
        Me.ckb_jutyu.Size = New System.Drawing.Size(91, 30)
        Me.ckb_jutyu.TabIndex = 0
        Me.ckb_jutyu.Text = "予約確認"
        Me.ckb_jutyu.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(73, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "依頼主:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'b_irai
        '
        Me.b_irai.Location = New System.Drawing.Point(116, 39)
        Me.b_irai.Name = "b_irai"
        Me.b_irai.Size = New System.Drawing.Size(71, 26)
        Me.b_irai.TabIndex = 1
        Me.b_irai.TabStop = False
        Me.b_irai.Text = "検索"
        Me.b_irai.UseVisualStyleBackColor = True
        '
        'lbl_dbcd
        '
        Me.lbl_dbcd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_dbcd.Location = New System.Drawing.Point(381, 5)
        Me.lbl_dbcd.Name = "lbl_dbcd"
        Me.lbl_dbcd.Size = New System.Drawing.Size(59, 23)
        Me.lbl_dbcd.TabIndex = 27
        Me.lbl_dbcd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_irai_id
        '
        Me.lbl_irai_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irai_id.Location = New System.Drawing.Point(370, 42)
        Me.lbl_irai_id.Name = "lbl_irai_id"
        Me.lbl_irai_id.Size = New System.Drawing.Size(67, 23)
        Me.lbl_irai_id.TabIndex = 18
        Me.lbl_irai_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_irai_id.Visible = False
        '
        'lbl_seikyu_id
        '
        Me.lbl_seikyu_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_id.Location = New System.Drawing.Point(370, 75)
        Me.lbl_seikyu_id.Name = "lbl_seikyu_id"
        Me.lbl_seikyu_id.Size = New System.Drawing.Size(67, 23)
        Me.lbl_seikyu_id.TabIndex = 17
        Me.lbl_seikyu_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_seikyu_id.Visible = False
        '
        'lbl_todoke_id
        '
        Me.lbl_todoke_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todoke_id.Location = New System.Drawing.Point(370, 108)
        Me.lbl_todoke_id.Name = "lbl_todoke_id"
        Me.lbl_todoke_id.Size = New System.Drawing.Size(67, 23)
        Me.lbl_todoke_id.TabIndex = 19
        Me.lbl_todoke_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_todoke_id.Visible = False
        '
        'txb_memo
        '
        Me.txb_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txb_memo.Location = New System.Drawing.Point(116, 139)
        Me.txb_memo.MaxLength = 50
        Me.txb_memo.Name = "txb_memo"
        Me.txb_memo.Size = New System.Drawing.Size(325, 23)
        Me.txb_memo.TabIndex = 4
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "お客様情報"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(86, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 26)
        Me.Button1.TabIndex = 51
        Me.Button1.TabStop = False
        Me.Button1.Text = "▼"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(86, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 26)
        Me.Button2.TabIndex = 52
        Me.Button2.TabStop = False
        Me.Button2.Text = "▼"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(86, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 26)
        Me.Button3.TabIndex = 53
        Me.Button3.TabStop = False
        Me.Button3.Text = "▼"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'cms_irai
        '
        Me.cms_irai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_irai.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ToolStripMenuItem, Me.修正ToolStripMenuItem})
        Me.cms_irai.Name = "cms_irai"
        Me.cms_irai.Size = New System.Drawing.Size(109, 48)
        '
        '新規ToolStripMenuItem
        '
        Me.新規ToolStripMenuItem.Name = "新規ToolStripMenuItem"
        Me.新規ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.新規ToolStripMenuItem.Text = "新規"
        '
        '修正ToolStripMenuItem
        '
        Me.修正ToolStripMenuItem.Name = "修正ToolStripMenuItem"
        Me.修正ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.修正ToolStripMenuItem.Text = "修正"
        '
        'cms_seikyu
        '
        Me.cms_seikyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_seikyu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.cms_seikyu.Name = "cms_irai"
        Me.cms_seikyu.Size = New System.Drawing.Size(109, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem1.Text = "新規"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem2.Text = "修正"
        '
        'cms_todoke
        '
        Me.cms_todoke.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_todoke.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.cms_todoke.Name = "cms_irai"
        Me.cms_todoke.Size = New System.Drawing.Size(109, 48)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem3.Text = "新規"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem4.Text = "修正"
        '
        'FrmReservation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 710)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmReservation"
        Me.Text = "予約受付入力"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tp_period.ResumeLayout(False)
        Me.tp_period.PerformLayout()
        Me.pnl_c_yobi.ResumeLayout(False)
        Me.tp_spot.ResumeLayout(False)
        Me.tp_spot.PerformLayout()
        Me.pnl_spot_haitatsu_kibo.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_header.ResumeLayout(False)
        Me.pnl_header.PerformLayout()
        Me.pnl_nosi.ResumeLayout(False)
        Me.pnl_goldenweek.ResumeLayout(False)
        Me.pnl_connect.ResumeLayout(False)
        Me.pnl_yobi.ResumeLayout(False)
        Me.pnl_order_type.ResumeLayout(False)
        Me.gb_connect.ResumeLayout(False)
        Me.cms_irai.ResumeLayout(False)
        Me.cms_seikyu.ResumeLayout(False)
        Me.cms_todoke.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
