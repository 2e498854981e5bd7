Partial Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("checkstyle")
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("datestyleWithBackColor")
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_hassou))
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("buttonstyle")
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("centeralign")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("leftalign")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("rightalign")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("datestyle")
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("numericstyle")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.cb_sollatec = New System.Windows.Forms.Button
        Me.cb_search_mi = New System.Windows.Forms.Button
        Me.cb_off = New System.Windows.Forms.Button
        Me.cb_on = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cb_search_sumi = New System.Windows.Forms.Button
        Me.cmb_syobun = New System.Windows.Forms.ComboBox
        Me.cmb_syohin = New System.Windows.Forms.ComboBox
        Me.rb_syobun = New System.Windows.Forms.RadioButton
        Me.rb_syohin = New System.Windows.Forms.RadioButton
        Me.txt_gyo = New ExTextBoxs.ExTextBox
        Me.txt_ukeno = New ExTextBoxs.ExTextBox
        Me.pnl_joken = New System.Windows.Forms.Panel
        Me.rb10 = New System.Windows.Forms.RadioButton
        Me.txt_no1 = New ExTextBoxs.ExTextBox
        Me.txt_no2 = New ExTextBoxs.ExTextBox
        Me.cb_manual_clae = New System.Windows.Forms.Button
        Me.rb9 = New System.Windows.Forms.RadioButton
        Me.dtp_hidukee = New ExTextBoxs.ExTextBox
        Me.cb_manual_cals = New System.Windows.Forms.Button
        Me.lbl_kara = New System.Windows.Forms.Label
        Me.dtp_hidukes = New ExTextBoxs.ExTextBox
        Me.rb8 = New System.Windows.Forms.RadioButton
        Me.rb7 = New System.Windows.Forms.RadioButton
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb6 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb5 = New System.Windows.Forms.RadioButton
        Me.cbo_dentype = New System.Windows.Forms.ComboBox
        Me.cbo_tekiyo = New System.Windows.Forms.ComboBox
        Me.txt_sitei = New ExTextBoxs.ExTextBox
        Me.gb_custkbn = New System.Windows.Forms.GroupBox
        Me.rb_seikyu = New System.Windows.Forms.RadioButton
        Me.rb_todoke = New System.Windows.Forms.RadioButton
        Me.rb_irai = New System.Windows.Forms.RadioButton
        Me.rb_all = New System.Windows.Forms.RadioButton
        Me.gb_hiduke = New System.Windows.Forms.GroupBox
        Me.cb_uke_calendare = New System.Windows.Forms.Button
        Me.cb_uke_calendars = New System.Windows.Forms.Button
        Me.dtp_e = New ExTextBoxs.ExTextBox
        Me.dtp_s = New ExTextBoxs.ExTextBox
        Me.mtb_me = New ExTextBoxs.ExTextBox
        Me.mtb_ms = New ExTextBoxs.ExTextBox
        Me.mtb_y = New ExTextBoxs.ExTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rb_dt2 = New System.Windows.Forms.RadioButton
        Me.rb_dt1 = New System.Windows.Forms.RadioButton
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.cb_barcode_calendar = New System.Windows.Forms.Button
        Me.dtp_hassou = New ExTextBoxs.ExTextBox
        Me.fp_list2 = New FarPoint.Win.Spread.FpSpread
        Me.fps_list2 = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_save = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_joken.SuspendLayout()
        Me.gb_custkbn.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 62)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1005, 664)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TabPage1.Size = New System.Drawing.Size(997, 626)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "手動　"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 184.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(997, 620)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cb_sollatec)
        Me.Panel1.Controls.Add(Me.cb_search_mi)
        Me.Panel1.Controls.Add(Me.cb_off)
        Me.Panel1.Controls.Add(Me.cb_on)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cb_search_sumi)
        Me.Panel1.Controls.Add(Me.cmb_syobun)
        Me.Panel1.Controls.Add(Me.cmb_syohin)
        Me.Panel1.Controls.Add(Me.rb_syobun)
        Me.Panel1.Controls.Add(Me.rb_syohin)
        Me.Panel1.Controls.Add(Me.txt_gyo)
        Me.Panel1.Controls.Add(Me.txt_ukeno)
        Me.Panel1.Controls.Add(Me.pnl_joken)
        Me.Panel1.Controls.Add(Me.gb_custkbn)
        Me.Panel1.Controls.Add(Me.gb_hiduke)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 178)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(847, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 34)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "ゆうパック" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "発送日自動登録"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cb_sollatec
        '
        Me.cb_sollatec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_sollatec.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_sollatec.Location = New System.Drawing.Point(704, 140)
        Me.cb_sollatec.Name = "cb_sollatec"
        Me.cb_sollatec.Size = New System.Drawing.Size(140, 34)
        Me.cb_sollatec.TabIndex = 32
        Me.cb_sollatec.Text = "クロネコヤマト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "発送日自動登録"
        Me.cb_sollatec.UseVisualStyleBackColor = True
        Me.cb_sollatec.Visible = False
        '
        'cb_search_mi
        '
        Me.cb_search_mi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search_mi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search_mi.Location = New System.Drawing.Point(280, 140)
        Me.cb_search_mi.Name = "cb_search_mi"
        Me.cb_search_mi.Size = New System.Drawing.Size(206, 34)
        Me.cb_search_mi.TabIndex = 31
        Me.cb_search_mi.Text = "未発送を検索"
        Me.cb_search_mi.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(69, 150)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(64, 24)
        Me.cb_off.TabIndex = 30
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on.Location = New System.Drawing.Point(4, 150)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(64, 24)
        Me.cb_on.TabIndex = 29
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(161, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "受付番号:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_search_sumi
        '
        Me.cb_search_sumi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search_sumi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search_sumi.Location = New System.Drawing.Point(492, 140)
        Me.cb_search_sumi.Name = "cb_search_sumi"
        Me.cb_search_sumi.Size = New System.Drawing.Size(206, 34)
        Me.cb_search_sumi.TabIndex = 26
        Me.cb_search_sumi.Text = "発送済を検索"
        Me.cb_search_sumi.UseVisualStyleBackColor = True
        '
        'cmb_syobun
        '
        Me.cmb_syobun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_syobun.FormattingEnabled = True
        Me.cmb_syobun.Location = New System.Drawing.Point(675, 111)
        Me.cmb_syobun.Name = "cmb_syobun"
        Me.cmb_syobun.Size = New System.Drawing.Size(244, 24)
        Me.cmb_syobun.TabIndex = 7
        '
        'cmb_syohin
        '
        Me.cmb_syohin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syohin.Enabled = False
        Me.cmb_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_syohin.FormattingEnabled = True
        Me.cmb_syohin.Location = New System.Drawing.Point(344, 111)
        Me.cmb_syohin.Name = "cmb_syohin"
        Me.cmb_syohin.Size = New System.Drawing.Size(220, 24)
        Me.cmb_syohin.TabIndex = 5
        '
        'rb_syobun
        '
        Me.rb_syobun.AutoSize = True
        Me.rb_syobun.Checked = True
        Me.rb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_syobun.Location = New System.Drawing.Point(579, 112)
        Me.rb_syobun.Name = "rb_syobun"
        Me.rb_syobun.Size = New System.Drawing.Size(90, 20)
        Me.rb_syobun.TabIndex = 6
        Me.rb_syobun.TabStop = True
        Me.rb_syobun.Text = "商品分類"
        Me.rb_syobun.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_syohin.Location = New System.Drawing.Point(280, 112)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 4
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
        '
        'txt_gyo
        '
        Me.txt_gyo.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_gyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gyo.Format = "00"
        Me.txt_gyo.GetNonFormatText = ""
        Me.txt_gyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_gyo.Location = New System.Drawing.Point(183, 111)
        Me.txt_gyo.MaxLength = 2
        Me.txt_gyo.Name = "txt_gyo"
        Me.txt_gyo.OriginalBackColor = System.Drawing.Color.White
        Me.txt_gyo.OriginalText = ""
        Me.txt_gyo.Size = New System.Drawing.Size(27, 23)
        Me.txt_gyo.TabIndex = 3
        Me.txt_gyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ukeno
        '
        Me.txt_ukeno.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_ukeno.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_ukeno.Format = "000000"
        Me.txt_ukeno.GetNonFormatText = ""
        Me.txt_ukeno.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ukeno.Location = New System.Drawing.Point(92, 111)
        Me.txt_ukeno.MaxLength = 6
        Me.txt_ukeno.Name = "txt_ukeno"
        Me.txt_ukeno.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ukeno.OriginalText = ""
        Me.txt_ukeno.Size = New System.Drawing.Size(63, 23)
        Me.txt_ukeno.TabIndex = 2
        Me.txt_ukeno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnl_joken
        '
        Me.pnl_joken.Controls.Add(Me.rb10)
        Me.pnl_joken.Controls.Add(Me.txt_no1)
        Me.pnl_joken.Controls.Add(Me.txt_no2)
        Me.pnl_joken.Controls.Add(Me.cb_manual_clae)
        Me.pnl_joken.Controls.Add(Me.rb9)
        Me.pnl_joken.Controls.Add(Me.dtp_hidukee)
        Me.pnl_joken.Controls.Add(Me.cb_manual_cals)
        Me.pnl_joken.Controls.Add(Me.lbl_kara)
        Me.pnl_joken.Controls.Add(Me.dtp_hidukes)
        Me.pnl_joken.Controls.Add(Me.rb8)
        Me.pnl_joken.Controls.Add(Me.rb7)
        Me.pnl_joken.Controls.Add(Me.rb4)
        Me.pnl_joken.Controls.Add(Me.rb3)
        Me.pnl_joken.Controls.Add(Me.rb6)
        Me.pnl_joken.Controls.Add(Me.rb2)
        Me.pnl_joken.Controls.Add(Me.rb1)
        Me.pnl_joken.Controls.Add(Me.rb5)
        Me.pnl_joken.Controls.Add(Me.cbo_dentype)
        Me.pnl_joken.Controls.Add(Me.cbo_tekiyo)
        Me.pnl_joken.Controls.Add(Me.txt_sitei)
        Me.pnl_joken.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl_joken.Location = New System.Drawing.Point(313, 42)
        Me.pnl_joken.Name = "pnl_joken"
        Me.pnl_joken.Size = New System.Drawing.Size(682, 61)
        Me.pnl_joken.TabIndex = 4
        '
        'rb10
        '
        Me.rb10.Location = New System.Drawing.Point(155, 28)
        Me.rb10.Name = "rb10"
        Me.rb10.Size = New System.Drawing.Size(96, 20)
        Me.rb10.TabIndex = 24
        Me.rb10.Text = "発送予定日"
        Me.rb10.UseVisualStyleBackColor = True
        '
        'txt_no1
        '
        Me.txt_no1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_no1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_no1.Format = "000000"
        Me.txt_no1.GetNonFormatText = ""
        Me.txt_no1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no1.Location = New System.Drawing.Point(423, 3)
        Me.txt_no1.MaxLength = 6
        Me.txt_no1.Name = "txt_no1"
        Me.txt_no1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_no1.OriginalText = ""
        Me.txt_no1.Size = New System.Drawing.Size(58, 23)
        Me.txt_no1.TabIndex = 9
        Me.txt_no1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_no2
        '
        Me.txt_no2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_no2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_no2.Format = "000000"
        Me.txt_no2.GetNonFormatText = ""
        Me.txt_no2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no2.Location = New System.Drawing.Point(423, 32)
        Me.txt_no2.MaxLength = 6
        Me.txt_no2.Name = "txt_no2"
        Me.txt_no2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_no2.OriginalText = ""
        Me.txt_no2.Size = New System.Drawing.Size(58, 23)
        Me.txt_no2.TabIndex = 10
        Me.txt_no2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_manual_clae
        '
        Me.cb_manual_clae.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_manual_clae.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_manual_clae.Location = New System.Drawing.Point(515, 32)
        Me.cb_manual_clae.Name = "cb_manual_clae"
        Me.cb_manual_clae.Size = New System.Drawing.Size(25, 23)
        Me.cb_manual_clae.TabIndex = 16
        Me.cb_manual_clae.TabStop = False
        Me.cb_manual_clae.Text = "▼"
        Me.cb_manual_clae.UseVisualStyleBackColor = True
        '
        'rb9
        '
        Me.rb9.Location = New System.Drawing.Point(155, 6)
        Me.rb9.Name = "rb9"
        Me.rb9.Size = New System.Drawing.Size(96, 20)
        Me.rb9.TabIndex = 2
        Me.rb9.Text = "受付番号"
        Me.rb9.UseVisualStyleBackColor = True
        '
        'dtp_hidukee
        '
        Me.dtp_hidukee.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hidukee.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hidukee.Format = "yyyy/MM/dd"
        Me.dtp_hidukee.GetNonFormatText = ""
        Me.dtp_hidukee.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hidukee.Location = New System.Drawing.Point(423, 32)
        Me.dtp_hidukee.MaxLength = 10
        Me.dtp_hidukee.Name = "dtp_hidukee"
        Me.dtp_hidukee.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hidukee.OriginalText = ""
        Me.dtp_hidukee.Size = New System.Drawing.Size(91, 23)
        Me.dtp_hidukee.TabIndex = 12
        Me.dtp_hidukee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_manual_cals
        '
        Me.cb_manual_cals.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_manual_cals.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_manual_cals.Location = New System.Drawing.Point(515, 3)
        Me.cb_manual_cals.Name = "cb_manual_cals"
        Me.cb_manual_cals.Size = New System.Drawing.Size(25, 23)
        Me.cb_manual_cals.TabIndex = 15
        Me.cb_manual_cals.TabStop = False
        Me.cb_manual_cals.Text = "▼"
        Me.cb_manual_cals.UseVisualStyleBackColor = True
        '
        'lbl_kara
        '
        Me.lbl_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kara.Location = New System.Drawing.Point(399, 28)
        Me.lbl_kara.Name = "lbl_kara"
        Me.lbl_kara.Size = New System.Drawing.Size(23, 22)
        Me.lbl_kara.TabIndex = 23
        Me.lbl_kara.Text = "～"
        Me.lbl_kara.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_hidukes
        '
        Me.dtp_hidukes.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hidukes.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hidukes.Format = "yyyy/MM/dd"
        Me.dtp_hidukes.GetNonFormatText = ""
        Me.dtp_hidukes.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hidukes.Location = New System.Drawing.Point(423, 3)
        Me.dtp_hidukes.MaxLength = 10
        Me.dtp_hidukes.Name = "dtp_hidukes"
        Me.dtp_hidukes.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hidukes.OriginalText = ""
        Me.dtp_hidukes.Size = New System.Drawing.Size(91, 23)
        Me.dtp_hidukes.TabIndex = 11
        Me.dtp_hidukes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rb8
        '
        Me.rb8.Location = New System.Drawing.Point(155, 28)
        Me.rb8.Name = "rb8"
        Me.rb8.Size = New System.Drawing.Size(96, 20)
        Me.rb8.TabIndex = 8
        Me.rb8.Text = "注文メモ"
        Me.rb8.UseVisualStyleBackColor = True
        '
        'rb7
        '
        Me.rb7.Location = New System.Drawing.Point(324, 6)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(96, 20)
        Me.rb7.TabIndex = 4
        Me.rb7.Text = "配達希望日"
        Me.rb7.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.Location = New System.Drawing.Point(255, 6)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(58, 20)
        Me.rb4.TabIndex = 3
        Me.rb4.Text = "摘要"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.Location = New System.Drawing.Point(255, 28)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(98, 20)
        Me.rb3.TabIndex = 7
        Me.rb3.Text = "送り状種類"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb6
        '
        Me.rb6.Location = New System.Drawing.Point(71, 28)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(84, 20)
        Me.rb6.TabIndex = 6
        Me.rb6.Text = "電話番号"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.Location = New System.Drawing.Point(71, 6)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(84, 20)
        Me.rb2.TabIndex = 1
        Me.rb2.Text = "住所"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.Location = New System.Drawing.Point(13, 6)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(53, 20)
        Me.rb1.TabIndex = 0
        Me.rb1.Text = "氏名"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.Location = New System.Drawing.Point(13, 28)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(53, 20)
        Me.rb5.TabIndex = 5
        Me.rb5.Text = "ｶﾅ"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'cbo_dentype
        '
        Me.cbo_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_dentype.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_dentype.FormattingEnabled = True
        Me.cbo_dentype.Location = New System.Drawing.Point(423, 2)
        Me.cbo_dentype.Name = "cbo_dentype"
        Me.cbo_dentype.Size = New System.Drawing.Size(255, 23)
        Me.cbo_dentype.TabIndex = 14
        '
        'cbo_tekiyo
        '
        Me.cbo_tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_tekiyo.FormattingEnabled = True
        Me.cbo_tekiyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cbo_tekiyo.Location = New System.Drawing.Point(423, 2)
        Me.cbo_tekiyo.Name = "cbo_tekiyo"
        Me.cbo_tekiyo.Size = New System.Drawing.Size(255, 23)
        Me.cbo_tekiyo.TabIndex = 22
        '
        'txt_sitei
        '
        Me.txt_sitei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sitei.GetNonFormatText = ""
        Me.txt_sitei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_sitei.Location = New System.Drawing.Point(423, 2)
        Me.txt_sitei.MaxLength = 30
        Me.txt_sitei.Name = "txt_sitei"
        Me.txt_sitei.OriginalBackColor = System.Drawing.Color.White
        Me.txt_sitei.OriginalText = ""
        Me.txt_sitei.Size = New System.Drawing.Size(247, 23)
        Me.txt_sitei.TabIndex = 13
        '
        'gb_custkbn
        '
        Me.gb_custkbn.Controls.Add(Me.rb_seikyu)
        Me.gb_custkbn.Controls.Add(Me.rb_todoke)
        Me.gb_custkbn.Controls.Add(Me.rb_irai)
        Me.gb_custkbn.Controls.Add(Me.rb_all)
        Me.gb_custkbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_custkbn.Location = New System.Drawing.Point(313, -1)
        Me.gb_custkbn.Name = "gb_custkbn"
        Me.gb_custkbn.Size = New System.Drawing.Size(342, 40)
        Me.gb_custkbn.TabIndex = 1
        Me.gb_custkbn.TabStop = False
        '
        'rb_seikyu
        '
        Me.rb_seikyu.Location = New System.Drawing.Point(259, 14)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(74, 20)
        Me.rb_seikyu.TabIndex = 3
        Me.rb_seikyu.Text = "請求先"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'rb_todoke
        '
        Me.rb_todoke.Location = New System.Drawing.Point(177, 14)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(74, 20)
        Me.rb_todoke.TabIndex = 2
        Me.rb_todoke.Text = "届け先"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.Location = New System.Drawing.Point(95, 14)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(74, 20)
        Me.rb_irai.TabIndex = 1
        Me.rb_irai.Text = "依頼主"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(13, 14)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(74, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'gb_hiduke
        '
        Me.gb_hiduke.Controls.Add(Me.cb_uke_calendare)
        Me.gb_hiduke.Controls.Add(Me.cb_uke_calendars)
        Me.gb_hiduke.Controls.Add(Me.dtp_e)
        Me.gb_hiduke.Controls.Add(Me.dtp_s)
        Me.gb_hiduke.Controls.Add(Me.mtb_me)
        Me.gb_hiduke.Controls.Add(Me.mtb_ms)
        Me.gb_hiduke.Controls.Add(Me.mtb_y)
        Me.gb_hiduke.Controls.Add(Me.Label5)
        Me.gb_hiduke.Controls.Add(Me.Label4)
        Me.gb_hiduke.Controls.Add(Me.Label3)
        Me.gb_hiduke.Controls.Add(Me.Label2)
        Me.gb_hiduke.Controls.Add(Me.Label1)
        Me.gb_hiduke.Controls.Add(Me.rb_dt2)
        Me.gb_hiduke.Controls.Add(Me.rb_dt1)
        Me.gb_hiduke.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_hiduke.Location = New System.Drawing.Point(4, 13)
        Me.gb_hiduke.Name = "gb_hiduke"
        Me.gb_hiduke.Size = New System.Drawing.Size(307, 90)
        Me.gb_hiduke.TabIndex = 0
        Me.gb_hiduke.TabStop = False
        Me.gb_hiduke.Text = "受付日を指定してください"
        '
        'cb_uke_calendare
        '
        Me.cb_uke_calendare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_uke_calendare.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_uke_calendare.Location = New System.Drawing.Point(276, 57)
        Me.cb_uke_calendare.Name = "cb_uke_calendare"
        Me.cb_uke_calendare.Size = New System.Drawing.Size(25, 23)
        Me.cb_uke_calendare.TabIndex = 0
        Me.cb_uke_calendare.TabStop = False
        Me.cb_uke_calendare.Text = "▼"
        Me.cb_uke_calendare.UseVisualStyleBackColor = True
        '
        'cb_uke_calendars
        '
        Me.cb_uke_calendars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_uke_calendars.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_uke_calendars.Location = New System.Drawing.Point(118, 58)
        Me.cb_uke_calendars.Name = "cb_uke_calendars"
        Me.cb_uke_calendars.Size = New System.Drawing.Size(25, 23)
        Me.cb_uke_calendars.TabIndex = 0
        Me.cb_uke_calendars.TabStop = False
        Me.cb_uke_calendars.Text = "▼"
        Me.cb_uke_calendars.UseVisualStyleBackColor = True
        '
        'dtp_e
        '
        Me.dtp_e.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_e.Format = "yyyy/MM/dd"
        Me.dtp_e.GetNonFormatText = ""
        Me.dtp_e.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_e.Location = New System.Drawing.Point(183, 58)
        Me.dtp_e.MaxLength = 10
        Me.dtp_e.Name = "dtp_e"
        Me.dtp_e.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_e.OriginalText = ""
        Me.dtp_e.Size = New System.Drawing.Size(91, 23)
        Me.dtp_e.TabIndex = 6
        Me.dtp_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtp_s
        '
        Me.dtp_s.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_s.Format = "yyyy/MM/dd"
        Me.dtp_s.GetNonFormatText = ""
        Me.dtp_s.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_s.Location = New System.Drawing.Point(26, 58)
        Me.dtp_s.MaxLength = 10
        Me.dtp_s.Name = "dtp_s"
        Me.dtp_s.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_s.OriginalText = ""
        Me.dtp_s.Size = New System.Drawing.Size(91, 23)
        Me.dtp_s.TabIndex = 5
        Me.dtp_s.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mtb_me
        '
        Me.mtb_me.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_me.Format = "00"
        Me.mtb_me.GetNonFormatText = ""
        Me.mtb_me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_me.Location = New System.Drawing.Point(183, 26)
        Me.mtb_me.MaxLength = 4
        Me.mtb_me.Name = "mtb_me"
        Me.mtb_me.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_me.OriginalText = ""
        Me.mtb_me.Size = New System.Drawing.Size(26, 23)
        Me.mtb_me.TabIndex = 3
        Me.mtb_me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mtb_ms
        '
        Me.mtb_ms.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_ms.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_ms.Format = "00"
        Me.mtb_ms.GetNonFormatText = ""
        Me.mtb_ms.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_ms.Location = New System.Drawing.Point(91, 26)
        Me.mtb_ms.MaxLength = 4
        Me.mtb_ms.Name = "mtb_ms"
        Me.mtb_ms.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_ms.OriginalText = ""
        Me.mtb_ms.Size = New System.Drawing.Size(26, 23)
        Me.mtb_ms.TabIndex = 2
        Me.mtb_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mtb_y
        '
        Me.mtb_y.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_y.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_y.Format = "####"
        Me.mtb_y.GetNonFormatText = ""
        Me.mtb_y.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_y.Location = New System.Drawing.Point(26, 26)
        Me.mtb_y.MaxLength = 4
        Me.mtb_y.Name = "mtb_y"
        Me.mtb_y.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_y.OriginalText = ""
        Me.mtb_y.Size = New System.Drawing.Size(40, 23)
        Me.mtb_y.TabIndex = 1
        Me.mtb_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(148, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "～"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(212, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(148, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "～"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(123, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "年"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rb_dt2
        '
        Me.rb_dt2.AutoSize = True
        Me.rb_dt2.Checked = True
        Me.rb_dt2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt2.Location = New System.Drawing.Point(6, 63)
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
        Me.rb_dt1.Location = New System.Drawing.Point(6, 31)
        Me.rb_dt1.Name = "rb_dt1"
        Me.rb_dt1.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt1.TabIndex = 0
        Me.rb_dt1.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.AllowEditOverflow = True
        Me.fp_list.BackColor = System.Drawing.Color.White
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 187)
        Me.fp_list.Name = "fp_list"
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle1.CellType = CheckBoxCellType1
        NamedStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = CheckBoxCellType1
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle1.VisualStyles = FarPoint.Win.VisualStyles.Off
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2010, 1, 22, 17, 22, 6, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2010, 1, 22, 17, 22, 6, 0)
        NamedStyle2.CellType = DateTimeCellType1
        NamedStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = DateTimeCellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.VisualStyles = FarPoint.Win.VisualStyles.Off
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "▼"
        NamedStyle3.CellType = ButtonCellType1
        NamedStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = ButtonCellType1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType1.AllowEditorVerticalAlign = True
        NamedStyle4.CellType = TextCellType1
        NamedStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.Locked = True
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = TextCellType1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType2.AllowEditorVerticalAlign = True
        NamedStyle5.CellType = TextCellType2
        NamedStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle5.Locked = True
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = TextCellType2
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType3.AllowEditorVerticalAlign = True
        NamedStyle6.CellType = TextCellType3
        NamedStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle6.Locked = True
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = TextCellType3
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.VisualStyles = FarPoint.Win.VisualStyles.Off
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2010, 1, 22, 17, 25, 45, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2010, 1, 22, 17, 25, 45, 0)
        NamedStyle7.CellType = DateTimeCellType2
        NamedStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.Locked = True
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = DateTimeCellType2
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.Off
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999
        NumberCellType1.MinimumValue = -999999
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        NamedStyle8.CellType = NumberCellType1
        NamedStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle8.Locked = True
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle8.Renderer = NumberCellType1
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fp_list.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(991, 430)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fp_list.SetViewportLeftColumn(0, 0, 3)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Formulas
        '
        Me.fps_list.ColumnCount = 41
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        '
        'Data
        '
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 1).Value = New Date(2009, 12, 31, 0, 0, 0, 0)
        Me.fps_list.Cells.Get(0, 3).Value = "123456-12"
        Me.fps_list.Cells.Get(0, 4).Value = "12345678901234567890"
        Me.fps_list.Cells.Get(0, 13).Value = New Date(2009, 12, 31, 0, 0, 0, 0)
        Me.fps_list.Cells.Get(0, 16).Value = "000000"
        '
        'ColumnFooter
        '
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ColumnFooterSheetCornerStyle
        '
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ColumnHeader
        '
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "選択"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "発送日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "　"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "商品1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "　"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "印刷枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "配達希望日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "送り状種類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "摘要"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "請求先CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "請求先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "商品2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "　"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "商品名2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "単価2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "数量2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Value = "金額2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).Value = "商品3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 25).Value = "　"
        Me.fps_list.ColumnHeader.Cells.Get(0, 26).Value = "商品名3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 27).Value = "単価3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 28).Value = "数量3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 29).Value = "金額3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 30).Value = "den_toroku_dt"
        Me.fps_list.ColumnHeader.Cells.Get(0, 31).Value = "ukeno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 32).Value = "sortno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 33).Value = "変更FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 34).Value = "rowno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 38).Value = "商品FLG1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 39).Value = "商品FLG2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 40).Value = "商品FLG3"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 38.0!
        '
        'Columns
        '
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).Label = "選択"
        Me.fps_list.Columns.Get(0).StyleName = "checkstyle"
        Me.fps_list.Columns.Get(0).Width = 47.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).Label = "発送日"
        Me.fps_list.Columns.Get(1).StyleName = "datestyleWithBackColor"
        Me.fps_list.Columns.Get(1).Width = 94.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 3
        ButtonCellType2.Text = "▼"
        Me.fps_list.Columns.Get(2).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "　"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(2).Width = 25.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).Label = "受付番号"
        Me.fps_list.Columns.Get(3).StyleName = "centeralign"
        Me.fps_list.Columns.Get(3).Width = 96.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).Label = "依頼主"
        Me.fps_list.Columns.Get(4).StyleName = "leftalign"
        Me.fps_list.Columns.Get(4).Width = 182.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).Label = "届け先名"
        Me.fps_list.Columns.Get(5).StyleName = "leftalign"
        Me.fps_list.Columns.Get(5).Width = 182.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        Me.fps_list.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType4.AllowEditorVerticalAlign = True
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType4.MaxLength = 10
        Me.fps_list.Columns.Get(6).CellType = TextCellType4
        Me.fps_list.Columns.Get(6).Label = "商品1"
        Me.fps_list.Columns.Get(6).Width = 48.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 3
        ButtonCellType3.Text = "▼"
        Me.fps_list.Columns.Get(7).CellType = ButtonCellType3
        Me.fps_list.Columns.Get(7).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.fps_list.Columns.Get(7).Label = "　"
        Me.fps_list.Columns.Get(7).Width = 25.0!
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType5
        Me.fps_list.Columns.Get(8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(8).Label = "商品名"
        Me.fps_list.Columns.Get(8).Locked = False
        Me.fps_list.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(8).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(8).Width = 191.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9999999
        NumberCellType2.MinimumValue = -9999999
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType2
        Me.fps_list.Columns.Get(9).Label = "単価"
        Me.fps_list.Columns.Get(9).Width = 81.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999
        NumberCellType3.MinimumValue = -99999
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(10).CellType = NumberCellType3
        Me.fps_list.Columns.Get(10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(10).Label = "数量"
        Me.fps_list.Columns.Get(10).Locked = False
        Me.fps_list.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(10).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType4.AllowEditorVerticalAlign = True
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 9999999999.0R
        NumberCellType4.MinimumValue = -9999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.fps_list.Columns.Get(11).CellType = NumberCellType4
        Me.fps_list.Columns.Get(11).Label = "金額"
        Me.fps_list.Columns.Get(11).Width = 98.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).Label = "印刷枚数"
        Me.fps_list.Columns.Get(12).StyleName = "numericstyle"
        Me.fps_list.Columns.Get(12).Width = 71.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        Me.fps_list.Columns.Get(13).Label = "配達希望日"
        Me.fps_list.Columns.Get(13).StyleName = "datestyle"
        Me.fps_list.Columns.Get(13).Width = 122.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        Me.fps_list.Columns.Get(14).Label = "送り状種類"
        Me.fps_list.Columns.Get(14).StyleName = "leftalign"
        Me.fps_list.Columns.Get(14).Width = 143.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        Me.fps_list.Columns.Get(15).Label = "摘要"
        Me.fps_list.Columns.Get(15).StyleName = "leftalign"
        Me.fps_list.Columns.Get(15).Width = 195.0!
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        Me.fps_list.Columns.Get(16).Label = "請求先CD"
        Me.fps_list.Columns.Get(16).StyleName = "centeralign"
        Me.fps_list.Columns.Get(16).Width = 71.0!
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        Me.fps_list.Columns.Get(17).Label = "請求先名"
        Me.fps_list.Columns.Get(17).StyleName = "leftalign"
        Me.fps_list.Columns.Get(17).Width = 186.0!
        Me.fps_list.Columns.Get(18).AllowAutoSort = True
        Me.fps_list.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType6.AllowEditorVerticalAlign = True
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType6.MaxLength = 10
        Me.fps_list.Columns.Get(18).CellType = TextCellType6
        Me.fps_list.Columns.Get(18).Label = "商品2"
        Me.fps_list.Columns.Get(18).Width = 48.0!
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 3
        ButtonCellType4.Text = "▼"
        Me.fps_list.Columns.Get(19).CellType = ButtonCellType4
        Me.fps_list.Columns.Get(19).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.fps_list.Columns.Get(19).Label = "　"
        Me.fps_list.Columns.Get(19).Width = 25.0!
        Me.fps_list.Columns.Get(20).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType7
        Me.fps_list.Columns.Get(20).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(20).Label = "商品名2"
        Me.fps_list.Columns.Get(20).Locked = False
        Me.fps_list.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(20).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(20).Width = 186.0!
        Me.fps_list.Columns.Get(21).AllowAutoSort = True
        Me.fps_list.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType5.AllowEditorVerticalAlign = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9999999
        NumberCellType5.MinimumValue = -9999999
        NumberCellType5.ShowSeparator = True
        Me.fps_list.Columns.Get(21).CellType = NumberCellType5
        Me.fps_list.Columns.Get(21).Label = "単価2"
        Me.fps_list.Columns.Get(21).Width = 81.0!
        Me.fps_list.Columns.Get(22).AllowAutoSort = True
        Me.fps_list.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType6.AllowEditorVerticalAlign = True
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 999999
        NumberCellType6.MinimumValue = -999999
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.fps_list.Columns.Get(22).CellType = NumberCellType6
        Me.fps_list.Columns.Get(22).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(22).Label = "数量2"
        Me.fps_list.Columns.Get(22).Locked = False
        Me.fps_list.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(22).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(22).Width = 76.0!
        Me.fps_list.Columns.Get(23).AllowAutoSort = True
        Me.fps_list.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType7.AllowEditorVerticalAlign = True
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 9999999999.0R
        NumberCellType7.MinimumValue = -9999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.fps_list.Columns.Get(23).CellType = NumberCellType7
        Me.fps_list.Columns.Get(23).Label = "金額2"
        Me.fps_list.Columns.Get(23).Width = 98.0!
        Me.fps_list.Columns.Get(24).AllowAutoSort = True
        Me.fps_list.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType8.MaxLength = 10
        Me.fps_list.Columns.Get(24).CellType = TextCellType8
        Me.fps_list.Columns.Get(24).Label = "商品3"
        Me.fps_list.Columns.Get(24).Width = 48.0!
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.ShadowSize = 3
        ButtonCellType5.Text = "▼"
        Me.fps_list.Columns.Get(25).CellType = ButtonCellType5
        Me.fps_list.Columns.Get(25).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.fps_list.Columns.Get(25).Label = "　"
        Me.fps_list.Columns.Get(25).Width = 25.0!
        Me.fps_list.Columns.Get(26).AllowAutoSort = True
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(26).CellType = TextCellType9
        Me.fps_list.Columns.Get(26).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(26).Label = "商品名3"
        Me.fps_list.Columns.Get(26).Locked = False
        Me.fps_list.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(26).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(26).Width = 178.0!
        Me.fps_list.Columns.Get(27).AllowAutoSort = True
        Me.fps_list.Columns.Get(27).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType8.AllowEditorVerticalAlign = True
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 9999999
        NumberCellType8.MinimumValue = -9999999
        NumberCellType8.ShowSeparator = True
        Me.fps_list.Columns.Get(27).CellType = NumberCellType8
        Me.fps_list.Columns.Get(27).Label = "単価3"
        Me.fps_list.Columns.Get(27).Width = 81.0!
        Me.fps_list.Columns.Get(28).AllowAutoSort = True
        Me.fps_list.Columns.Get(28).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType9.AllowEditorVerticalAlign = True
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 999999
        NumberCellType9.MinimumValue = -999999
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.fps_list.Columns.Get(28).CellType = NumberCellType9
        Me.fps_list.Columns.Get(28).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(28).Label = "数量3"
        Me.fps_list.Columns.Get(28).Locked = False
        Me.fps_list.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(28).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(28).Width = 74.0!
        Me.fps_list.Columns.Get(29).AllowAutoSort = True
        Me.fps_list.Columns.Get(29).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType10.AllowEditorVerticalAlign = True
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 9999999999.0R
        NumberCellType10.MinimumValue = -9999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.fps_list.Columns.Get(29).CellType = NumberCellType10
        Me.fps_list.Columns.Get(29).Label = "金額3"
        Me.fps_list.Columns.Get(29).Width = 98.0!
        Me.fps_list.Columns.Get(30).Label = "den_toroku_dt"
        Me.fps_list.Columns.Get(30).StyleName = "leftalign"
        Me.fps_list.Columns.Get(31).Label = "ukeno"
        Me.fps_list.Columns.Get(31).StyleName = "leftalign"
        Me.fps_list.Columns.Get(32).Label = "sortno"
        Me.fps_list.Columns.Get(32).StyleName = "leftalign"
        Me.fps_list.Columns.Get(33).Label = "変更FLG"
        Me.fps_list.Columns.Get(33).StyleName = "leftalign"
        Me.fps_list.Columns.Get(34).Label = "rowno"
        Me.fps_list.Columns.Get(34).StyleName = "leftalign"
        Me.fps_list.Columns.Get(35).AllowAutoFilter = True
        Me.fps_list.Columns.Get(35).StyleName = "leftalign"
        Me.fps_list.Columns.Get(36).AllowAutoFilter = True
        Me.fps_list.Columns.Get(36).StyleName = "leftalign"
        Me.fps_list.Columns.Get(37).AllowAutoFilter = True
        Me.fps_list.Columns.Get(37).StyleName = "leftalign"
        TextCellType10.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(38).CellType = TextCellType10
        Me.fps_list.Columns.Get(38).Label = "商品FLG1"
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(39).CellType = TextCellType11
        Me.fps_list.Columns.Get(39).Label = "商品FLG2"
        TextCellType12.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(40).CellType = TextCellType12
        Me.fps_list.Columns.Get(40).Label = "商品FLG3"
        '
        'DefaultStyle
        '
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '
        'FilterBarDefault
        '
        Me.fps_list.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'FilterBarHeaderStyle
        '
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FrozenColumnCount = 3
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        '
        'RowHeader
        '
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'Rows
        '
        Me.fps_list.Rows.Default.Height = 26.0!
        '
        'SheetCornerStyle
        '
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(997, 626)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "バーコードリーダー使用　"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.fp_list2, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(991, 620)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cb_barcode_calendar)
        Me.Panel3.Controls.Add(Me.dtp_hassou)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(985, 38)
        Me.Panel3.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "発送日:"
        '
        'cb_barcode_calendar
        '
        Me.cb_barcode_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_barcode_calendar.Location = New System.Drawing.Point(239, 2)
        Me.cb_barcode_calendar.Name = "cb_barcode_calendar"
        Me.cb_barcode_calendar.Size = New System.Drawing.Size(30, 33)
        Me.cb_barcode_calendar.TabIndex = 19
        Me.cb_barcode_calendar.Text = "▼"
        Me.cb_barcode_calendar.UseVisualStyleBackColor = True
        '
        'dtp_hassou
        '
        Me.dtp_hassou.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hassou.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hassou.Format = "yyyy/MM/dd"
        Me.dtp_hassou.GetNonFormatText = "20091231"
        Me.dtp_hassou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hassou.Location = New System.Drawing.Point(103, 3)
        Me.dtp_hassou.MaxLength = 10
        Me.dtp_hassou.Name = "dtp_hassou"
        Me.dtp_hassou.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hassou.OriginalText = "2009/12/31"
        Me.dtp_hassou.Size = New System.Drawing.Size(135, 31)
        Me.dtp_hassou.TabIndex = 18
        Me.dtp_hassou.Text = "2009/12/31"
        Me.dtp_hassou.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.fp_list2.Location = New System.Drawing.Point(3, 47)
        Me.fp_list2.Name = "fp_list2"
        Me.fp_list2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list2})
        Me.fp_list2.Size = New System.Drawing.Size(985, 570)
        Me.fp_list2.TabIndex = 3
        Me.fp_list2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list2
        '
        Me.fps_list2.Reset()
        Me.fps_list2.SheetName = "Sheet1"
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Formulas
        '
        Me.fps_list2.ColumnCount = 5
        Me.fps_list2.RowCount = 1
        '
        'Data
        '
        Me.fps_list2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list2.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        '
        'ColumnFooter
        '
        Me.fps_list2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ColumnFooterSheetCornerStyle
        '
        Me.fps_list2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ColumnHeader
        '
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Value = "問い合わせ番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 1).Value = "登録状況"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 2).Value = "受付番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 3).Value = "行番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).Value = "受付日"
        Me.fps_list2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.Rows.Get(0).Height = 26.0!
        '
        'Columns
        '
        Me.fps_list2.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType13.AllowEditorVerticalAlign = True
        TextCellType13.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        Me.fps_list2.Columns.Get(0).CellType = TextCellType13
        Me.fps_list2.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(0).Label = "問い合わせ番号"
        Me.fps_list2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(0).Width = 156.0!
        TextCellType14.AllowEditorVerticalAlign = True
        Me.fps_list2.Columns.Get(1).CellType = TextCellType14
        Me.fps_list2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(1).Label = "登録状況"
        Me.fps_list2.Columns.Get(1).Locked = True
        Me.fps_list2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(1).Width = 487.0!
        TextCellType15.AllowEditorVerticalAlign = True
        Me.fps_list2.Columns.Get(2).CellType = TextCellType15
        Me.fps_list2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(2).Label = "受付番号"
        Me.fps_list2.Columns.Get(2).Locked = True
        Me.fps_list2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(2).Width = 85.0!
        TextCellType16.AllowEditorVerticalAlign = True
        Me.fps_list2.Columns.Get(3).CellType = TextCellType16
        Me.fps_list2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(3).Label = "行番号"
        Me.fps_list2.Columns.Get(3).Locked = True
        Me.fps_list2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(3).Width = 68.0!
        TextCellType17.AllowEditorVerticalAlign = True
        Me.fps_list2.Columns.Get(4).CellType = TextCellType17
        Me.fps_list2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(4).Label = "受付日"
        Me.fps_list2.Columns.Get(4).Locked = True
        Me.fps_list2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(4).Width = 99.0!
        '
        'DefaultStyle
        '
        Me.fps_list2.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list2.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list2.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '
        'FilterBarDefault
        '
        Me.fps_list2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'FilterBarHeaderStyle
        '
        Me.fps_list2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        '
        'RowHeader
        '
        Me.fps_list2.RowHeader.Columns.Default.Resizable = False
        Me.fps_list2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'Rows
        '
        Me.fps_list2.Rows.Default.Height = 26.0!
        '
        'SheetCornerStyle
        '
        Me.fps_list2.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list2.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_save)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 53)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(125, 53)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存(&S)"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'cms_header
        '
        Me.cms_header.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.cms_header.Name = "cms_header"
        Me.cms_header.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'frm_hassou
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_hassou"
        Me.Text = "発送完了登録"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl_joken.ResumeLayout(False)
        Me.pnl_joken.PerformLayout()
        Me.gb_custkbn.ResumeLayout(False)
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
