Partial Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CellType18 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_modify_seikyu))
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType10 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType11 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_biko4 = New ExTextBoxs.ExTextBox()
        Me.GcLabel2 = New GrapeCity.Win.Buttons.GcLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_biko3 = New ExTextBoxs.ExTextBox()
        Me.txt_biko2 = New ExTextBoxs.ExTextBox()
        Me.txt_biko1 = New ExTextBoxs.ExTextBox()
        Me.txt_nebiki = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cb_calendar = New System.Windows.Forms.Button()
        Me.txt_seikyu_dt = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_seikyu_name = New GrapeCity.Win.Buttons.GcLabel()
        Me.GcLabel3 = New GrapeCity.Win.Buttons.GcLabel()
        Me.GcLabel1 = New GrapeCity.Win.Buttons.GcLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_row_add = New System.Windows.Forms.Button()
        Me.cb_row_del = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl_seikyu_gokei = New System.Windows.Forms.Label()
        Me.lbl_seikyu_gokei_t = New System.Windows.Forms.Label()
        Me.lbl_tax = New System.Windows.Forms.Label()
        Me.lbl_tax_t = New System.Windows.Forms.Label()
        Me.lbl_total = New GrapeCity.Win.Buttons.GcLabel()
        Me.GcLabel5 = New GrapeCity.Win.Buttons.GcLabel()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 245.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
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
        Me.fp_list.Location = New System.Drawing.Point(3, 339)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(982, 387)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 28
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 4).Value = "12345"
        Me.fps_list.Cells.Get(0, 6).Value = "12345678901234567890"
        Me.fps_list.Cells.Get(0, 7).Value = 123456
        Me.fps_list.Cells.Get(0, 8).Value = 12345
        Me.fps_list.Cells.Get(0, 9).Value = 1234567893
        Me.fps_list.Cells.Get(0, 10).Value = 12345
        Me.fps_list.Cells.Get(0, 11).Value = "123456-123"
        Me.fps_list.Cells.Get(0, 12).Value = "送り状印刷済み"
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
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "日付"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "送料"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "状況"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "印刷前"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "印刷済"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "発送済"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "請求済"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "入金済"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "Row_No"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "seq"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "kbn"
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Value = "union_No"
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).Value = "変更FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 25).Value = "届け先ＩＤ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 26).Value = "商品手入力ＦＬＧ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 27).Value = "請求データ区分"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 38.0!
        CellType18.AllowEditorVerticalAlign = True
        CellType18.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        CellType18.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        CellType18.DateDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        CellType18.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        CellType18.TimeDefault = New Date(2009, 8, 12, 14, 53, 30, 0)
        Me.fps_list.Columns.Get(0).CellType = CellType18
        Me.fps_list.Columns.Get(0).Label = "日付"
        Me.fps_list.Columns.Get(0).Width = 90.0!
        ButtonCellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType9.ShadowSize = 2
        ButtonCellType9.Text = "▼"
        Me.fps_list.Columns.Get(1).CellType = ButtonCellType9
        Me.fps_list.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Width = 18.0!
        TextCellType13.AllowEditorVerticalAlign = True
        TextCellType13.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType13.MaxLength = 50
        Me.fps_list.Columns.Get(2).CellType = TextCellType13
        Me.fps_list.Columns.Get(2).Label = "届け先名"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 184.0!
        ButtonCellType10.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType10.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType10.ShadowSize = 3
        ButtonCellType10.Text = "お客様検索"
        ButtonCellType10.TextColor = System.Drawing.Color.White
        Me.fps_list.Columns.Get(3).CellType = ButtonCellType10
        Me.fps_list.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 71.0!
        TextCellType14.AllowEditorVerticalAlign = True
        TextCellType14.MaxLength = 10
        Me.fps_list.Columns.Get(4).CellType = TextCellType14
        Me.fps_list.Columns.Get(4).Label = "商品"
        Me.fps_list.Columns.Get(4).Width = 46.0!
        ButtonCellType11.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType11.ShadowSize = 2
        ButtonCellType11.Text = "▼"
        Me.fps_list.Columns.Get(5).CellType = ButtonCellType11
        Me.fps_list.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 22.0!
        TextCellType15.AllowEditorVerticalAlign = True
        TextCellType15.MaxLength = 50
        Me.fps_list.Columns.Get(6).CellType = TextCellType15
        Me.fps_list.Columns.Get(6).Width = 166.0!
        NumberCellType9.AllowEditorVerticalAlign = True
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 999999.0R
        NumberCellType9.MinimumValue = -999999.0R
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.fps_list.Columns.Get(7).CellType = NumberCellType9
        Me.fps_list.Columns.Get(7).Label = "単価"
        Me.fps_list.Columns.Get(7).Width = 75.0!
        NumberCellType10.AllowEditorVerticalAlign = True
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999.0R
        NumberCellType10.MinimumValue = -99999.0R
        NumberCellType10.Separator = ","
        NumberCellType10.ShowSeparator = True
        Me.fps_list.Columns.Get(8).CellType = NumberCellType10
        Me.fps_list.Columns.Get(8).Label = "数量"
        Me.fps_list.Columns.Get(8).Width = 63.0!
        NumberCellType11.AllowEditorVerticalAlign = True
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 9999999999.0R
        NumberCellType11.MinimumValue = -9999999999.0R
        NumberCellType11.Separator = ","
        NumberCellType11.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType11
        Me.fps_list.Columns.Get(9).Label = "金額"
        Me.fps_list.Columns.Get(9).Width = 121.0!
        NumberCellType12.AllowEditorVerticalAlign = True
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999.0R
        NumberCellType12.MinimumValue = -99999.0R
        NumberCellType12.Separator = ","
        NumberCellType12.ShowSeparator = True
        Me.fps_list.Columns.Get(10).CellType = NumberCellType12
        Me.fps_list.Columns.Get(10).Label = "送料"
        Me.fps_list.Columns.Get(10).Width = 63.0!
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(11).Label = "受付番号"
        Me.fps_list.Columns.Get(11).Locked = True
        Me.fps_list.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(11).Width = 92.0!
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(12).Label = "状況"
        Me.fps_list.Columns.Get(12).Locked = True
        Me.fps_list.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(12).Width = 126.0!
        TextCellType16.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(13).CellType = TextCellType16
        Me.fps_list.Columns.Get(13).Label = "印刷前"
        TextCellType17.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(14).CellType = TextCellType17
        Me.fps_list.Columns.Get(14).Label = "印刷済"
        TextCellType18.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(15).CellType = TextCellType18
        Me.fps_list.Columns.Get(15).Label = "発送済"
        TextCellType19.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(16).CellType = TextCellType19
        Me.fps_list.Columns.Get(16).Label = "請求済"
        TextCellType20.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(17).CellType = TextCellType20
        Me.fps_list.Columns.Get(17).Label = "入金済"
        TextCellType21.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(18).CellType = TextCellType21
        Me.fps_list.Columns.Get(18).Label = "受付番号"
        TextCellType22.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(19).CellType = TextCellType22
        Me.fps_list.Columns.Get(19).Label = "受付日"
        TextCellType23.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType23
        Me.fps_list.Columns.Get(20).Label = "Row_No"
        TextCellType24.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(21).CellType = TextCellType24
        Me.fps_list.Columns.Get(21).Label = "seq"
        TextCellType25.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(22).CellType = TextCellType25
        Me.fps_list.Columns.Get(22).Label = "kbn"
        TextCellType26.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(23).CellType = TextCellType26
        Me.fps_list.Columns.Get(23).Label = "union_No"
        TextCellType27.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(24).CellType = TextCellType27
        Me.fps_list.Columns.Get(24).Label = "変更FLG"
        TextCellType28.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(25).CellType = TextCellType28
        Me.fps_list.Columns.Get(25).Label = "届け先ＩＤ"
        TextCellType29.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(26).CellType = TextCellType29
        Me.fps_list.Columns.Get(26).Label = "商品手入力ＦＬＧ"
        Me.fps_list.Columns.Get(26).Locked = False
        TextCellType30.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(27).CellType = TextCellType30
        Me.fps_list.Columns.Get(27).Label = "請求データ区分"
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
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txt_biko4)
        Me.Panel2.Controls.Add(Me.GcLabel2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_biko3)
        Me.Panel2.Controls.Add(Me.txt_biko2)
        Me.Panel2.Controls.Add(Me.txt_biko1)
        Me.Panel2.Controls.Add(Me.txt_nebiki)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.cb_calendar)
        Me.Panel2.Controls.Add(Me.txt_seikyu_dt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.lbl_seikyu_name)
        Me.Panel2.Controls.Add(Me.GcLabel3)
        Me.Panel2.Controls.Add(Me.GcLabel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 239)
        Me.Panel2.TabIndex = 0
        '
        'txt_biko4
        '
        Me.txt_biko4.GetNonFormatText = ""
        Me.txt_biko4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko4.Location = New System.Drawing.Point(78, 156)
        Me.txt_biko4.MaxLength = 100
        Me.txt_biko4.Name = "txt_biko4"
        Me.txt_biko4.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko4.OriginalText = ""
        Me.txt_biko4.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko4.TabIndex = 53
        '
        'GcLabel2
        '
        Me.GcLabel2.ForeColor = System.Drawing.Color.Red
        Me.GcLabel2.Location = New System.Drawing.Point(12, 209)
        Me.GcLabel2.Name = "GcLabel2"
        Me.GcLabel2.Size = New System.Drawing.Size(461, 24)
        Me.GcLabel2.TabIndex = 52
        Me.GcLabel2.Text = "※並び順は、明細タイプの請求書のみで有効です。"
        Me.GcLabel2.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        Me.GcLabel2.WrapMode = GrapeCity.Win.Common.TextWrapMode.NoWrap
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "備考:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_biko3
        '
        Me.txt_biko3.GetNonFormatText = ""
        Me.txt_biko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko3.Location = New System.Drawing.Point(78, 132)
        Me.txt_biko3.MaxLength = 100
        Me.txt_biko3.Name = "txt_biko3"
        Me.txt_biko3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko3.OriginalText = ""
        Me.txt_biko3.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko3.TabIndex = 4
        '
        'txt_biko2
        '
        Me.txt_biko2.GetNonFormatText = ""
        Me.txt_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko2.Location = New System.Drawing.Point(78, 108)
        Me.txt_biko2.MaxLength = 100
        Me.txt_biko2.Name = "txt_biko2"
        Me.txt_biko2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko2.OriginalText = ""
        Me.txt_biko2.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko2.TabIndex = 3
        '
        'txt_biko1
        '
        Me.txt_biko1.GetNonFormatText = ""
        Me.txt_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko1.Location = New System.Drawing.Point(78, 84)
        Me.txt_biko1.MaxLength = 100
        Me.txt_biko1.Name = "txt_biko1"
        Me.txt_biko1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko1.OriginalText = ""
        Me.txt_biko1.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko1.TabIndex = 2
        '
        'txt_nebiki
        '
        Me.txt_nebiki.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_nebiki.Format = "#,##0"
        Me.txt_nebiki.GetNonFormatText = ""
        Me.txt_nebiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nebiki.Location = New System.Drawing.Point(272, 55)
        Me.txt_nebiki.MaxLength = 9
        Me.txt_nebiki.Name = "txt_nebiki"
        Me.txt_nebiki.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nebiki.OriginalText = "0"
        Me.txt_nebiki.Size = New System.Drawing.Size(96, 23)
        Me.txt_nebiki.TabIndex = 1
        Me.txt_nebiki.Text = "0"
        Me.txt_nebiki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(202, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "値引額:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_calendar
        '
        Me.cb_calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar.Location = New System.Drawing.Point(166, 55)
        Me.cb_calendar.Name = "cb_calendar"
        Me.cb_calendar.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar.TabIndex = 46
        Me.cb_calendar.TabStop = False
        Me.cb_calendar.Text = "▼"
        Me.cb_calendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar.UseVisualStyleBackColor = True
        '
        'txt_seikyu_dt
        '
        Me.txt_seikyu_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_seikyu_dt.Format = "yyyy/MM/dd"
        Me.txt_seikyu_dt.GetNonFormatText = ""
        Me.txt_seikyu_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_seikyu_dt.Location = New System.Drawing.Point(78, 55)
        Me.txt_seikyu_dt.MaxLength = 8
        Me.txt_seikyu_dt.Name = "txt_seikyu_dt"
        Me.txt_seikyu_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_seikyu_dt.OriginalText = ""
        Me.txt_seikyu_dt.Size = New System.Drawing.Size(88, 23)
        Me.txt_seikyu_dt.TabIndex = 0
        Me.txt_seikyu_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 20)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "請求日:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_seikyu_name
        '
        Me.lbl_seikyu_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_seikyu_name.ForeColor = System.Drawing.Color.Black
        Me.lbl_seikyu_name.Location = New System.Drawing.Point(100, 5)
        Me.lbl_seikyu_name.Name = "lbl_seikyu_name"
        Me.lbl_seikyu_name.Size = New System.Drawing.Size(432, 37)
        Me.lbl_seikyu_name.TabIndex = 3
        Me.lbl_seikyu_name.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        '
        'GcLabel3
        '
        Me.GcLabel3.ForeColor = System.Drawing.Color.Black
        Me.GcLabel3.Location = New System.Drawing.Point(9, 5)
        Me.GcLabel3.Name = "GcLabel3"
        Me.GcLabel3.Size = New System.Drawing.Size(85, 37)
        Me.GcLabel3.TabIndex = 2
        Me.GcLabel3.Text = "請求先:"
        Me.GcLabel3.TextHAlign = GrapeCity.Win.Common.TextHAlign.Center
        Me.GcLabel3.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        '
        'GcLabel1
        '
        Me.GcLabel1.ForeColor = System.Drawing.Color.Red
        Me.GcLabel1.Location = New System.Drawing.Point(12, 185)
        Me.GcLabel1.Name = "GcLabel1"
        Me.GcLabel1.Size = New System.Drawing.Size(461, 24)
        Me.GcLabel1.TabIndex = 0
        Me.GcLabel1.Text = "※行の追加/修正・削除は、注文データに影響を及ぼします。"
        Me.GcLabel1.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        Me.GcLabel1.WrapMode = GrapeCity.Win.Common.TextWrapMode.NoWrap
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_row_add)
        Me.Panel1.Controls.Add(Me.cb_row_del)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(375, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_row_add
        '
        Me.cb_row_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_row_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_row_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_row_add.Location = New System.Drawing.Point(250, 0)
        Me.cb_row_add.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_row_add.Name = "cb_row_add"
        Me.cb_row_add.Size = New System.Drawing.Size(125, 51)
        Me.cb_row_add.TabIndex = 5
        Me.cb_row_add.TabStop = False
        Me.cb_row_add.Text = "行追加"
        Me.cb_row_add.UseVisualStyleBackColor = True
        '
        'cb_row_del
        '
        Me.cb_row_del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_row_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_row_del.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_row_del.Location = New System.Drawing.Point(125, 0)
        Me.cb_row_del.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_row_del.Name = "cb_row_del"
        Me.cb_row_del.Size = New System.Drawing.Size(125, 51)
        Me.cb_row_del.TabIndex = 4
        Me.cb_row_del.TabStop = False
        Me.cb_row_del.Text = "行削除"
        Me.cb_row_del.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 2
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_seikyu_gokei)
        Me.Panel3.Controls.Add(Me.lbl_seikyu_gokei_t)
        Me.Panel3.Controls.Add(Me.lbl_tax)
        Me.Panel3.Controls.Add(Me.lbl_tax_t)
        Me.Panel3.Controls.Add(Me.lbl_total)
        Me.Panel3.Controls.Add(Me.GcLabel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 306)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(988, 30)
        Me.Panel3.TabIndex = 3
        '
        'lbl_seikyu_gokei
        '
        Me.lbl_seikyu_gokei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_gokei.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_seikyu_gokei.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_seikyu_gokei.Location = New System.Drawing.Point(673, 0)
        Me.lbl_seikyu_gokei.Name = "lbl_seikyu_gokei"
        Me.lbl_seikyu_gokei.Size = New System.Drawing.Size(140, 30)
        Me.lbl_seikyu_gokei.TabIndex = 59
        Me.lbl_seikyu_gokei.Text = "\0"
        Me.lbl_seikyu_gokei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_seikyu_gokei_t
        '
        Me.lbl_seikyu_gokei_t.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_seikyu_gokei_t.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_seikyu_gokei_t.Location = New System.Drawing.Point(500, 0)
        Me.lbl_seikyu_gokei_t.Name = "lbl_seikyu_gokei_t"
        Me.lbl_seikyu_gokei_t.Size = New System.Drawing.Size(173, 30)
        Me.lbl_seikyu_gokei_t.TabIndex = 58
        Me.lbl_seikyu_gokei_t.Text = "請求合計金額:"
        Me.lbl_seikyu_gokei_t.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_tax
        '
        Me.lbl_tax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_tax.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_tax.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_tax.Location = New System.Drawing.Point(360, 0)
        Me.lbl_tax.Name = "lbl_tax"
        Me.lbl_tax.Size = New System.Drawing.Size(140, 30)
        Me.lbl_tax.TabIndex = 57
        Me.lbl_tax.Text = "\0"
        Me.lbl_tax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_tax_t
        '
        Me.lbl_tax_t.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_tax_t.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_tax_t.Location = New System.Drawing.Point(250, 0)
        Me.lbl_tax_t.Name = "lbl_tax_t"
        Me.lbl_tax_t.Size = New System.Drawing.Size(110, 30)
        Me.lbl_tax_t.TabIndex = 56
        Me.lbl_tax_t.Text = "消費税:"
        Me.lbl_tax_t.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_total
        '
        Me.lbl_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_total.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_total.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_total.ForeColor = System.Drawing.Color.Black
        Me.lbl_total.Location = New System.Drawing.Point(110, 0)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(140, 30)
        Me.lbl_total.TabIndex = 55
        Me.lbl_total.Text = "\0"
        Me.lbl_total.TextHAlign = GrapeCity.Win.Common.TextHAlign.Center
        Me.lbl_total.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        Me.lbl_total.WrapMode = GrapeCity.Win.Common.TextWrapMode.NoWrap
        '
        'GcLabel5
        '
        Me.GcLabel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GcLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcLabel5.ForeColor = System.Drawing.Color.Black
        Me.GcLabel5.Location = New System.Drawing.Point(0, 0)
        Me.GcLabel5.Name = "GcLabel5"
        Me.GcLabel5.Size = New System.Drawing.Size(110, 30)
        Me.GcLabel5.TabIndex = 54
        Me.GcLabel5.Text = "請求金額:"
        Me.GcLabel5.TextHAlign = GrapeCity.Win.Common.TextHAlign.Center
        Me.GcLabel5.TextVAlign = GrapeCity.Win.Common.TextVAlign.Center
        Me.GcLabel5.WrapMode = GrapeCity.Win.Common.TextWrapMode.NoWrap
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_modify_seikyu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Frm_modify_seikyu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "請求データ修正"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
