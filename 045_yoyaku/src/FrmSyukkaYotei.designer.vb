Partial Class FrmSyukkaYotei
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Column6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Column16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Column7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Column24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_yotei_entry = New System.Windows.Forms.Button()
        Me.cb_yoteidt = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_selectdate = New System.Windows.Forms.Button()
        Me.mtc_cal = New GrapeCity.Win.Calendar.GcCalendar()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.GcTabPage1 = New GrapeCity.Win.Containers.GcTabPage()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.GcTabPage2 = New GrapeCity.Win.Containers.GcTabPage()
        Me.fp_list2 = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list2 = New FarPoint.Win.Spread.SheetView()
        Me.GcTabPage3 = New GrapeCity.Win.Containers.GcTabPage()
        Me.fp_list3 = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list3 = New FarPoint.Win.Spread.SheetView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.mtc_cal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabControl1.SuspendLayout()
        Me.GcTabPage1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabPage2.SuspendLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GcTabPage3.SuspendLayout()
        CType(Me.fp_list3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 248.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1268, 501)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_yotei_entry)
        Me.Panel1.Controls.Add(Me.cb_yoteidt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1262, 53)
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(459, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(153, 53)
        Me.cb_close.TabIndex = 14
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(306, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(153, 53)
        Me.cb_print.TabIndex = 15
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_yotei_entry
        '
        Me.cb_yotei_entry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yotei_entry.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_yotei_entry.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yotei_entry.Location = New System.Drawing.Point(153, 0)
        Me.cb_yotei_entry.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_yotei_entry.Name = "cb_yotei_entry"
        Me.cb_yotei_entry.Size = New System.Drawing.Size(153, 53)
        Me.cb_yotei_entry.TabIndex = 12
        Me.cb_yotei_entry.Text = "作業予定入力"
        Me.cb_yotei_entry.UseVisualStyleBackColor = True
        '
        'cb_yoteidt
        '
        Me.cb_yoteidt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yoteidt.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_yoteidt.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yoteidt.Location = New System.Drawing.Point(0, 0)
        Me.cb_yoteidt.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_yoteidt.Name = "cb_yoteidt"
        Me.cb_yoteidt.Size = New System.Drawing.Size(153, 53)
        Me.cb_yoteidt.TabIndex = 11
        Me.cb_yoteidt.Text = "発送予定日登録"
        Me.cb_yoteidt.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_selectdate)
        Me.Panel2.Controls.Add(Me.mtc_cal)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1262, 242)
        Me.Panel2.TabIndex = 1
        '
        'cb_selectdate
        '
        Me.cb_selectdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_selectdate.Location = New System.Drawing.Point(1102, 0)
        Me.cb_selectdate.Name = "cb_selectdate"
        Me.cb_selectdate.Size = New System.Drawing.Size(77, 242)
        Me.cb_selectdate.TabIndex = 1
        Me.cb_selectdate.Text = "<<"
        Me.cb_selectdate.UseVisualStyleBackColor = True
        '
        'mtc_cal
        '
        Me.mtc_cal.ActiveHolidayStyles = New String() {"HolidayStyles", "existsday", "existsday2"}
        Me.mtc_cal.CalendarDimensions = New System.Drawing.Size(5, 1)
        Me.mtc_cal.ControlStyle = New GrapeCity.Win.Calendar.Style(System.Drawing.SystemColors.Window, New GrapeCity.Win.Common.Bevel(System.Drawing.SystemColors.Control, 0, 25, -25), System.Drawing.SystemColors.WindowFrame, System.Windows.Forms.BorderStyle.None, New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.None, System.Drawing.SystemColors.WindowText, GrapeCity.Win.Calendar.AlignHorizontal.Center, GrapeCity.Win.Calendar.AlignVertical.Center)
        Me.mtc_cal.Dock = System.Windows.Forms.DockStyle.Left
        Me.mtc_cal.FirstDayOfWeek = GrapeCity.Win.Calendar.DayOfWeek.Monday
        Me.mtc_cal.HeaderStyle = New GrapeCity.Win.Calendar.Style(System.Drawing.SystemColors.Control, New GrapeCity.Win.Common.Bevel(System.Drawing.SystemColors.Control, 1, 25, -25), System.Drawing.SystemColors.ControlDark, System.Windows.Forms.BorderStyle.None, New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.None, System.Drawing.SystemColors.ControlText, GrapeCity.Win.Calendar.AlignHorizontal.Center, GrapeCity.Win.Calendar.AlignVertical.Center)
        Me.mtc_cal.HolidayStyles = New GrapeCity.Win.Calendar.HolidayStyleCollection(New String() {"HolidayStyles", "existsday", "existsday2"}, New GrapeCity.Win.Calendar.HolidayStyle() {New GrapeCity.Win.Calendar.HolidayStyle("祝日表示", New GrapeCity.Win.Calendar.HolidayCollection(Nothing, New GrapeCity.Win.Calendar.Weekdays(New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy() {New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None)})), New GrapeCity.Win.Calendar.SubStyle(System.Drawing.Color.Pink, System.Drawing.SystemColors.WindowText, False, False)), New GrapeCity.Win.Calendar.HolidayStyle("平日の予定日設定データの表示/非表示", New GrapeCity.Win.Calendar.HolidayCollection(Nothing, New GrapeCity.Win.Calendar.Weekdays(New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy() {New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None)})), New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, True, False)), New GrapeCity.Win.Calendar.HolidayStyle("休日の予定日設定データの表示/非表示", New GrapeCity.Win.Calendar.HolidayCollection(Nothing, New GrapeCity.Win.Calendar.Weekdays(New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy() {New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None), New GrapeCity.Win.Calendar.DayOfWeekHolidayPolicy(GrapeCity.Win.Calendar.WeekFlags.None, GrapeCity.Win.Calendar.HolidayOverride.None)})), New GrapeCity.Win.Calendar.SubStyle(System.Drawing.Color.Pink, System.Drawing.SystemColors.WindowText, True, False))})
        Me.mtc_cal.ItemStyle = New GrapeCity.Win.Calendar.Style(System.Drawing.SystemColors.Window, New GrapeCity.Win.Common.Bevel(System.Drawing.SystemColors.Control, 0, 25, -25), System.Drawing.SystemColors.WindowFrame, System.Windows.Forms.BorderStyle.None, New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.None, System.Drawing.SystemColors.WindowText, GrapeCity.Win.Calendar.AlignHorizontal.Left, GrapeCity.Win.Calendar.AlignVertical.Center)
        Me.mtc_cal.Lines = New GrapeCity.Win.Calendar.Grid(New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.ControlDark), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), New GrapeCity.Win.Calendar.Line(GrapeCity.Win.Calendar.LineStyle.Solid, System.Drawing.SystemColors.GrayText), GrapeCity.Win.Calendar.VerticalFlags.Left)
        Me.mtc_cal.Location = New System.Drawing.Point(0, 0)
        Me.mtc_cal.Name = "mtc_cal"
        Me.mtc_cal.SelectionMode = GrapeCity.Win.Calendar.SelectionMode.Range
        Me.mtc_cal.ShowRokuyou = GrapeCity.Win.Calendar.Rokuyous.Butsumetsu Or GrapeCity.Win.Calendar.Rokuyous.Taian
        Me.mtc_cal.ShowWeekNumber = True
        Me.mtc_cal.Size = New System.Drawing.Size(1102, 242)
        Me.mtc_cal.TabIndex = 2
        Me.mtc_cal.TitleStyle = New GrapeCity.Win.Calendar.Style(System.Drawing.SystemColors.Window, New GrapeCity.Win.Common.Bevel(System.Drawing.SystemColors.Control, 0, 25, -25), System.Drawing.SystemColors.WindowFrame, System.Windows.Forms.BorderStyle.None, New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.None, System.Drawing.SystemColors.WindowText, GrapeCity.Win.Calendar.AlignHorizontal.Left, GrapeCity.Win.Calendar.AlignVertical.Center)
        Me.mtc_cal.Weekdays = New GrapeCity.Win.Calendar.WeekdaysStyle(New GrapeCity.Win.Calendar.DayOfWeekStyle("日", GrapeCity.Win.Calendar.ReflectTitle.Forecolor, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.Color.Red, False, False), GrapeCity.Win.Calendar.WeekFlags.All), New GrapeCity.Win.Calendar.DayOfWeekStyle("月", GrapeCity.Win.Calendar.ReflectTitle.None, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("火", GrapeCity.Win.Calendar.ReflectTitle.None, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("水", GrapeCity.Win.Calendar.ReflectTitle.None, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("木", GrapeCity.Win.Calendar.ReflectTitle.None, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("金", GrapeCity.Win.Calendar.ReflectTitle.None, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.SystemColors.WindowText, False, False), GrapeCity.Win.Calendar.WeekFlags.None), New GrapeCity.Win.Calendar.DayOfWeekStyle("土", GrapeCity.Win.Calendar.ReflectTitle.Forecolor, New GrapeCity.Win.Calendar.SubStyle(System.Drawing.SystemColors.Window, System.Drawing.Color.Blue, False, False), GrapeCity.Win.Calendar.WeekFlags.All))
        Me.mtc_cal.WeekNumberSelect = True
        Me.mtc_cal.WeekTitleSelect = True
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.ListLeft
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.HotTrack = True
        Me.GcTabControl1.HotTrackEffect = GrapeCity.Win.Containers.HotTrackEffect.Light
        Me.GcTabControl1.Location = New System.Drawing.Point(3, 310)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.Size = New System.Drawing.Size(1262, 188)
        Me.GcTabControl1.TabIndex = 2
        Me.GcTabControl1.TabPages.Add(Me.GcTabPage1)
        Me.GcTabControl1.TabPages.Add(Me.GcTabPage2)
        Me.GcTabControl1.TabPages.Add(Me.GcTabPage3)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.None, GrapeCity.Win.Common.TextHAlign.Left, GrapeCity.Win.Common.TextVAlign.Top, GrapeCity.Win.Common.ImageAlign.Left, GrapeCity.Win.Common.TextWrapMode.Never, GrapeCity.Win.Common.EllipsisMode.None, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(72, 25))
        Me.GcTabControl1.TextOrientation = GrapeCity.Win.Common.TextOrientation.Horizontal270
        Me.GcTabControl1.TransparentBackground = True
        '
        'GcTabPage1
        '
        Me.GcTabPage1.Controls.Add(Me.fp_list)
        Me.GcTabPage1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabPage1.Location = New System.Drawing.Point(28, 4)
        Me.GcTabPage1.Name = "GcTabPage1"
        Me.GcTabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.GcTabPage1.Size = New System.Drawing.Size(1230, 180)
        Me.GcTabPage1.TabIndex = 0
        Me.GcTabPage1.Text = "商品別"
        Me.GcTabPage1.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, 合計"
        Me.fp_list.AllowColumnMove = True
        Me.fp_list.AllowRowMove = True
        Me.fp_list.BackColor = System.Drawing.Color.White
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 3)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1224, 174)
        Me.fp_list.TabIndex = 2
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list.ColumnCount = 4
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list.ColumnHeader.RowCount = 2
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list.RowCount = 1
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold)
        Me.fps_list.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 0).Value = "合計"
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Tag = ""
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品コード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "未定数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "決定数"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.fps_list.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.Columns.Get(0).CellType = Column7
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 166.0!
        Me.fps_list.Columns.Get(1).CellType = Column8
        Me.fps_list.Columns.Get(1).Width = 89.0!
        Column6.DecimalPlaces = 0
        Column6.FixedPoint = False
        Column6.MaximumValue = 9999999999.0R
        Column6.MinimumValue = -9999999999.0R
        Column6.ShowSeparator = True
        Me.fps_list.Columns.Get(2).CellType = Column6
        Me.fps_list.Columns.Get(2).Width = 80.0!
        Column16.DecimalPlaces = 0
        Column16.FixedPoint = False
        Column16.MaximumValue = 9999999999.0R
        Column16.MinimumValue = -9999999999.0R
        Column16.ShowSeparator = True
        Me.fps_list.Columns.Get(3).CellType = Column16
        Me.fps_list.Columns.Get(3).Width = 80.0!
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.DisplayZero = False
        Me.fps_list.FrozenColumnCount = 4
        Me.fps_list.FrozenRowCount = 1
        Me.fps_list.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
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
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list.PrintInfo.UseSmartPrint = True
        Me.fps_list.Protect = False
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.Rows.Default.Height = 25.0!
        Me.fps_list.Rows.Get(0).BackColor = System.Drawing.Color.LightGreen
        Me.fps_list.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fp_list.SetViewportLeftColumn(0, 0, 4)
        Me.fp_list.SetViewportTopRow(0, 0, 1)
        Me.fp_list.SetActiveViewport(0, -1, -1)
        '
        'GcTabPage2
        '
        Me.GcTabPage2.Controls.Add(Me.fp_list2)
        Me.GcTabPage2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabPage2.Location = New System.Drawing.Point(28, 4)
        Me.GcTabPage2.Name = "GcTabPage2"
        Me.GcTabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.GcTabPage2.Size = New System.Drawing.Size(1230, 180)
        Me.GcTabPage2.TabIndex = 1
        Me.GcTabPage2.Text = "週別"
        Me.GcTabPage2.UseVisualStyleBackColor = True
        '
        'fp_list2
        '
        Me.fp_list2.AccessibleDescription = "fp_list2, Sheet1, Row 0, Column 0, "
        Me.fp_list2.AllowColumnMove = True
        Me.fp_list2.AllowRowMove = True
        Me.fp_list2.BackColor = System.Drawing.Color.White
        Me.fp_list2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.Location = New System.Drawing.Point(3, 3)
        Me.fp_list2.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list2.Name = "fp_list2"
        Me.fp_list2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list2.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells
        Me.fp_list2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list2})
        Me.fp_list2.Size = New System.Drawing.Size(1224, 174)
        Me.fp_list2.TabIndex = 3
        Me.fp_list2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'fps_list2
        '
        Me.fps_list2.Reset()
        Me.fps_list2.SheetName = "Sheet1"
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list2.ColumnCount = 28
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list2.ColumnHeader.RowCount = 2
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list2.RowCount = 1
        Me.fps_list2.AllowNoteEdit = True
        Me.fps_list2.Cells.Get(0, 0).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 0).Locked = True
        Me.fps_list2.Cells.Get(0, 4).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 4).Locked = True
        Me.fps_list2.Cells.Get(0, 8).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 8).Locked = True
        Me.fps_list2.Cells.Get(0, 12).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 12).Locked = True
        Me.fps_list2.Cells.Get(0, 16).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 16).Locked = True
        Me.fps_list2.Cells.Get(0, 20).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 20).Locked = True
        Me.fps_list2.Cells.Get(0, 24).ColumnSpan = 2
        Me.fps_list2.Cells.Get(0, 24).Locked = True
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 8).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 12).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 16).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 16).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 20).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 20).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 24).ColumnSpan = 4
        Me.fps_list2.ColumnHeader.Cells.Get(0, 24).Value = "2010/01/01 (月)"
        Me.fps_list2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list2.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list2.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fps_list2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list2.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.fps_list2.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.fps_list2.Columns.Get(0).CellType = TextCellType16
        Me.fps_list2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(0).Locked = False
        Me.fps_list2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(0).Width = 123.0!
        Me.fps_list2.Columns.Get(1).CellType = Column9
        Me.fps_list2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(1).Width = 52.0!
        Me.fps_list2.Columns.Get(2).CellType = Column20
        Me.fps_list2.Columns.Get(2).Width = 50.0!
        Me.fps_list2.Columns.Get(3).Width = 50.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.fps_list2.Columns.Get(4).CellType = TextCellType17
        Me.fps_list2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(4).Locked = False
        Me.fps_list2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(4).Width = 123.0!
        Me.fps_list2.Columns.Get(5).CellType = Column25
        Me.fps_list2.Columns.Get(5).Width = 52.0!
        Me.fps_list2.Columns.Get(6).CellType = Column17
        Me.fps_list2.Columns.Get(6).Width = 50.0!
        Me.fps_list2.Columns.Get(7).Width = 50.0!
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.fps_list2.Columns.Get(8).CellType = TextCellType18
        Me.fps_list2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(8).Locked = False
        Me.fps_list2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(8).Width = 123.0!
        Me.fps_list2.Columns.Get(9).CellType = TextCellType10
        Me.fps_list2.Columns.Get(9).Width = 52.0!
        Me.fps_list2.Columns.Get(10).CellType = TextCellType11
        Me.fps_list2.Columns.Get(10).Width = 50.0!
        Me.fps_list2.Columns.Get(11).Width = 50.0!
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.fps_list2.Columns.Get(12).CellType = TextCellType19
        Me.fps_list2.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(12).Locked = False
        Me.fps_list2.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(12).Width = 123.0!
        Me.fps_list2.Columns.Get(13).CellType = Column14
        Me.fps_list2.Columns.Get(13).Width = 52.0!
        Me.fps_list2.Columns.Get(14).CellType = Column15
        Me.fps_list2.Columns.Get(14).Width = 50.0!
        Me.fps_list2.Columns.Get(15).Width = 50.0!
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.fps_list2.Columns.Get(16).CellType = TextCellType20
        Me.fps_list2.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(16).Locked = False
        Me.fps_list2.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(16).Width = 123.0!
        Me.fps_list2.Columns.Get(17).CellType = Column21
        Me.fps_list2.Columns.Get(17).Width = 52.0!
        Me.fps_list2.Columns.Get(18).CellType = Column22
        Me.fps_list2.Columns.Get(18).Width = 50.0!
        Me.fps_list2.Columns.Get(19).Width = 50.0!
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.fps_list2.Columns.Get(20).CellType = TextCellType21
        Me.fps_list2.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(20).Locked = False
        Me.fps_list2.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(20).Width = 123.0!
        Me.fps_list2.Columns.Get(21).CellType = Column18
        Me.fps_list2.Columns.Get(21).Width = 52.0!
        Me.fps_list2.Columns.Get(22).CellType = Column19
        Me.fps_list2.Columns.Get(22).Width = 50.0!
        Me.fps_list2.Columns.Get(23).Width = 50.0!
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.fps_list2.Columns.Get(24).CellType = TextCellType22
        Me.fps_list2.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(24).Locked = False
        Me.fps_list2.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list2.Columns.Get(24).Width = 123.0!
        Me.fps_list2.Columns.Get(25).CellType = Column23
        Me.fps_list2.Columns.Get(25).Width = 52.0!
        Me.fps_list2.Columns.Get(26).CellType = Column24
        Me.fps_list2.Columns.Get(26).Width = 50.0!
        Me.fps_list2.Columns.Get(27).Width = 50.0!
        Me.fps_list2.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.DisplayZero = False
        Me.fps_list2.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list2.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list2.PrintInfo.Footer = ""
        Me.fps_list2.PrintInfo.Header = "/fz""14""/fb1/l分類別売上集計表"
        Me.fps_list2.PrintInfo.Margin.Bottom = 50
        Me.fps_list2.PrintInfo.Margin.Header = 40
        Me.fps_list2.PrintInfo.Margin.Left = 50
        Me.fps_list2.PrintInfo.Margin.Right = 50
        Me.fps_list2.PrintInfo.Margin.Top = 70
        Me.fps_list2.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        Me.fps_list2.PrintInfo.ShowBorder = False
        Me.fps_list2.PrintInfo.ShowColumnHeaders = False
        Me.fps_list2.PrintInfo.ShowGrid = False
        Me.fps_list2.PrintInfo.ShowRowHeaders = False
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list2.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list2.PrintInfo.UseSmartPrint = True
        Me.fps_list2.RowHeader.Columns.Default.Resizable = False
        Me.fps_list2.Rows.Default.Height = 72.0!
        Me.fps_list2.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fps_list2.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp_list2.SetViewportLeftColumn(0, 0, 10)
        '
        'GcTabPage3
        '
        Me.GcTabPage3.Controls.Add(Me.fp_list3)
        Me.GcTabPage3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabPage3.Location = New System.Drawing.Point(28, 4)
        Me.GcTabPage3.Name = "GcTabPage3"
        Me.GcTabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.GcTabPage3.Size = New System.Drawing.Size(1230, 180)
        Me.GcTabPage3.TabIndex = 2
        Me.GcTabPage3.Text = "日別"
        Me.GcTabPage3.UseVisualStyleBackColor = True
        '
        'fp_list3
        '
        Me.fp_list3.AccessibleDescription = "fp_list3, Sheet1, Row 0, Column 0, "
        Me.fp_list3.AllowColumnMove = True
        Me.fp_list3.AllowRowMove = True
        Me.fp_list3.BackColor = System.Drawing.Color.White
        Me.fp_list3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list3.Location = New System.Drawing.Point(3, 3)
        Me.fp_list3.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list3.Name = "fp_list3"
        Me.fp_list3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list3.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells
        Me.fp_list3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list3})
        Me.fp_list3.Size = New System.Drawing.Size(1224, 174)
        Me.fp_list3.TabIndex = 4
        Me.fp_list3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list3.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'fps_list3
        '
        Me.fps_list3.Reset()
        Me.fps_list3.SheetName = "Sheet1"
        Me.fps_list3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list3.ColumnCount = 4
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list3.ColumnHeader.RowCount = 2
        '接頭辞[Design]を使用すると、アプリケーションのコンパイル時にエラーが発生する可能性がある変更等が行なわれるため、
        '接頭辞[Design]を消去、または変更してください。
        Me.fps_list3.RowCount = 1
        Me.fps_list3.AllowNoteEdit = True
        Me.fps_list3.Cells.Get(0, 0).ColumnSpan = 2
        Me.fps_list3.Cells.Get(0, 0).Locked = True
        Me.fps_list3.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.fps_list3.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.Cells.Get(0, 0).Value = "2010/01/01 (月)"
        Me.fps_list3.ColumnHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list3.ColumnHeader.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list3.ColumnHeader.Cells.Get(1, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.Cells.Get(1, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list3.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list3.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list3.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fps_list3.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.fps_list3.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.fps_list3.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.fps_list3.Columns.Get(0).CellType = TextCellType12
        Me.fps_list3.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list3.Columns.Get(0).Locked = False
        Me.fps_list3.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.fps_list3.Columns.Get(0).Width = 446.0!
        Me.fps_list3.Columns.Get(1).CellType = TextCellType13
        Me.fps_list3.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list3.Columns.Get(1).Width = 102.0!
        Me.fps_list3.Columns.Get(2).CellType = TextCellType14
        Me.fps_list3.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.Columns.Get(2).Visible = False
        Me.fps_list3.Columns.Get(2).Width = 127.0!
        Me.fps_list3.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list3.Columns.Get(3).Visible = False
        Me.fps_list3.Columns.Get(3).Width = 120.0!
        Me.fps_list3.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list3.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list3.DisplayZero = False
        Me.fps_list3.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list3.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list3.PrintInfo.Footer = ""
        Me.fps_list3.PrintInfo.Header = "/fz""14""/fb1/l分類別売上集計表"
        Me.fps_list3.PrintInfo.Margin.Bottom = 50
        Me.fps_list3.PrintInfo.Margin.Header = 40
        Me.fps_list3.PrintInfo.Margin.Left = 50
        Me.fps_list3.PrintInfo.Margin.Right = 50
        Me.fps_list3.PrintInfo.Margin.Top = 70
        Me.fps_list3.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        Me.fps_list3.PrintInfo.ShowBorder = False
        Me.fps_list3.PrintInfo.ShowColumnHeaders = False
        Me.fps_list3.PrintInfo.ShowGrid = False
        Me.fps_list3.PrintInfo.ShowRowHeaders = False
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule())
        Me.fps_list3.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule())
        Me.fps_list3.PrintInfo.UseSmartPrint = True
        Me.fps_list3.RowHeader.Columns.Default.Resizable = False
        Me.fps_list3.Rows.Default.Height = 72.0!
        Me.fps_list3.Rows.Get(0).Height = 74.0!
        Me.fps_list3.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fps_list3.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FrmSyukkaYotei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1268, 501)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSyukkaYotei"
        Me.Text = "発送予定計画"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.mtc_cal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabControl1.ResumeLayout(False)
        Me.GcTabPage1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabPage2.ResumeLayout(False)
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GcTabPage3.ResumeLayout(False)
        CType(Me.fp_list3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
