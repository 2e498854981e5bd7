Partial Class frm_koguti_print
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_koguti_print))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rb_dt2 = New System.Windows.Forms.RadioButton()
        Me.rb_dt1 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnl_joken.SuspendLayout()
        Me.gb_custkbn.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 60)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 184.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1002, 666)
        Me.TableLayoutPanel1.TabIndex = 0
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
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(996, 476)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fp_list.SetViewportLeftColumn(0, 0, 1)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 23
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        CType(Me.fps_list.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "印刷"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "小口伝票"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "小口伝票枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "配達希望日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "送り状種類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "印刷枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "摘要"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "請求先CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "請求先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "商品名2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "数量2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "商品名3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "数量3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "uketukeno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "den_toroku_dt"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "row_No"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "sort_no"
        CType(Me.fps_list.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "印刷"
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 47.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        TextCellType1.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "受付番号"
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 100.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2009, 8, 13, 17, 51, 43, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2009, 8, 13, 17, 51, 43, 0)
        Me.fps_list.Columns.Get(2).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "受付日"
        Me.fps_list.Columns.Get(2).Locked = False
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 101.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType2
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(3).Label = "依頼主"
        Me.fps_list.Columns.Get(3).Locked = False
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 182.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(4).CellType = TextCellType3
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(4).Label = "届け先名"
        Me.fps_list.Columns.Get(4).Locked = False
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 182.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(5).CellType = TextCellType4
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(5).Label = "商品名"
        Me.fps_list.Columns.Get(5).Locked = False
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 191.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = -999999.0R
        NumberCellType1.NegativeRed = True
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(6).CellType = NumberCellType1
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(6).Label = "数量"
        Me.fps_list.Columns.Get(6).Locked = False
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 73.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType5
        Me.fps_list.Columns.Get(7).Label = "小口伝票"
        Me.fps_list.Columns.Get(7).Locked = False
        Me.fps_list.Columns.Get(7).Width = 169.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999.0R
        NumberCellType2.MinimumValue = -999999.0R
        NumberCellType2.NegativeRed = True
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(8).CellType = NumberCellType2
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(8).Label = "小口伝票枚数"
        Me.fps_list.Columns.Get(8).Locked = False
        Me.fps_list.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(8).Width = 94.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2009, 6, 3, 19, 6, 18, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2009, 6, 3, 19, 6, 18, 0)
        Me.fps_list.Columns.Get(9).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(9).Label = "配達希望日"
        Me.fps_list.Columns.Get(9).Locked = False
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 122.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(10).CellType = TextCellType6
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(10).Label = "送り状種類"
        Me.fps_list.Columns.Get(10).Locked = False
        Me.fps_list.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(10).Width = 143.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 999999.0R
        NumberCellType3.MinimumValue = -999999.0R
        NumberCellType3.NegativeRed = True
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(11).CellType = NumberCellType3
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(11).Label = "印刷枚数"
        Me.fps_list.Columns.Get(11).Locked = False
        Me.fps_list.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(12).CellType = TextCellType7
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(12).Label = "摘要"
        Me.fps_list.Columns.Get(12).Locked = False
        Me.fps_list.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(12).Width = 195.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        TextCellType8.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(13).CellType = TextCellType8
        Me.fps_list.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(13).Label = "請求先CD"
        Me.fps_list.Columns.Get(13).Locked = False
        Me.fps_list.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(13).Width = 71.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(14).CellType = TextCellType9
        Me.fps_list.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(14).Label = "請求先名"
        Me.fps_list.Columns.Get(14).Locked = False
        Me.fps_list.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(14).Width = 186.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        TextCellType10.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(15).CellType = TextCellType10
        Me.fps_list.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(15).Label = "商品名2"
        Me.fps_list.Columns.Get(15).Locked = False
        Me.fps_list.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(15).Width = 186.0!
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        Me.fps_list.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(16).Label = "数量2"
        Me.fps_list.Columns.Get(16).Locked = False
        Me.fps_list.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(16).Width = 76.0!
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        Me.fps_list.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(17).Label = "商品名3"
        Me.fps_list.Columns.Get(17).Locked = False
        Me.fps_list.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(17).Width = 178.0!
        Me.fps_list.Columns.Get(18).AllowAutoSort = True
        Me.fps_list.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(18).Label = "数量3"
        Me.fps_list.Columns.Get(18).Locked = False
        Me.fps_list.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(18).Width = 74.0!
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(19).CellType = TextCellType11
        Me.fps_list.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(19).Label = "uketukeno"
        Me.fps_list.Columns.Get(19).Locked = False
        Me.fps_list.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(19).Width = 63.0!
        TextCellType12.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType12
        Me.fps_list.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(20).Label = "den_toroku_dt"
        Me.fps_list.Columns.Get(20).Locked = False
        Me.fps_list.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(20).Width = 63.0!
        TextCellType13.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(21).CellType = TextCellType13
        Me.fps_list.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(21).Label = "row_No"
        Me.fps_list.Columns.Get(21).Locked = False
        Me.fps_list.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(21).Width = 62.0!
        TextCellType14.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(22).CellType = TextCellType14
        Me.fps_list.Columns.Get(22).Label = "sort_no"
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FrozenColumnCount = 1
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.cb_off)
        Me.Panel1.Controls.Add(Me.cb_on)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cmb_syobun)
        Me.Panel1.Controls.Add(Me.cmb_syohin)
        Me.Panel1.Controls.Add(Me.rb_syobun)
        Me.Panel1.Controls.Add(Me.rb_syohin)
        Me.Panel1.Controls.Add(Me.pnl_joken)
        Me.Panel1.Controls.Add(Me.gb_custkbn)
        Me.Panel1.Controls.Add(Me.gb_hiduke)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 178)
        Me.Panel1.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(614, 141)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(206, 33)
        Me.cb_search.TabIndex = 31
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(65, 150)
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
        Me.cb_on.Location = New System.Drawing.Point(0, 150)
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
        Me.cb_print.Location = New System.Drawing.Point(382, 141)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(206, 33)
        Me.cb_print.TabIndex = 26
        Me.cb_print.Text = "印刷実行"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cmb_syobun
        '
        Me.cmb_syobun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_syobun.FormattingEnabled = True
        Me.cmb_syobun.Location = New System.Drawing.Point(675, 112)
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
        Me.cmb_syohin.Location = New System.Drawing.Point(344, 112)
        Me.cmb_syohin.Name = "cmb_syohin"
        Me.cmb_syohin.Size = New System.Drawing.Size(220, 24)
        Me.cmb_syohin.TabIndex = 5
        '
        'rb_syobun
        '
        Me.rb_syobun.AutoSize = True
        Me.rb_syobun.Checked = True
        Me.rb_syobun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_syobun.Location = New System.Drawing.Point(579, 113)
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
        Me.rb_syohin.Location = New System.Drawing.Point(280, 113)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 4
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
        Me.pnl_joken.Location = New System.Drawing.Point(313, 42)
        Me.pnl_joken.Name = "pnl_joken"
        Me.pnl_joken.Size = New System.Drawing.Size(682, 61)
        Me.pnl_joken.TabIndex = 4
        '
        'rb10
        '
        Me.rb10.Location = New System.Drawing.Point(255, 28)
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
        Me.rb9.Size = New System.Drawing.Size(88, 20)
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
        Me.rb8.Size = New System.Drawing.Size(95, 20)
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
        Me.rb3.Location = New System.Drawing.Point(155, 28)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(98, 20)
        Me.rb3.TabIndex = 7
        Me.rb3.Text = "小口伝票"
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 51)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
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
        'frm_koguti_print
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_koguti_print"
        Me.Text = "小口伝票印刷"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl_joken.ResumeLayout(False)
        Me.pnl_joken.PerformLayout()
        Me.gb_custkbn.ResumeLayout(False)
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
