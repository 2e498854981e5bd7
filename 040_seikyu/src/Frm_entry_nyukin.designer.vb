Partial Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_entry_nyukin))
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_meisai_itiran = New System.Windows.Forms.Button()
        Me.cb_print_ryosyu = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.GcTabPage1 = New GrapeCity.Win.Containers.GcTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_print_off = New System.Windows.Forms.Button()
        Me.cb_print_on = New System.Windows.Forms.Button()
        Me.cb_off = New System.Windows.Forms.Button()
        Me.cb_on = New System.Windows.Forms.Button()
        Me.gb_nyukin = New System.Windows.Forms.GroupBox()
        Me.rb_nyukin_all = New System.Windows.Forms.RadioButton()
        Me.rb_nyukinzumi = New System.Windows.Forms.RadioButton()
        Me.rb_minyukin = New System.Windows.Forms.RadioButton()
        Me.gb_seikyu = New System.Windows.Forms.GroupBox()
        Me.rb_print_sonota = New System.Windows.Forms.RadioButton()
        Me.rb_print_tyumon = New System.Windows.Forms.RadioButton()
        Me.rb_print_seikyu = New System.Windows.Forms.RadioButton()
        Me.rb_print_all = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_no = New ExTextBoxs.ExTextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rb_nyukin = New System.Windows.Forms.RadioButton()
        Me.rb_ukedt = New System.Windows.Forms.RadioButton()
        Me.rb_seikyudt = New System.Windows.Forms.RadioButton()
        Me.gb_hiduke = New System.Windows.Forms.GroupBox()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mtb_me = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mtb_ms = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mtb_y = New ExTextBoxs.ExTextBox()
        Me.rb_dt2 = New System.Windows.Forms.RadioButton()
        Me.rb_dt1 = New System.Windows.Forms.RadioButton()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.GcTabPage2 = New GrapeCity.Win.Containers.GcTabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list2 = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list2 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_toi = New ExTextBoxs.ExTextBox()
        Me.rb_toino = New System.Windows.Forms.RadioButton()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.cbo_nyukin = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cb_barcode_calendar = New System.Windows.Forms.Button()
        Me.dtp_nyukin = New ExTextBoxs.ExTextBox()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabControl1.SuspendLayout()
        Me.GcTabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb_nyukin.SuspendLayout()
        Me.gb_seikyu.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_meisai_itiran)
        Me.Panel1.Controls.Add(Me.cb_print_ryosyu)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 61)
        Me.Panel1.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(625, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 61)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Text = "SMBCデータ取り込み"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(500, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 61)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_meisai_itiran
        '
        Me.cb_meisai_itiran.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_meisai_itiran.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_meisai_itiran.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_meisai_itiran.Location = New System.Drawing.Point(375, 0)
        Me.cb_meisai_itiran.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_meisai_itiran.Name = "cb_meisai_itiran"
        Me.cb_meisai_itiran.Size = New System.Drawing.Size(125, 61)
        Me.cb_meisai_itiran.TabIndex = 7
        Me.cb_meisai_itiran.TabStop = False
        Me.cb_meisai_itiran.Text = "入金明細一覧表"
        Me.cb_meisai_itiran.UseVisualStyleBackColor = True
        '
        'cb_print_ryosyu
        '
        Me.cb_print_ryosyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_ryosyu.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print_ryosyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_ryosyu.Location = New System.Drawing.Point(250, 0)
        Me.cb_print_ryosyu.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print_ryosyu.Name = "cb_print_ryosyu"
        Me.cb_print_ryosyu.Size = New System.Drawing.Size(125, 61)
        Me.cb_print_ryosyu.TabIndex = 5
        Me.cb_print_ryosyu.TabStop = False
        Me.cb_print_ryosyu.Text = "領収書印刷"
        Me.cb_print_ryosyu.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(125, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 61)
        Me.cb_print.TabIndex = 4
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "抽出者ﾘｽﾄ印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 61)
        Me.cb_update.TabIndex = 3
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 61)
        Me.GcTabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.SelectedStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.RoyalBlue, System.Drawing.Color.White, System.Drawing.Color.Empty, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.ShowFocus = False
        Me.GcTabControl1.Size = New System.Drawing.Size(1008, 668)
        Me.GcTabControl1.TabIndex = 5
        Me.GcTabControl1.TabPages.Add(Me.GcTabPage1)
        Me.GcTabControl1.TabPages.Add(Me.GcTabPage2)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.MintCream, System.Drawing.Color.Gray, System.Drawing.Color.Empty, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0), New System.Drawing.Size(0, 0))
        '
        'GcTabPage1
        '
        Me.GcTabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.GcTabPage1.Location = New System.Drawing.Point(4, 37)
        Me.GcTabPage1.Name = "GcTabPage1"
        Me.GcTabPage1.Size = New System.Drawing.Size(1000, 627)
        Me.GcTabPage1.TabIndex = 0
        Me.GcTabPage1.Text = "手動"
        Me.GcTabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 211.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(994, 621)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_print_off)
        Me.Panel2.Controls.Add(Me.cb_print_on)
        Me.Panel2.Controls.Add(Me.cb_off)
        Me.Panel2.Controls.Add(Me.cb_on)
        Me.Panel2.Controls.Add(Me.gb_nyukin)
        Me.Panel2.Controls.Add(Me.gb_seikyu)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_no)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.gb_hiduke)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.txt_con)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 211)
        Me.Panel2.TabIndex = 0
        '
        'cb_print_off
        '
        Me.cb_print_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_off.Location = New System.Drawing.Point(67, 174)
        Me.cb_print_off.Name = "cb_print_off"
        Me.cb_print_off.Size = New System.Drawing.Size(65, 28)
        Me.cb_print_off.TabIndex = 28
        Me.cb_print_off.Text = "全てOFF"
        Me.cb_print_off.UseVisualStyleBackColor = True
        '
        'cb_print_on
        '
        Me.cb_print_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_on.Location = New System.Drawing.Point(3, 174)
        Me.cb_print_on.Name = "cb_print_on"
        Me.cb_print_on.Size = New System.Drawing.Size(65, 28)
        Me.cb_print_on.TabIndex = 27
        Me.cb_print_on.Text = "全てON"
        Me.cb_print_on.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(502, 174)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(65, 28)
        Me.cb_off.TabIndex = 26
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on.Location = New System.Drawing.Point(438, 174)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(65, 28)
        Me.cb_on.TabIndex = 25
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'gb_nyukin
        '
        Me.gb_nyukin.Controls.Add(Me.rb_nyukin_all)
        Me.gb_nyukin.Controls.Add(Me.rb_nyukinzumi)
        Me.gb_nyukin.Controls.Add(Me.rb_minyukin)
        Me.gb_nyukin.ForeColor = System.Drawing.Color.Black
        Me.gb_nyukin.Location = New System.Drawing.Point(419, 117)
        Me.gb_nyukin.Name = "gb_nyukin"
        Me.gb_nyukin.Size = New System.Drawing.Size(266, 45)
        Me.gb_nyukin.TabIndex = 5
        Me.gb_nyukin.TabStop = False
        Me.gb_nyukin.Text = "入金状態"
        '
        'rb_nyukin_all
        '
        Me.rb_nyukin_all.AutoSize = True
        Me.rb_nyukin_all.Location = New System.Drawing.Point(182, 19)
        Me.rb_nyukin_all.Name = "rb_nyukin_all"
        Me.rb_nyukin_all.Size = New System.Drawing.Size(74, 20)
        Me.rb_nyukin_all.TabIndex = 2
        Me.rb_nyukin_all.Text = "すべて"
        Me.rb_nyukin_all.UseVisualStyleBackColor = True
        '
        'rb_nyukinzumi
        '
        Me.rb_nyukinzumi.AutoSize = True
        Me.rb_nyukinzumi.Location = New System.Drawing.Point(100, 19)
        Me.rb_nyukinzumi.Name = "rb_nyukinzumi"
        Me.rb_nyukinzumi.Size = New System.Drawing.Size(74, 20)
        Me.rb_nyukinzumi.TabIndex = 1
        Me.rb_nyukinzumi.Text = "入金済"
        Me.rb_nyukinzumi.UseVisualStyleBackColor = True
        '
        'rb_minyukin
        '
        Me.rb_minyukin.AutoSize = True
        Me.rb_minyukin.Checked = True
        Me.rb_minyukin.Location = New System.Drawing.Point(18, 19)
        Me.rb_minyukin.Name = "rb_minyukin"
        Me.rb_minyukin.Size = New System.Drawing.Size(74, 20)
        Me.rb_minyukin.TabIndex = 0
        Me.rb_minyukin.TabStop = True
        Me.rb_minyukin.Text = "未入金"
        Me.rb_minyukin.UseVisualStyleBackColor = True
        '
        'gb_seikyu
        '
        Me.gb_seikyu.Controls.Add(Me.rb_print_sonota)
        Me.gb_seikyu.Controls.Add(Me.rb_print_tyumon)
        Me.gb_seikyu.Controls.Add(Me.rb_print_seikyu)
        Me.gb_seikyu.Controls.Add(Me.rb_print_all)
        Me.gb_seikyu.ForeColor = System.Drawing.Color.Black
        Me.gb_seikyu.Location = New System.Drawing.Point(6, 101)
        Me.gb_seikyu.Name = "gb_seikyu"
        Me.gb_seikyu.Size = New System.Drawing.Size(395, 69)
        Me.gb_seikyu.TabIndex = 4
        Me.gb_seikyu.TabStop = False
        Me.gb_seikyu.Text = "請求書印刷"
        '
        'rb_print_sonota
        '
        Me.rb_print_sonota.AutoSize = True
        Me.rb_print_sonota.Location = New System.Drawing.Point(194, 44)
        Me.rb_print_sonota.Name = "rb_print_sonota"
        Me.rb_print_sonota.Size = New System.Drawing.Size(74, 20)
        Me.rb_print_sonota.TabIndex = 3
        Me.rb_print_sonota.Text = "その他"
        Me.rb_print_sonota.UseVisualStyleBackColor = True
        '
        'rb_print_tyumon
        '
        Me.rb_print_tyumon.AutoSize = True
        Me.rb_print_tyumon.Location = New System.Drawing.Point(194, 19)
        Me.rb_print_tyumon.Name = "rb_print_tyumon"
        Me.rb_print_tyumon.Size = New System.Drawing.Size(186, 20)
        Me.rb_print_tyumon.TabIndex = 1
        Me.rb_print_tyumon.Text = "注文受付登録より印刷"
        Me.rb_print_tyumon.UseVisualStyleBackColor = True
        '
        'rb_print_seikyu
        '
        Me.rb_print_seikyu.AutoSize = True
        Me.rb_print_seikyu.Location = New System.Drawing.Point(16, 44)
        Me.rb_print_seikyu.Name = "rb_print_seikyu"
        Me.rb_print_seikyu.Size = New System.Drawing.Size(170, 20)
        Me.rb_print_seikyu.TabIndex = 2
        Me.rb_print_seikyu.Text = "請求書印刷より印刷"
        Me.rb_print_seikyu.UseVisualStyleBackColor = True
        '
        'rb_print_all
        '
        Me.rb_print_all.AutoSize = True
        Me.rb_print_all.Checked = True
        Me.rb_print_all.Location = New System.Drawing.Point(16, 19)
        Me.rb_print_all.Name = "rb_print_all"
        Me.rb_print_all.Size = New System.Drawing.Size(74, 20)
        Me.rb_print_all.TabIndex = 0
        Me.rb_print_all.TabStop = True
        Me.rb_print_all.Text = "すべて"
        Me.rb_print_all.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(354, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 23)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "請求№:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_no
        '
        Me.txt_no.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_no.Format = "000000"
        Me.txt_no.GetNonFormatText = ""
        Me.txt_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no.Location = New System.Drawing.Point(422, 72)
        Me.txt_no.MaxLength = 6
        Me.txt_no.Name = "txt_no"
        Me.txt_no.OriginalBackColor = System.Drawing.Color.White
        Me.txt_no.OriginalText = ""
        Me.txt_no.Size = New System.Drawing.Size(56, 23)
        Me.txt_no.TabIndex = 3
        Me.txt_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rb_nyukin)
        Me.Panel5.Controls.Add(Me.rb_ukedt)
        Me.Panel5.Controls.Add(Me.rb_seikyudt)
        Me.Panel5.Location = New System.Drawing.Point(22, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(261, 25)
        Me.Panel5.TabIndex = 0
        '
        'rb_nyukin
        '
        Me.rb_nyukin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_nyukin.Location = New System.Drawing.Point(172, 2)
        Me.rb_nyukin.Name = "rb_nyukin"
        Me.rb_nyukin.Size = New System.Drawing.Size(73, 19)
        Me.rb_nyukin.TabIndex = 2
        Me.rb_nyukin.Text = "入金日"
        Me.rb_nyukin.UseVisualStyleBackColor = True
        '
        'rb_ukedt
        '
        Me.rb_ukedt.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_ukedt.Location = New System.Drawing.Point(93, 3)
        Me.rb_ukedt.Name = "rb_ukedt"
        Me.rb_ukedt.Size = New System.Drawing.Size(73, 19)
        Me.rb_ukedt.TabIndex = 0
        Me.rb_ukedt.Text = "受付日"
        Me.rb_ukedt.UseVisualStyleBackColor = True
        '
        'rb_seikyudt
        '
        Me.rb_seikyudt.Checked = True
        Me.rb_seikyudt.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_seikyudt.Location = New System.Drawing.Point(1, 3)
        Me.rb_seikyudt.Name = "rb_seikyudt"
        Me.rb_seikyudt.Size = New System.Drawing.Size(92, 19)
        Me.rb_seikyudt.TabIndex = 1
        Me.rb_seikyudt.TabStop = True
        Me.rb_seikyudt.Text = "請求日"
        Me.rb_seikyudt.UseVisualStyleBackColor = True
        '
        'gb_hiduke
        '
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_e)
        Me.gb_hiduke.Controls.Add(Me.txt_dte)
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_s)
        Me.gb_hiduke.Controls.Add(Me.lbl_dt_kara)
        Me.gb_hiduke.Controls.Add(Me.txt_dts)
        Me.gb_hiduke.Controls.Add(Me.Label4)
        Me.gb_hiduke.Controls.Add(Me.mtb_me)
        Me.gb_hiduke.Controls.Add(Me.Label3)
        Me.gb_hiduke.Controls.Add(Me.Label2)
        Me.gb_hiduke.Controls.Add(Me.mtb_ms)
        Me.gb_hiduke.Controls.Add(Me.Label6)
        Me.gb_hiduke.Controls.Add(Me.mtb_y)
        Me.gb_hiduke.Controls.Add(Me.rb_dt2)
        Me.gb_hiduke.Controls.Add(Me.rb_dt1)
        Me.gb_hiduke.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_hiduke.Location = New System.Drawing.Point(6, 8)
        Me.gb_hiduke.Name = "gb_hiduke"
        Me.gb_hiduke.Size = New System.Drawing.Size(320, 84)
        Me.gb_hiduke.TabIndex = 0
        Me.gb_hiduke.TabStop = False
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(277, 54)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 33
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dte.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(189, 54)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 6
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(124, 54)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 31
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(155, 55)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 34
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dts.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(36, 54)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 5
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(218, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_me
        '
        Me.mtb_me.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_me.Enabled = False
        Me.mtb_me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_me.Format = "00"
        Me.mtb_me.GetNonFormatText = ""
        Me.mtb_me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_me.Location = New System.Drawing.Point(190, 22)
        Me.mtb_me.Name = "mtb_me"
        Me.mtb_me.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_me.OriginalText = ""
        Me.mtb_me.Size = New System.Drawing.Size(24, 23)
        Me.mtb_me.TabIndex = 3
        Me.mtb_me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(155, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "～"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_ms
        '
        Me.mtb_ms.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_ms.Enabled = False
        Me.mtb_ms.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_ms.Format = "00"
        Me.mtb_ms.GetNonFormatText = ""
        Me.mtb_ms.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_ms.Location = New System.Drawing.Point(103, 22)
        Me.mtb_ms.Name = "mtb_ms"
        Me.mtb_ms.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_ms.OriginalText = ""
        Me.mtb_ms.Size = New System.Drawing.Size(24, 23)
        Me.mtb_ms.TabIndex = 2
        Me.mtb_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(78, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 19)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_y
        '
        Me.mtb_y.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_y.Enabled = False
        Me.mtb_y.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_y.Format = "0000"
        Me.mtb_y.GetNonFormatText = ""
        Me.mtb_y.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_y.Location = New System.Drawing.Point(36, 22)
        Me.mtb_y.Name = "mtb_y"
        Me.mtb_y.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_y.OriginalText = ""
        Me.mtb_y.Size = New System.Drawing.Size(39, 23)
        Me.mtb_y.TabIndex = 1
        Me.mtb_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_dt2
        '
        Me.rb_dt2.AutoSize = True
        Me.rb_dt2.Checked = True
        Me.rb_dt2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt2.Location = New System.Drawing.Point(16, 59)
        Me.rb_dt2.Name = "rb_dt2"
        Me.rb_dt2.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt2.TabIndex = 4
        Me.rb_dt2.TabStop = True
        Me.rb_dt2.UseVisualStyleBackColor = True
        '
        'rb_dt1
        '
        Me.rb_dt1.AutoSize = True
        Me.rb_dt1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt1.Location = New System.Drawing.Point(16, 27)
        Me.rb_dt1.Name = "rb_dt1"
        Me.rb_dt1.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt1.TabIndex = 0
        Me.rb_dt1.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(628, 58)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 6
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb_tel)
        Me.Panel3.Controls.Add(Me.rb_name)
        Me.Panel3.Controls.Add(Me.rb_kana)
        Me.Panel3.Location = New System.Drawing.Point(349, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(286, 24)
        Me.Panel3.TabIndex = 1
        '
        'rb_tel
        '
        Me.rb_tel.Location = New System.Drawing.Point(194, 3)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(91, 20)
        Me.rb_tel.TabIndex = 2
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.Location = New System.Drawing.Point(99, 3)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(91, 20)
        Me.rb_name.TabIndex = 1
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.Location = New System.Drawing.Point(6, 3)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(91, 20)
        Me.rb_kana.TabIndex = 0
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(355, 39)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 23)
        Me.txt_con.TabIndex = 2
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 214)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(988, 404)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 21
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "領収書印刷"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "請求先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "請求№"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "請求日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "請求額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "入金確定"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "入金方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "入金日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "入金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "DBコード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "請求登録日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "値引き前金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "明細数"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "領収書印刷"
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 80.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 50
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).Label = "請求先名"
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 136.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 15
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "請求№"
        Me.fps_list.Columns.Get(2).Width = 77.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        Me.fps_list.Columns.Get(3).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(3).Label = "請求日"
        Me.fps_list.Columns.Get(3).Width = 90.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 999999999.0R
        NumberCellType1.MinimumValue = -999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = NumberCellType1
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(4).Label = "請求額"
        Me.fps_list.Columns.Get(4).Width = 97.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(5).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).Label = "入金確定"
        Me.fps_list.Columns.Get(5).Width = 61.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.fps_list.Columns.Get(6).CellType = ComboBoxCellType1
        Me.fps_list.Columns.Get(6).Label = "入金方法"
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 128.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        Me.fps_list.Columns.Get(7).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(7).Label = "入金日"
        Me.fps_list.Columns.Get(7).Width = 90.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "▼"
        Me.fps_list.Columns.Get(8).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(8).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(8).Width = 18.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999999.0R
        NumberCellType2.MinimumValue = -999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType2
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(9).Label = "入金額"
        Me.fps_list.Columns.Get(9).Width = 97.0!
        Me.fps_list.Columns.Get(10).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(10).Label = " "
        Me.fps_list.Columns.Get(10).Locked = True
        Me.fps_list.Columns.Get(10).Width = 78.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(11).CellType = TextCellType3
        Me.fps_list.Columns.Get(11).Label = "電話番号"
        Me.fps_list.Columns.Get(11).Width = 112.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(12).CellType = TextCellType4
        Me.fps_list.Columns.Get(12).Label = "県"
        Me.fps_list.Columns.Get(12).Width = 72.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(13).CellType = TextCellType5
        Me.fps_list.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(13).Label = "受付番号"
        Me.fps_list.Columns.Get(13).Width = 61.0!
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9999999.0R
        NumberCellType3.MinimumValue = 0R
        Me.fps_list.Columns.Get(14).CellType = NumberCellType3
        Me.fps_list.Columns.Get(14).Label = "DBコード"
        Me.fps_list.Columns.Get(14).Width = 82.0!
        Me.fps_list.Columns.Get(15).Label = "請求登録日"
        Me.fps_list.Columns.Get(15).Width = 94.0!
        Me.fps_list.Columns.Get(16).Label = "更新FLG"
        Me.fps_list.Columns.Get(16).Width = 76.0!
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(17).CellType = TextCellType6
        Me.fps_list.Columns.Get(17).Visible = False
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(18).CellType = TextCellType7
        Me.fps_list.Columns.Get(18).Visible = False
        Me.fps_list.Columns.Get(19).AllowAutoSort = True
        NumberCellType4.AllowEditorVerticalAlign = True
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 999999999.0R
        NumberCellType4.MinimumValue = -999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.fps_list.Columns.Get(19).CellType = NumberCellType4
        Me.fps_list.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(19).Label = "値引き前金額"
        Me.fps_list.Columns.Get(19).Width = 97.0!
        NumberCellType5.AllowEditorVerticalAlign = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 10000000.0R
        NumberCellType5.MinimumValue = -10000000.0R
        Me.fps_list.Columns.Get(20).CellType = NumberCellType5
        Me.fps_list.Columns.Get(20).Label = "明細数"
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GcTabPage2
        '
        Me.GcTabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.GcTabPage2.Location = New System.Drawing.Point(4, 37)
        Me.GcTabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.GcTabPage2.Name = "GcTabPage2"
        Me.GcTabPage2.Size = New System.Drawing.Size(1000, 627)
        Me.GcTabPage2.TabIndex = 1
        Me.GcTabPage2.Text = "簡易連続入金入力"
        Me.GcTabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.fp_list2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(994, 621)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'fp_list2
        '
        Me.fp_list2.AccessibleDescription = "fp_list2, Sheet1, Row 0, Column 0, "
        Me.fp_list2.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp_list2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list2.EditModePermanent = True
        Me.fp_list2.EditModeReplace = True
        Me.fp_list2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.Location = New System.Drawing.Point(3, 105)
        Me.fp_list2.Name = "fp_list2"
        Me.fp_list2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list2})
        Me.fp_list2.Size = New System.Drawing.Size(988, 513)
        Me.fp_list2.TabIndex = 4
        Me.fp_list2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list2
        '
        Me.fps_list2.Reset()
        Me.fps_list2.SheetName = "Sheet1"
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list2.ColumnCount = 2
        Me.fps_list2.RowCount = 1
        Me.fps_list2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list2.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Value = "請求№"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 1).Value = "登録状況"
        Me.fps_list2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list2.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType8.MaxLength = 6
        Me.fps_list2.Columns.Get(0).CellType = TextCellType8
        Me.fps_list2.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(0).Label = "請求№"
        Me.fps_list2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(0).Width = 100.0!
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list2.Columns.Get(1).CellType = TextCellType9
        Me.fps_list2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(1).Label = "登録状況"
        Me.fps_list2.Columns.Get(1).Locked = True
        Me.fps_list2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(1).Width = 487.0!
        Me.fps_list2.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list2.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list2.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list2.RowHeader.Columns.Default.Resizable = False
        Me.fps_list2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.Rows.Default.Height = 26.0!
        Me.fps_list2.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.txt_toi)
        Me.Panel4.Controls.Add(Me.rb_toino)
        Me.Panel4.Controls.Add(Me.rb_seikyu)
        Me.Panel4.Controls.Add(Me.cbo_nyukin)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.cb_barcode_calendar)
        Me.Panel4.Controls.Add(Me.dtp_nyukin)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(994, 102)
        Me.Panel4.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(459, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 25)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "→"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(485, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 39)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "問い合せ番号の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "上8桁を入力して下さい"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'txt_toi
        '
        Me.txt_toi.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_toi.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_toi.Format = "00000000"
        Me.txt_toi.GetNonFormatText = "00000000"
        Me.txt_toi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_toi.Location = New System.Drawing.Point(676, 11)
        Me.txt_toi.MaxLength = 8
        Me.txt_toi.Name = "txt_toi"
        Me.txt_toi.OriginalBackColor = System.Drawing.Color.White
        Me.txt_toi.OriginalText = "00000000"
        Me.txt_toi.Size = New System.Drawing.Size(117, 31)
        Me.txt_toi.TabIndex = 62
        Me.txt_toi.Text = "00000000"
        Me.txt_toi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_toi.Visible = False
        '
        'rb_toino
        '
        Me.rb_toino.AutoSize = True
        Me.rb_toino.Location = New System.Drawing.Point(207, 12)
        Me.rb_toino.Name = "rb_toino"
        Me.rb_toino.Size = New System.Drawing.Size(244, 28)
        Me.rb_toino.TabIndex = 61
        Me.rb_toino.Text = "問い合せ番号で登録"
        Me.rb_toino.UseVisualStyleBackColor = True
        '
        'rb_seikyu
        '
        Me.rb_seikyu.AutoSize = True
        Me.rb_seikyu.Checked = True
        Me.rb_seikyu.Location = New System.Drawing.Point(7, 12)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(172, 28)
        Me.rb_seikyu.TabIndex = 60
        Me.rb_seikyu.TabStop = True
        Me.rb_seikyu.Text = "請求№で登録"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'cbo_nyukin
        '
        Me.cbo_nyukin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_nyukin.FormattingEnabled = True
        Me.cbo_nyukin.Location = New System.Drawing.Point(426, 59)
        Me.cbo_nyukin.Name = "cbo_nyukin"
        Me.cbo_nyukin.Size = New System.Drawing.Size(380, 32)
        Me.cbo_nyukin.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(302, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 24)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "入金方法:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "入金日:"
        '
        'cb_barcode_calendar
        '
        Me.cb_barcode_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_barcode_calendar.Location = New System.Drawing.Point(239, 59)
        Me.cb_barcode_calendar.Name = "cb_barcode_calendar"
        Me.cb_barcode_calendar.Size = New System.Drawing.Size(30, 33)
        Me.cb_barcode_calendar.TabIndex = 19
        Me.cb_barcode_calendar.Text = "▼"
        Me.cb_barcode_calendar.UseVisualStyleBackColor = True
        '
        'dtp_nyukin
        '
        Me.dtp_nyukin.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_nyukin.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_nyukin.Format = "yyyy/MM/dd"
        Me.dtp_nyukin.GetNonFormatText = "20091231"
        Me.dtp_nyukin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_nyukin.Location = New System.Drawing.Point(103, 60)
        Me.dtp_nyukin.MaxLength = 10
        Me.dtp_nyukin.Name = "dtp_nyukin"
        Me.dtp_nyukin.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_nyukin.OriginalText = "2009/12/31"
        Me.dtp_nyukin.Size = New System.Drawing.Size(135, 31)
        Me.dtp_nyukin.TabIndex = 18
        Me.dtp_nyukin.Text = "2009/12/31"
        Me.dtp_nyukin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_entry_nyukin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Frm_entry_nyukin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "入金入力"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabControl1.ResumeLayout(False)
        Me.GcTabPage1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gb_nyukin.ResumeLayout(False)
        Me.gb_nyukin.PerformLayout()
        Me.gb_seikyu.ResumeLayout(False)
        Me.gb_seikyu.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
