Partial Class Frm_mailImport
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_mailImport))
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NoPrinterPrintInfo1 As FarPoint.Win.Spread.NoPrinterPrintInfo = New FarPoint.Win.Spread.NoPrinterPrintInfo()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle95 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("buttonstyle")
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle96 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("checstyle")
        Dim CheckBoxCellType11 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim NamedStyle97 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("leftstyle")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle98 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("rightstyle")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle99 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("centerstyle")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle100 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("datestyle")
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NamedStyle101 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("numericstyle")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy3 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fp_import = New FarPoint.Win.Spread.FpSpread()
        Me.fps_import = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chk_auto = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_time = New ExTextBoxs.ExTextBox()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_exe = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GcComboFrame1 = New GrapeCity.Win.Containers.GcComboFrame()
        Me.dtp_hiduke = New System.Windows.Forms.DateTimePicker()
        Me.GcCalendar1 = New GrapeCity.Win.Calendar.GcCalendar()
        Me.DropDownButton1 = New GrapeCity.Win.Common.DropDownButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp_import = New GrapeCity.Win.Containers.GcTabPage()
        Me.tp_brabevik = New GrapeCity.Win.Containers.GcTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_Printed = New System.Windows.Forms.RadioButton()
        Me.rb_UnPrinted = New System.Windows.Forms.RadioButton()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_off = New System.Windows.Forms.Button()
        Me.cb_on = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cmb_syobun = New System.Windows.Forms.ComboBox()
        Me.cmb_syohin = New System.Windows.Forms.ComboBox()
        Me.rb_syobun = New System.Windows.Forms.RadioButton()
        Me.rb_syohin = New System.Windows.Forms.RadioButton()
        Me.pnl_joken = New System.Windows.Forms.Panel()
        Me.rb10 = New System.Windows.Forms.RadioButton()
        Me.txt_no1 = New ExTextBoxs.ExTextBox()
        Me.txt_no2 = New ExTextBoxs.ExTextBox()
        Me.cb_manual_clae = New System.Windows.Forms.Button()
        Me.rb9 = New System.Windows.Forms.RadioButton()
        Me.dtp_hidukee = New ExTextBoxs.ExTextBox()
        Me.cb_manual_cals = New System.Windows.Forms.Button()
        Me.lbl_kara = New System.Windows.Forms.Label()
        Me.dtp_hidukes = New ExTextBoxs.ExTextBox()
        Me.rb8 = New System.Windows.Forms.RadioButton()
        Me.rb7 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.cbo_dentype = New System.Windows.Forms.ComboBox()
        Me.cbo_tekiyo = New System.Windows.Forms.ComboBox()
        Me.txt_sitei = New ExTextBoxs.ExTextBox()
        Me.gb_custkbn = New System.Windows.Forms.GroupBox()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.gb_hiduke = New System.Windows.Forms.GroupBox()
        Me.cb_uke_calendare = New System.Windows.Forms.Button()
        Me.cb_uke_calendars = New System.Windows.Forms.Button()
        Me.dtp_e = New ExTextBoxs.ExTextBox()
        Me.dtp_s = New ExTextBoxs.ExTextBox()
        Me.mtb_me = New ExTextBoxs.ExTextBox()
        Me.mtb_ms = New ExTextBoxs.ExTextBox()
        Me.mtb_y = New ExTextBoxs.ExTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rb_dt2 = New System.Windows.Forms.RadioButton()
        Me.rb_dt1 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cb_close2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cb_rakuten_export = New System.Windows.Forms.Button()
        Me.cb_rakuten_import = New System.Windows.Forms.Button()
        Me.cb_detail_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.fp_printsu = New FarPoint.Win.Spread.FpSpread()
        Me.fps_printsu = New FarPoint.Win.Spread.SheetView()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_coolkbn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReizoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_import, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_import, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcComboFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcComboFrame1.ContentPanel.SuspendLayout()
        Me.GcComboFrame1.SuspendLayout()
        CType(Me.GcCalendar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_import.SuspendLayout()
        Me.tp_brabevik.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_joken.SuspendLayout()
        Me.gb_custkbn.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.fp_printsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_printsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_coolkbn.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1018, 706)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fp_import)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 149)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1018, 557)
        Me.Panel2.TabIndex = 2
        '
        'fp_import
        '
        Me.fp_import.AccessibleDescription = "fp_import, Sheet1, Row 0, Column 0, "
        Me.fp_import.BackColor = System.Drawing.SystemColors.Control
        Me.fp_import.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_import.EditModePermanent = True
        Me.fp_import.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_import.Location = New System.Drawing.Point(0, 0)
        Me.fp_import.Margin = New System.Windows.Forms.Padding(0)
        Me.fp_import.Name = "fp_import"
        Me.fp_import.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_import.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_import})
        Me.fp_import.Size = New System.Drawing.Size(1018, 557)
        Me.fp_import.TabIndex = 1
        Me.fp_import.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.fp_import.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_import
        '
        Me.fps_import.Reset()
        Me.fps_import.SheetName = "Sheet1"
        '新しい列は右側に追加する
        Me.fps_import.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_import.ColumnCount = 11
        Me.fps_import.RowCount = 1
        Me.fps_import.RowHeader.ColumnCount = 0
        Me.fps_import.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Colorful2
        Me.fps_import.Cells.Get(0, 0).Value = "123456-123"
        Me.fps_import.Cells.Get(0, 2).Value = New Date(2013, 12, 12, 0, 0, 0, 0)
        Me.fps_import.Cells.Get(0, 3).Value = "WelCartフィルター"
        Me.fps_import.Cells.Get(0, 4).Locked = True
        Me.fps_import.Cells.Get(0, 4).Value = "XXXXXXXXXX様より注文確認メールです。注文番号1234567890"
        Me.fps_import.Cells.Get(0, 5).Locked = True
        Me.fps_import.Cells.Get(0, 5).Value = "正常終了"
        Me.fps_import.Cells.Get(0, 10).Value = New Date(2013, 7, 1, 23, 52, 2, 0)
        Me.fps_import.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_import.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_import.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnHeader.Cells.Get(0, 0).Value = "注文受付番号"
        Me.fps_import.ColumnHeader.Cells.Get(0, 1).Value = "メール内容確認"
        Me.fps_import.ColumnHeader.Cells.Get(0, 2).Value = "送信日時"
        Me.fps_import.ColumnHeader.Cells.Get(0, 3).Value = "取込フィルター"
        Me.fps_import.ColumnHeader.Cells.Get(0, 4).Value = "件名"
        Me.fps_import.ColumnHeader.Cells.Get(0, 5).Value = "取込状況"
        Me.fps_import.ColumnHeader.Cells.Get(0, 6).Value = "差出人"
        Me.fps_import.ColumnHeader.Cells.Get(0, 7).Value = "受付№"
        Me.fps_import.ColumnHeader.Cells.Get(0, 8).Value = "受付日"
        Me.fps_import.ColumnHeader.Cells.Get(0, 9).Value = "ID"
        Me.fps_import.ColumnHeader.Cells.Get(0, 10).Value = "取込時刻"
        Me.fps_import.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_import.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.fps_import.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import.Columns.Get(0).Label = "注文受付番号"
        Me.fps_import.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.Columns.Get(0).Width = 135.0!
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.ShadowSize = 3
        ButtonCellType6.Text = "確認"
        Me.fps_import.Columns.Get(1).CellType = ButtonCellType6
        Me.fps_import.Columns.Get(1).Label = "メール内容確認"
        Me.fps_import.Columns.Get(1).Width = 135.0!
        DateTimeCellType3.AllowEditorVerticalAlign = True
        DateTimeCellType3.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2013, 5, 8, 10, 59, 32, 0)
        DateTimeCellType3.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        DateTimeCellType3.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType3.TimeDefault = New Date(2013, 5, 8, 10, 59, 32, 0)
        Me.fps_import.Columns.Get(2).CellType = DateTimeCellType3
        Me.fps_import.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import.Columns.Get(2).Label = "送信日時"
        Me.fps_import.Columns.Get(2).Locked = True
        Me.fps_import.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.Columns.Get(2).Width = 184.0!
        TextCellType29.AllowEditorVerticalAlign = True
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.fps_import.Columns.Get(3).CellType = TextCellType29
        Me.fps_import.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import.Columns.Get(3).Label = "取込フィルター"
        Me.fps_import.Columns.Get(3).Locked = True
        Me.fps_import.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.Columns.Get(3).Width = 133.0!
        TextCellType30.AllowEditorVerticalAlign = True
        TextCellType30.MaxLength = 100000
        TextCellType30.WordWrap = True
        Me.fps_import.Columns.Get(4).CellType = TextCellType30
        Me.fps_import.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_import.Columns.Get(4).Label = "件名"
        Me.fps_import.Columns.Get(4).Locked = True
        Me.fps_import.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.Columns.Get(4).Width = 331.0!
        TextCellType31.AllowEditorVerticalAlign = True
        TextCellType31.MaxLength = 10000
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.fps_import.Columns.Get(5).CellType = TextCellType31
        Me.fps_import.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_import.Columns.Get(5).Label = "取込状況"
        Me.fps_import.Columns.Get(5).Locked = True
        Me.fps_import.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.Columns.Get(5).Width = 331.0!
        TextCellType32.AllowEditorVerticalAlign = True
        TextCellType32.MaxLength = 500
        TextCellType32.Multiline = True
        TextCellType32.WordWrap = True
        Me.fps_import.Columns.Get(6).CellType = TextCellType32
        Me.fps_import.Columns.Get(6).Label = "差出人"
        Me.fps_import.Columns.Get(6).Locked = True
        Me.fps_import.Columns.Get(6).Width = 188.0!
        TextCellType33.AllowEditorVerticalAlign = True
        Me.fps_import.Columns.Get(7).CellType = TextCellType33
        Me.fps_import.Columns.Get(7).Label = "受付№"
        Me.fps_import.Columns.Get(7).Locked = True
        TextCellType34.AllowEditorVerticalAlign = True
        Me.fps_import.Columns.Get(8).CellType = TextCellType34
        Me.fps_import.Columns.Get(8).Label = "受付日"
        Me.fps_import.Columns.Get(8).Locked = True
        TextCellType35.AllowEditorVerticalAlign = True
        Me.fps_import.Columns.Get(9).CellType = TextCellType35
        Me.fps_import.Columns.Get(9).Label = "ID"
        Me.fps_import.Columns.Get(9).Locked = True
        DateTimeCellType4.AllowEditorVerticalAlign = True
        DateTimeCellType4.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2013, 7, 1, 13, 52, 2, 0)
        DateTimeCellType4.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.TimeOnly
        DateTimeCellType4.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType4.TimeDefault = New Date(2013, 7, 1, 13, 52, 2, 0)
        Me.fps_import.Columns.Get(10).CellType = DateTimeCellType4
        Me.fps_import.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import.Columns.Get(10).Label = "取込時刻"
        Me.fps_import.Columns.Get(10).Locked = True
        Me.fps_import.Columns.Get(10).Width = 85.0!
        Me.fps_import.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_import.DefaultStyle.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.fps_import.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_import.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_import.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_import.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        NoPrinterPrintInfo1.Bounds = New System.Drawing.Rectangle(0, 0, 816, 11)
        NoPrinterPrintInfo1.HardMarginX = 0.0!
        NoPrinterPrintInfo1.HardMarginY = 0.0!
        NoPrinterPrintInfo1.SupportColor = True
        Me.fps_import.PrintInfo.NoPrinterSetting = NoPrinterPrintInfo1
        Me.fps_import.PrintInfo.ZoomFactor = 1.0!
        Me.fps_import.RowHeader.Columns.Default.Resizable = False
        Me.fps_import.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_import.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.Rows.Default.Height = 100.0!
        Me.fps_import.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_import.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_import.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Controls.Add(Me.cb_delete)
        Me.Panel3.Controls.Add(Me.cb_exe)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1018, 72)
        Me.Panel3.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.chk_auto)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txt_time)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(472, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(542, 61)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "自動取込実行"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(439, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 28)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "設定"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'chk_auto
        '
        Me.chk_auto.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_auto.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_auto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_auto.Location = New System.Drawing.Point(6, 21)
        Me.chk_auto.Name = "chk_auto"
        Me.chk_auto.Size = New System.Drawing.Size(215, 32)
        Me.chk_auto.TabIndex = 23
        Me.chk_auto.Text = "宅配管理を起動している間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自動取得を行う"
        Me.chk_auto.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(282, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "分間隔で取込を行う"
        '
        'txt_time
        '
        Me.txt_time.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_time.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_time.Format = "###0"
        Me.txt_time.GetNonFormatText = "20"
        Me.txt_time.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_time.Location = New System.Drawing.Point(233, 22)
        Me.txt_time.MaxLength = 4
        Me.txt_time.Name = "txt_time"
        Me.txt_time.OriginalBackColor = System.Drawing.Color.White
        Me.txt_time.OriginalText = "20"
        Me.txt_time.Size = New System.Drawing.Size(43, 23)
        Me.txt_time.TabIndex = 6
        Me.txt_time.Text = "20"
        Me.txt_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(294, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(147, 72)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Location = New System.Drawing.Point(147, 0)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(147, 72)
        Me.cb_delete.TabIndex = 2
        Me.cb_delete.Text = "取込メール削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_exe
        '
        Me.cb_exe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exe.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_exe.Location = New System.Drawing.Point(0, 0)
        Me.cb_exe.Name = "cb_exe"
        Me.cb_exe.Size = New System.Drawing.Size(147, 72)
        Me.cb_exe.TabIndex = 0
        Me.cb_exe.Text = "取込実行"
        Me.cb_exe.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GcComboFrame1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 72)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 77)
        Me.Panel1.TabIndex = 4
        '
        'GcComboFrame1
        '
        Me.GcComboFrame1.BorderStyle = System.Windows.Forms.BorderStyle.None
        '
        'GcComboFrame1.ContentPanel
        '
        Me.GcComboFrame1.ContentPanel.Controls.Add(Me.dtp_hiduke)
        Me.GcComboFrame1.DropDownControl = Me.GcCalendar1
        Me.GcComboFrame1.DropDownSettings.Size = New System.Drawing.Size(500, 500)
        Me.GcComboFrame1.Location = New System.Drawing.Point(162, 26)
        Me.GcComboFrame1.Name = "GcComboFrame1"
        Me.GcComboFrame1.SideButtons.AddRange(New GrapeCity.Win.Common.SideButtonBase() {Me.DropDownButton1})
        Me.GcComboFrame1.Size = New System.Drawing.Size(195, 28)
        Me.GcComboFrame1.TabIndex = 7
        '
        'dtp_hiduke
        '
        Me.dtp_hiduke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtp_hiduke.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtp_hiduke.Location = New System.Drawing.Point(0, 0)
        Me.dtp_hiduke.Name = "dtp_hiduke"
        Me.dtp_hiduke.ShowUpDown = True
        Me.dtp_hiduke.Size = New System.Drawing.Size(178, 28)
        Me.dtp_hiduke.TabIndex = 5
        '
        'GcCalendar1
        '
        Me.GcCalendar1.ContextMenuContent = GrapeCity.Win.Calendar.CalendarContextMenuContent.Default
        Me.GcCalendar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcCalendar1.EnableScrollAnimation = False
        Me.GcCalendar1.ItemStyle = New GrapeCity.Win.Calendar.Style(System.Drawing.SystemColors.Window, New GrapeCity.Win.Common.Bevel(System.Drawing.SystemColors.Control, 0, 25, -25), System.Drawing.SystemColors.WindowFrame, System.Windows.Forms.BorderStyle.None, Nothing, GrapeCity.Win.Common.TextEffect.Flat, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, GrapeCity.Win.Calendar.AlignHorizontal.Center, GrapeCity.Win.Calendar.AlignVertical.Middle)
        Me.GcCalendar1.Lines = New GrapeCity.Win.Calendar.Grid(New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.None, System.Drawing.Color.Empty), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.ControlDark), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Dot, System.Drawing.SystemColors.GrayText), GrapeCity.Win.Calendar.VerticalFlags.Sunday)
        Me.GcCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.GcCalendar1.Name = "GcCalendar1"
        Me.GcCalendar1.ShowNotes = True
        Me.GcCalendar1.ShowToday = True
        Me.GcCalendar1.Size = New System.Drawing.Size(195, 0)
        Me.GcCalendar1.TabIndex = 6
        Me.GcCalendar1.TodayImage = CType(resources.GetObject("GcCalendar1.TodayImage"), System.Drawing.Image)
        Me.GcCalendar1.Weekdays = New GrapeCity.Win.Calendar.WeekdaysStyle(New GrapeCity.Win.Calendar.DayOfWeekStyle("日", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.Color.Red, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.All), New GrapeCity.Win.Calendar.DayOfWeekStyle("月", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("火", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("水", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("木", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("金", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("土", GrapeCity.Win.Calendar.ReflectTitle.Character, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.Color.Blue, System.Drawing.Color.Empty, False, False), GrapeCity.Win.Calendar.WeekFlags.All))
        '
        'DropDownButton1
        '
        Me.DropDownButton1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(394, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(147, 57)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "検索"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 77)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "メール取込日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.Default
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Flat = True
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.GcTabControl1.Name = "GcTabControl1"
        '
        'GcTabControl1.SelectedStyle
        '
        Me.GcTabControl1.SelectedStyle.BackColor = System.Drawing.Color.SkyBlue
        Me.GcTabControl1.ShowFocus = False
        Me.GcTabControl1.Size = New System.Drawing.Size(1032, 747)
        Me.GcTabControl1.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.GcTabControl1.TabIndex = 1
        Me.GcTabControl1.TabPages.Add(Me.tp_import)
        Me.GcTabControl1.TabPages.Add(Me.tp_brabevik)
        '
        'GcTabControl1.TabStyle
        '
        Me.GcTabControl1.TabStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.TabStyle.Size = New System.Drawing.Size(150, 28)
        '
        'tp_import
        '
        Me.tp_import.Controls.Add(Me.TableLayoutPanel1)
        Me.tp_import.Location = New System.Drawing.Point(4, 31)
        Me.tp_import.Name = "tp_import"
        Me.tp_import.Size = New System.Drawing.Size(1024, 712)
        Me.tp_import.TabIndex = 0
        Me.tp_import.Text = "注文メール取込み"
        Me.tp_import.UseVisualStyleBackColor = True
        '
        'tp_brabevik
        '
        Me.tp_brabevik.Controls.Add(Me.TableLayoutPanel2)
        Me.tp_brabevik.Location = New System.Drawing.Point(4, 31)
        Me.tp_brabevik.Name = "tp_brabevik"
        Me.tp_brabevik.Size = New System.Drawing.Size(1024, 712)
        Me.tp_brabevik.TabIndex = 1
        Me.tp_brabevik.Text = "注文データ確認"
        Me.tp_brabevik.UseVisualStyleBackColor = True
        Me.tp_brabevik.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 184.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1018, 706)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.cb_search)
        Me.Panel5.Controls.Add(Me.cb_off)
        Me.Panel5.Controls.Add(Me.cb_on)
        Me.Panel5.Controls.Add(Me.cb_print)
        Me.Panel5.Controls.Add(Me.cmb_syobun)
        Me.Panel5.Controls.Add(Me.cmb_syohin)
        Me.Panel5.Controls.Add(Me.rb_syobun)
        Me.Panel5.Controls.Add(Me.rb_syohin)
        Me.Panel5.Controls.Add(Me.pnl_joken)
        Me.Panel5.Controls.Add(Me.gb_custkbn)
        Me.Panel5.Controls.Add(Me.gb_hiduke)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 62)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1012, 178)
        Me.Panel5.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_Printed)
        Me.GroupBox1.Controls.Add(Me.rb_UnPrinted)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(181, 55)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "送り状印刷"
        '
        'rb_Printed
        '
        Me.rb_Printed.AutoSize = True
        Me.rb_Printed.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_Printed.Location = New System.Drawing.Point(101, 24)
        Me.rb_Printed.Name = "rb_Printed"
        Me.rb_Printed.Size = New System.Drawing.Size(74, 20)
        Me.rb_Printed.TabIndex = 1
        Me.rb_Printed.Text = "印刷済"
        Me.rb_Printed.UseVisualStyleBackColor = True
        '
        'rb_UnPrinted
        '
        Me.rb_UnPrinted.AutoSize = True
        Me.rb_UnPrinted.Checked = True
        Me.rb_UnPrinted.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_UnPrinted.Location = New System.Drawing.Point(6, 24)
        Me.rb_UnPrinted.Name = "rb_UnPrinted"
        Me.rb_UnPrinted.Size = New System.Drawing.Size(74, 20)
        Me.rb_UnPrinted.TabIndex = 0
        Me.rb_UnPrinted.TabStop = True
        Me.rb_UnPrinted.Text = "未印刷"
        Me.rb_UnPrinted.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(689, 141)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(206, 33)
        Me.cb_search.TabIndex = 7
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(357, 150)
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
        Me.cb_on.Location = New System.Drawing.Point(292, 150)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(64, 24)
        Me.cb_on.TabIndex = 29
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(457, 141)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(206, 33)
        Me.cb_print.TabIndex = 8
        Me.cb_print.Text = "印刷実行"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cmb_syobun
        '
        Me.cmb_syobun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_syobun.FormattingEnabled = True
        Me.cmb_syobun.Location = New System.Drawing.Point(714, 112)
        Me.cmb_syobun.Name = "cmb_syobun"
        Me.cmb_syobun.Size = New System.Drawing.Size(244, 24)
        Me.cmb_syobun.TabIndex = 6
        '
        'cmb_syohin
        '
        Me.cmb_syohin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syohin.Enabled = False
        Me.cmb_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_syohin.FormattingEnabled = True
        Me.cmb_syohin.Location = New System.Drawing.Point(383, 112)
        Me.cmb_syohin.Name = "cmb_syohin"
        Me.cmb_syohin.Size = New System.Drawing.Size(220, 24)
        Me.cmb_syohin.TabIndex = 4
        '
        'rb_syobun
        '
        Me.rb_syobun.AutoSize = True
        Me.rb_syobun.Checked = True
        Me.rb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_syobun.Location = New System.Drawing.Point(618, 113)
        Me.rb_syobun.Name = "rb_syobun"
        Me.rb_syobun.Size = New System.Drawing.Size(90, 20)
        Me.rb_syobun.TabIndex = 5
        Me.rb_syobun.TabStop = True
        Me.rb_syobun.Text = "商品分類"
        Me.rb_syobun.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_syohin.Location = New System.Drawing.Point(319, 113)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 3
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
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
        Me.pnl_joken.Location = New System.Drawing.Point(306, 42)
        Me.pnl_joken.Name = "pnl_joken"
        Me.pnl_joken.Size = New System.Drawing.Size(696, 61)
        Me.pnl_joken.TabIndex = 2
        Me.pnl_joken.Visible = False
        '
        'rb10
        '
        Me.rb10.Location = New System.Drawing.Point(252, 28)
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
        Me.txt_no1.Location = New System.Drawing.Point(429, 3)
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
        Me.txt_no2.Location = New System.Drawing.Point(429, 32)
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
        Me.cb_manual_clae.Location = New System.Drawing.Point(521, 32)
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
        Me.rb9.Size = New System.Drawing.Size(83, 20)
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
        Me.dtp_hidukee.Location = New System.Drawing.Point(429, 32)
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
        Me.cb_manual_cals.Location = New System.Drawing.Point(521, 3)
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
        Me.lbl_kara.Location = New System.Drawing.Point(405, 28)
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
        Me.dtp_hidukes.Location = New System.Drawing.Point(429, 3)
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
        Me.rb7.Location = New System.Drawing.Point(314, 6)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(96, 20)
        Me.rb7.TabIndex = 4
        Me.rb7.Text = "配達希望日"
        Me.rb7.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.Location = New System.Drawing.Point(252, 6)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(58, 20)
        Me.rb4.TabIndex = 3
        Me.rb4.Text = "摘要"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.Location = New System.Drawing.Point(155, 28)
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
        Me.cbo_dentype.Location = New System.Drawing.Point(429, 2)
        Me.cbo_dentype.Name = "cbo_dentype"
        Me.cbo_dentype.Size = New System.Drawing.Size(265, 23)
        Me.cbo_dentype.TabIndex = 14
        '
        'cbo_tekiyo
        '
        Me.cbo_tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_tekiyo.FormattingEnabled = True
        Me.cbo_tekiyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cbo_tekiyo.Location = New System.Drawing.Point(429, 2)
        Me.cbo_tekiyo.Name = "cbo_tekiyo"
        Me.cbo_tekiyo.Size = New System.Drawing.Size(265, 23)
        Me.cbo_tekiyo.TabIndex = 22
        '
        'txt_sitei
        '
        Me.txt_sitei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sitei.GetNonFormatText = ""
        Me.txt_sitei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_sitei.Location = New System.Drawing.Point(429, 2)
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
        Me.gb_custkbn.Location = New System.Drawing.Point(306, -1)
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
        Me.gb_hiduke.Controls.Add(Me.Label7)
        Me.gb_hiduke.Controls.Add(Me.rb_dt2)
        Me.gb_hiduke.Controls.Add(Me.rb_dt1)
        Me.gb_hiduke.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_hiduke.Location = New System.Drawing.Point(4, 13)
        Me.gb_hiduke.Name = "gb_hiduke"
        Me.gb_hiduke.Size = New System.Drawing.Size(301, 90)
        Me.gb_hiduke.TabIndex = 0
        Me.gb_hiduke.TabStop = False
        Me.gb_hiduke.Text = "受付日を指定してください"
        '
        'cb_uke_calendare
        '
        Me.cb_uke_calendare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_uke_calendare.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_uke_calendare.Location = New System.Drawing.Point(269, 57)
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
        Me.dtp_e.Location = New System.Drawing.Point(176, 58)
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
        Me.Label5.Size = New System.Drawing.Size(25, 19)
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(69, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 19)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "年"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cb_close2)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.cb_rakuten_export)
        Me.Panel4.Controls.Add(Me.cb_rakuten_import)
        Me.Panel4.Controls.Add(Me.cb_detail_delete)
        Me.Panel4.Controls.Add(Me.cb_update)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1012, 53)
        Me.Panel4.TabIndex = 3
        '
        'cb_close2
        '
        Me.cb_close2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close2.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close2.Location = New System.Drawing.Point(540, 0)
        Me.cb_close2.Name = "cb_close2"
        Me.cb_close2.Size = New System.Drawing.Size(135, 53)
        Me.cb_close2.TabIndex = 1
        Me.cb_close2.Text = "戻る"
        Me.cb_close2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(675, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(135, 53)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "CrossMall出力"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(540, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(135, 53)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "CrossMall取込"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cb_rakuten_export
        '
        Me.cb_rakuten_export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_rakuten_export.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_rakuten_export.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_rakuten_export.Location = New System.Drawing.Point(405, 0)
        Me.cb_rakuten_export.Name = "cb_rakuten_export"
        Me.cb_rakuten_export.Size = New System.Drawing.Size(135, 53)
        Me.cb_rakuten_export.TabIndex = 4
        Me.cb_rakuten_export.Text = "楽天CSV出力"
        Me.cb_rakuten_export.UseVisualStyleBackColor = True
        '
        'cb_rakuten_import
        '
        Me.cb_rakuten_import.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_rakuten_import.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_rakuten_import.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_rakuten_import.Location = New System.Drawing.Point(270, 0)
        Me.cb_rakuten_import.Name = "cb_rakuten_import"
        Me.cb_rakuten_import.Size = New System.Drawing.Size(135, 53)
        Me.cb_rakuten_import.TabIndex = 3
        Me.cb_rakuten_import.Text = "楽天CSV取込"
        Me.cb_rakuten_import.UseVisualStyleBackColor = True
        '
        'cb_detail_delete
        '
        Me.cb_detail_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_detail_delete.Location = New System.Drawing.Point(135, 0)
        Me.cb_detail_delete.Name = "cb_detail_delete"
        Me.cb_detail_delete.Size = New System.Drawing.Size(135, 53)
        Me.cb_detail_delete.TabIndex = 2
        Me.cb_detail_delete.Text = "削除"
        Me.cb_detail_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(135, 53)
        Me.cb_update.TabIndex = 5
        Me.cb_update.Text = "保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 246)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.fp_printsu)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fp_list)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 457)
        Me.SplitContainer1.SplitterDistance = 351
        Me.SplitContainer1.TabIndex = 5
        '
        'fp_printsu
        '
        Me.fp_printsu.AccessibleDescription = "fp_printsu, ParentSheet, Row 0, Column 0, "
        Me.fp_printsu.BackColor = System.Drawing.SystemColors.Control
        Me.fp_printsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_printsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_printsu.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_printsu.Location = New System.Drawing.Point(0, 0)
        Me.fp_printsu.Name = "fp_printsu"
        Me.fp_printsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_printsu.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_printsu})
        Me.fp_printsu.Size = New System.Drawing.Size(351, 457)
        Me.fp_printsu.TabIndex = 1
        Me.fp_printsu.TabStop = False
        Me.fp_printsu.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.fp_printsu.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_printsu.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'fps_printsu
        '
        Me.fps_printsu.Reset()
        Me.fps_printsu.SheetName = "ParentSheet"
        '新しい列は右側に追加する
        Me.fps_printsu.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_printsu.ColumnCount = 5
        Me.fps_printsu.RowCount = 1
        Me.fps_printsu.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional2
        Me.fps_printsu.AlternatingRows.Get(0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_printsu.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_printsu.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_printsu.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_printsu.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_printsu.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_printsu.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_printsu.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_printsu.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnHeader.Cells.Get(0, 0).Value = "商品"
        Me.fps_printsu.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.fps_printsu.ColumnHeader.Cells.Get(0, 2).Value = "分類CD"
        Me.fps_printsu.ColumnHeader.Cells.Get(0, 3).Value = "商品CD"
        Me.fps_printsu.ColumnHeader.Cells.Get(0, 4).Value = "union_no"
        Me.fps_printsu.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_printsu.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_printsu.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_printsu.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType28.AllowEditorVerticalAlign = True
        TextCellType28.WordWrap = True
        Me.fps_printsu.Columns.Get(0).CellType = TextCellType28
        Me.fps_printsu.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_printsu.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_printsu.Columns.Get(0).Label = "商品"
        Me.fps_printsu.Columns.Get(0).Locked = False
        Me.fps_printsu.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_printsu.Columns.Get(0).Width = 250.0!
        NumberCellType6.AllowEditorVerticalAlign = True
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999.0R
        NumberCellType6.MinimumValue = -99999999.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.fps_printsu.Columns.Get(1).CellType = NumberCellType6
        Me.fps_printsu.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_printsu.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_printsu.Columns.Get(1).Label = " "
        Me.fps_printsu.Columns.Get(1).Locked = False
        Me.fps_printsu.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_printsu.Columns.Get(1).Width = 48.0!
        TextCellType36.AllowEditorVerticalAlign = True
        Me.fps_printsu.Columns.Get(2).CellType = TextCellType36
        Me.fps_printsu.Columns.Get(2).Label = "分類CD"
        Me.fps_printsu.Columns.Get(2).Width = 68.0!
        TextCellType37.AllowEditorVerticalAlign = True
        Me.fps_printsu.Columns.Get(3).CellType = TextCellType37
        Me.fps_printsu.Columns.Get(3).Label = "商品CD"
        Me.fps_printsu.Columns.Get(3).Width = 68.0!
        Me.fps_printsu.Columns.Get(4).Label = "union_no"
        Me.fps_printsu.Columns.Get(4).Width = 87.0!
        Me.fps_printsu.DataAutoSizeColumns = False
        Me.fps_printsu.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_printsu.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_printsu.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_printsu.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_printsu.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_printsu.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_printsu.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_printsu.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_printsu.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_printsu.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.fps_printsu.RowHeader.Columns.Default.Resizable = False
        Me.fps_printsu.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.RowHeader.Columns.Get(0).Width = 25.0!
        Me.fps_printsu.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_printsu.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_printsu.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_printsu.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.Rows.Default.Height = 26.0!
        Me.fps_printsu.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_printsu.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_printsu.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_printsu.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_printsu.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_printsu.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_printsu.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_printsu.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_printsu.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_printsu.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_printsu.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Name = "fp_list"
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        NamedStyle95.CellType = ButtonCellType7
        NamedStyle95.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle95.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle95.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle95.Renderer = ButtonCellType7
        NamedStyle95.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle95.VisualStyles = FarPoint.Win.VisualStyles.On
        NamedStyle96.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NamedStyle96.CellType = CheckBoxCellType11
        NamedStyle96.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle96.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle96.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle96.Renderer = CheckBoxCellType11
        NamedStyle96.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle96.VisualStyles = FarPoint.Win.VisualStyles.On
        TextCellType1.AllowEditorVerticalAlign = True
        NamedStyle97.CellType = TextCellType1
        NamedStyle97.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle97.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle97.Locked = True
        NamedStyle97.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle97.Renderer = TextCellType1
        NamedStyle97.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle97.VisualStyles = FarPoint.Win.VisualStyles.On
        TextCellType2.AllowEditorVerticalAlign = True
        NamedStyle98.CellType = TextCellType2
        NamedStyle98.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle98.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle98.Locked = True
        NamedStyle98.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle98.Renderer = TextCellType2
        NamedStyle98.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle98.VisualStyles = FarPoint.Win.VisualStyles.On
        TextCellType3.AllowEditorVerticalAlign = True
        NamedStyle99.CellType = TextCellType3
        NamedStyle99.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle99.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle99.Locked = True
        NamedStyle99.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle99.Renderer = TextCellType3
        NamedStyle99.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle99.VisualStyles = FarPoint.Win.VisualStyles.On
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        NamedStyle100.CellType = DateTimeCellType1
        NamedStyle100.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle100.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle100.Locked = True
        NamedStyle100.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle100.Renderer = DateTimeCellType1
        NamedStyle100.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle100.VisualStyles = FarPoint.Win.VisualStyles.On
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = -999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        NamedStyle101.CellType = NumberCellType1
        NamedStyle101.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle101.Locked = True
        NamedStyle101.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle101.Renderer = NumberCellType1
        NamedStyle101.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle101.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fp_list.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle95, NamedStyle96, NamedStyle97, NamedStyle98, NamedStyle99, NamedStyle100, NamedStyle101})
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(657, 457)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fp_list.SetViewportLeftColumn(0, 0, 2)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '新しい列は右側に追加する
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 38
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 3).Value = "○"
        Me.fps_list.Cells.Get(0, 4).Value = "○"
        Me.fps_list.Cells.Get(0, 5).Value = "123456-12"
        Me.fps_list.Cells.Get(0, 15).ParseFormatString = "yyyy/MM/dd"
        Me.fps_list.Cells.Get(0, 15).Value = New Date(2009, 12, 31, 0, 0, 0, 0)
        Me.fps_list.Cells.Get(0, 18).Value = "000000"
        Me.fps_list.Cells.Get(0, 34).ParseFormatString = "yyyy/MM/dd"
        Me.fps_list.Cells.Get(0, 34).Value = New Date(2008, 12, 31, 0, 0, 0, 0)
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "印刷"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "削除"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "商品1個"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "依≠届"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "注文日時"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "発送日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "支払方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "依頼主名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "商品名1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "数量1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "クール"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "配達希望日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "希望時間"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "摘要"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "請求先CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "請求先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "商品名2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "数量2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "商品名3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Value = "数量3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).Value = "den_toroku_dt"
        Me.fps_list.ColumnHeader.Cells.Get(0, 25).Value = "denno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 26).Value = "sort_no"
        Me.fps_list.ColumnHeader.Cells.Get(0, 28).Value = "row_no"
        Me.fps_list.ColumnHeader.Cells.Get(0, 29).Value = "syobun1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 30).Value = "syobun2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 31).Value = "syobun3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 32).Value = "小口伝票枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 33).Value = "送り状種類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 34).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 35).Value = "印刷枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 36).Value = "変更FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 37).Value = "送り状"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "印刷"
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(0).Width = 40.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_list.Columns.Get(1).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "削除"
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(1).Width = 40.0!
        Me.fps_list.Columns.Get(2).AllowAutoFilter = True
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType4
        Me.fps_list.Columns.Get(2).Label = "県"
        Me.fps_list.Columns.Get(2).Width = 64.0!
        Me.fps_list.Columns.Get(3).AllowAutoFilter = True
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        TextCellType38.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType38
        Me.fps_list.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(3).ForeColor = System.Drawing.Color.Blue
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "商品1個"
        Me.fps_list.Columns.Get(3).Width = 65.0!
        Me.fps_list.Columns.Get(4).AllowAutoFilter = True
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(4).ForeColor = System.Drawing.Color.Crimson
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(4).Label = "依≠届"
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType39.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(5).CellType = TextCellType39
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).Label = "受付番号"
        Me.fps_list.Columns.Get(5).Locked = False
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(5).Width = 85.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 5, 26, 11, 36, 51, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2014, 5, 26, 11, 36, 51, 0)
        Me.fps_list.Columns.Get(6).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(6).Label = "注文日時"
        Me.fps_list.Columns.Get(6).Locked = False
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(6).Width = 134.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType40.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType40
        Me.fps_list.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(7).Label = "発送日"
        Me.fps_list.Columns.Get(7).Locked = False
        Me.fps_list.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(7).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(7).Width = 115.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        TextCellType41.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType41
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(8).Label = "支払方法"
        Me.fps_list.Columns.Get(8).Locked = False
        Me.fps_list.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(8).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(8).Width = 115.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 999999999.0R
        NumberCellType2.MinimumValue = -999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType2
        Me.fps_list.Columns.Get(9).Label = "金額"
        Me.fps_list.Columns.Get(9).Width = 79.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(10).CellType = TextCellType5
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(10).Label = "依頼主名"
        Me.fps_list.Columns.Get(10).Locked = False
        Me.fps_list.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(10).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(10).Width = 115.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(11).CellType = TextCellType6
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(11).Label = "届け先名"
        Me.fps_list.Columns.Get(11).Locked = False
        Me.fps_list.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(11).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(11).Width = 115.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(12).CellType = TextCellType7
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(12).Label = "商品名1"
        Me.fps_list.Columns.Get(12).Locked = False
        Me.fps_list.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(12).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(12).Width = 218.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 999999.0R
        NumberCellType3.MinimumValue = -999999.0R
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(13).CellType = NumberCellType3
        Me.fps_list.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(13).Label = "数量1"
        Me.fps_list.Columns.Get(13).Locked = False
        Me.fps_list.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(13).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(13).Width = 65.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType1.Items = New String() {"　　", "冷蔵", "冷凍"}
        Me.fps_list.Columns.Get(14).CellType = ComboBoxCellType1
        Me.fps_list.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.Columns.Get(14).Label = "クール"
        Me.fps_list.Columns.Get(14).Locked = False
        Me.fps_list.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(14).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(14).Width = 70.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        DateTimeCellType5.AllowEditorVerticalAlign = True
        DateTimeCellType5.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        DateTimeCellType5.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType5.TimeDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        Me.fps_list.Columns.Get(15).CellType = DateTimeCellType5
        Me.fps_list.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(15).Label = "配達希望日"
        Me.fps_list.Columns.Get(15).Locked = False
        Me.fps_list.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(15).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(15).Width = 102.0!
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        TextCellType8.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(16).CellType = TextCellType8
        Me.fps_list.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(16).Label = "希望時間"
        Me.fps_list.Columns.Get(16).Locked = False
        Me.fps_list.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(16).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(17).CellType = TextCellType9
        Me.fps_list.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(17).Label = "摘要"
        Me.fps_list.Columns.Get(17).Locked = False
        Me.fps_list.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(17).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(17).Width = 148.0!
        Me.fps_list.Columns.Get(18).AllowAutoSort = True
        TextCellType10.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(18).CellType = TextCellType10
        Me.fps_list.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(18).Label = "請求先CD"
        Me.fps_list.Columns.Get(18).Locked = False
        Me.fps_list.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(18).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(18).Width = 65.0!
        Me.fps_list.Columns.Get(19).AllowAutoSort = True
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(19).CellType = TextCellType11
        Me.fps_list.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(19).Label = "請求先名"
        Me.fps_list.Columns.Get(19).Locked = False
        Me.fps_list.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(19).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(19).Width = 148.0!
        Me.fps_list.Columns.Get(20).AllowAutoSort = True
        TextCellType42.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType42
        Me.fps_list.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(20).Label = "商品名2"
        Me.fps_list.Columns.Get(20).Locked = False
        Me.fps_list.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(20).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(20).Width = 218.0!
        Me.fps_list.Columns.Get(21).AllowAutoSort = True
        NumberCellType4.AllowEditorVerticalAlign = True
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 999999.0R
        NumberCellType4.MinimumValue = -999999.0R
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.fps_list.Columns.Get(21).CellType = NumberCellType4
        Me.fps_list.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(21).Label = "数量2"
        Me.fps_list.Columns.Get(21).Locked = False
        Me.fps_list.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(21).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(21).Width = 65.0!
        Me.fps_list.Columns.Get(22).AllowAutoSort = True
        TextCellType43.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(22).CellType = TextCellType43
        Me.fps_list.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(22).Label = "商品名3"
        Me.fps_list.Columns.Get(22).Locked = False
        Me.fps_list.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(22).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(22).Width = 218.0!
        Me.fps_list.Columns.Get(23).AllowAutoSort = True
        NumberCellType5.AllowEditorVerticalAlign = True
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 999999.0R
        NumberCellType5.MinimumValue = -999999.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.fps_list.Columns.Get(23).CellType = NumberCellType5
        Me.fps_list.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(23).Label = "数量3"
        Me.fps_list.Columns.Get(23).Locked = False
        Me.fps_list.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(23).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(23).Width = 65.0!
        Me.fps_list.Columns.Get(24).Label = "den_toroku_dt"
        Me.fps_list.Columns.Get(24).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(25).Label = "denno"
        Me.fps_list.Columns.Get(25).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(26).Label = "sort_no"
        Me.fps_list.Columns.Get(26).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(27).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(28).Label = "row_no"
        Me.fps_list.Columns.Get(28).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(29).AllowAutoFilter = True
        Me.fps_list.Columns.Get(29).Label = "syobun1"
        Me.fps_list.Columns.Get(29).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(30).AllowAutoFilter = True
        Me.fps_list.Columns.Get(30).Label = "syobun2"
        Me.fps_list.Columns.Get(30).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(31).AllowAutoFilter = True
        Me.fps_list.Columns.Get(31).Label = "syobun3"
        Me.fps_list.Columns.Get(31).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(32).Label = "小口伝票枚数"
        Me.fps_list.Columns.Get(32).StyleName = "numericstyle"
        Me.fps_list.Columns.Get(32).Width = 83.0!
        TextCellType44.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(33).CellType = TextCellType44
        Me.fps_list.Columns.Get(33).Label = "送り状種類"
        Me.fps_list.Columns.Get(34).AllowAutoSort = True
        DateTimeCellType6.AllowEditorVerticalAlign = True
        DateTimeCellType6.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        DateTimeCellType6.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType6.TimeDefault = New Date(2010, 1, 21, 23, 7, 7, 0)
        Me.fps_list.Columns.Get(34).CellType = DateTimeCellType6
        Me.fps_list.Columns.Get(34).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(34).Label = "受付日"
        Me.fps_list.Columns.Get(34).Locked = False
        Me.fps_list.Columns.Get(34).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(34).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(34).Width = 78.0!
        Me.fps_list.Columns.Get(35).AllowAutoSort = True
        NumberCellType7.AllowEditorVerticalAlign = True
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 999999.0R
        NumberCellType7.MinimumValue = -999999.0R
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.fps_list.Columns.Get(35).CellType = NumberCellType7
        Me.fps_list.Columns.Get(35).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(35).Label = "印刷枚数"
        Me.fps_list.Columns.Get(35).Locked = False
        Me.fps_list.Columns.Get(35).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(35).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(37).AllowAutoSort = True
        TextCellType45.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(37).CellType = TextCellType45
        Me.fps_list.Columns.Get(37).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(37).Label = "送り状"
        Me.fps_list.Columns.Get(37).Locked = False
        Me.fps_list.Columns.Get(37).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(37).VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Columns.Get(37).Width = 200.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.FrozenColumnCount = 2
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cms_header
        '
        Me.cms_header.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_header.Name = "cms_header"
        Me.cms_header.Size = New System.Drawing.Size(61, 4)
        '
        'cms_coolkbn
        '
        Me.cms_coolkbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_coolkbn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultToolStripMenuItem, Me.ReizoToolStripMenuItem, Me.ReitoToolStripMenuItem})
        Me.cms_coolkbn.Name = "cms_changedt"
        Me.cms_coolkbn.Size = New System.Drawing.Size(119, 76)
        '
        'DefaultToolStripMenuItem
        '
        Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
        Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(118, 24)
        '
        'ReizoToolStripMenuItem
        '
        Me.ReizoToolStripMenuItem.Name = "ReizoToolStripMenuItem"
        Me.ReizoToolStripMenuItem.Size = New System.Drawing.Size(118, 24)
        Me.ReizoToolStripMenuItem.Text = "冷蔵"
        '
        'ReitoToolStripMenuItem
        '
        Me.ReitoToolStripMenuItem.Name = "ReitoToolStripMenuItem"
        Me.ReitoToolStripMenuItem.Size = New System.Drawing.Size(118, 24)
        Me.ReitoToolStripMenuItem.Text = "冷凍"
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy3)
        Me.GcResize1.Target = Me
        '
        'Frm_mailImport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1032, 747)
        Me.Controls.Add(Me.GcTabControl1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_mailImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "注文メール取込み"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_import, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_import, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GcComboFrame1.ContentPanel.ResumeLayout(False)
        CType(Me.GcComboFrame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcComboFrame1.ResumeLayout(False)
        CType(Me.GcCalendar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_import.ResumeLayout(False)
        Me.tp_brabevik.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_joken.ResumeLayout(False)
        Me.pnl_joken.PerformLayout()
        Me.gb_custkbn.ResumeLayout(False)
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.fp_printsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_printsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_coolkbn.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
