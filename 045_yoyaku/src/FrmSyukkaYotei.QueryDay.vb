' Builds the single-day view of a booking calendar form in the spreadsheet fps_list3, and wires
' the tab control, calendar and grid events that drive it. ue_query_day reads the date selected in
' mtc_cal and queries t_task for that day's tasks and Buy joined with v_syohin_detail for that
' day's order lines. It writes each result through SetYoteiData_day or SetTyumonData_day, which
' share the row counters row and c0 with ue_detail_add_day. The counters must be reset before
' those writers run, and the summary row is inserted last. Tab changes and calendar changes pick
' one of three query methods by tab index. Clicking a grid cell shows a tooltip that adds the
' order memo from Buy.biko, and clicking an order button opens the order dialog and then reloads
' the day.
Option Explicit On
Imports System.Data.OleDb
Imports GrapeCity.Win.Calendar
Imports GrapeCity.Win.Containers

Partial Public Class FrmSyukkaYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
    ''' <summary>
    ''' Holds the tooltip shown last, so the next cell click can dispose it before showing a new
    ''' one.
    ''' </summary>
    Private m_tips As ToolTip
    ''日付区分
    Enum EnumDtKbn
        ''' <summary>
        ''' SelectTabChanged compares these values with GcTabControl1.SelectedIndex, so their order
        ''' must follow the tab order.
        ''' </summary>
        Year = 0
        Month
        Week
    End Enum

    ''' <summary>
    ''' The date goes into header row 0 as text and into header row 1 as a Date. SetYoteiData_day
    ''' and SetTyumonData_day compare each record's date with header row 1 before writing it.
    ''' </summary>
    Private Sub ue_query_day()
        Dim my_office As OleDb.OleDbConnection

        Dim sql As String
        Dim itemp As Integer
        Dim yoteidate As Date
        Dim biko_d As String
        Dim my_yoteidate As Date

        itemp = 0
        fp_list3.SuspendLayout()
        Cursor = Cursors.WaitCursor
        ' Clears the header date and colours first, so a weekday does not keep a weekend colour
        ' left over from an earlier query.
        fps_list3.ColumnHeader.Cells(0, 0).Value = ""
        fps_list3.ColumnHeader.Cells(1, 0).Value = Nothing
        fps_list3.Columns(0).BackColor = Color.White
        fps_list3.ColumnHeader.Cells(0, 0).BackColor = SystemColors.Control
        Dim seldt As Date = CDate(mtc_cal.SelectedDate)
        Dim yobi As DayOfWeek = seldt.DayOfWeek
        fps_list3.ColumnHeader.Cells(0, itemp).Value = seldt.ToString("yyyy/MM/dd") & " " & GetYobiName(yobi)
        fps_list3.ColumnHeader.Cells(1, itemp).Value = seldt

        ' Only weekends recolour column 0 and its header: Saturday is light blue and Sunday is
        ' light pink.
        Select Case seldt.DayOfWeek
            Case DayOfWeek.Saturday
                fps_list3.Columns(itemp).BackColor = Color.LightBlue
                fps_list3.ColumnHeader.Cells(0, itemp).BackColor = Color.LightBlue
            Case DayOfWeek.Sunday
                fps_list3.Columns(itemp).BackColor = Color.LightPink
                fps_list3.ColumnHeader.Cells(0, itemp).BackColor = Color.LightPink
        End Select
        ' One day takes four columns: text, button, order number and registration date.
        itemp = itemp + 4

        sql = ""
        ' row is the index where the next new grid row is inserted, and c0 is the next row to fill
        ' in column 0. Starting at 2 and 1 means the first record fills the row that
        ' ue_detail_add_day(1) creates, and each later record adds one more row.
        row = 2
        c0 = 1
        c1 = 1
        c2 = 1
        c3 = 1
        c4 = 1
        c5 = 1
        c6 = 1

        sql = "Select id, hiduke, comment, tanto, kanryo_flg From t_task "
        sql &= "Where company_cd = ? and " & vbCrLf
        ' With one parameter, the IN list works as an equality test against the date formatted as
        ' yyyy/MM/dd.
        sql &= "hiduke in ( ? ) " & vbCrLf
        sql &= "Order By hiduke, id"

        my_office = New OleDb.OleDbConnection
        ' If the connection fails, the layout and cursor are restored before leaving, and the
        ' header shows the new date over an unchanged body.
        If cmn.modMSSSql.MSSSqlConnect(my_office, True) = False Then
            fp_list3.ResumeLayout(True)
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Both queries share my_office, which is opened once. The Finally block closes it only
        ' when it is open, because a failure can come before Open.
        Try
        Using command As New OleDb.OleDbCommand
            command.Connection = my_office
            my_office.Open()
            command.CommandText = sql
            command.Parameters.AddWithValue("@company_cd", If(GlovalValiable.ClsGloval.gs_company, ""))
            command.Parameters.AddWithValue("@hiduke", seldt.ToString("yyyy/MM/dd"))

            Using yoteireader As OleDb.OleDbDataReader = command.ExecuteReader
                fps_list3.ActiveRowIndex = 0
                fps_list3.ActiveColumnIndex = 0
                ' Cuts the grid back to one row, so rows from the previous query are dropped
                ' before new ones are added.
                fps_list3.RowCount = 1
                If yoteireader.HasRows Then
                    ' Creates the first data row once there is at least one task, and leaves the
                    ' grid at one row when there is none.
                    ue_detail_add_day(1)
                    While yoteireader.Read
                        my_yoteidate = CType(yoteireader("hiduke"), Date)
                        biko_d = CStr(cmn.cmnModule.BlankCheckValue(yoteireader("comment"), cmn.cmnModule.TypeS.Str))
                        SetYoteiData_day(my_yoteidate, biko_d)
                    End While
                End If
            End Using
        End Using

        '分割されている場合を考慮して合計数量は発注伝票と商品明細を元に算出する
        sql = "select Buy.Denno, Buy.den_toroku_dt, v_syohin_detail.yotei_dt, Buy.Customer_name, " & vbCrLf
        sql &= "Buy.color_number, " & vbCrLf
        ' meisai counts the order's distinct detail rows due on this date. The next subquery
        ' counts them over all dates. Shown as "(2 / 5)", this means two of the order's five
        ' detail lines fall on this day.
        sql &= "(select count(distinct d.row_no) from Buy_detail as d " & vbCrLf
        sql &= "where v_syohin_detail.company_cd = d.company_cd and " & vbCrLf
        sql &= "v_syohin_detail.Denno = d.Denno and " & vbCrLf
        sql &= "v_syohin_detail.den_toroku_dt = d.den_toroku_dt and " & vbCrLf
        sql &= "v_syohin_detail.yotei_dt = d.yotei_dt) as meisai, " & vbCrLf
        sql &= "(select count(distinct d.row_no) from Buy_detail as d " & vbCrLf
        sql &= "where v_syohin_detail.company_cd = d.company_cd and " & vbCrLf
        sql &= "v_syohin_detail.Denno = d.Denno and " & vbCrLf
        sql &= "v_syohin_detail.den_toroku_dt = d.den_toroku_dt) as row, " & vbCrLf
        sql &= "v_syohin_detail.syohin_id1, v_syohin_detail.Syohin_name, " & vbCrLf
        ' Quantities are summed per order, date and product, so a product split across several
        ' detail rows shows once.
        sql &= "sum(v_syohin_detail.Syohin_su1) as Syohin_su " & vbCrLf
        sql &= "from Buy, v_syohin_detail " & vbCrLf
        sql &= "where Buy.company_cd = v_syohin_detail.company_cd and " & vbCrLf
        sql &= "Buy.Denno = v_syohin_detail.Denno and " & vbCrLf
        sql &= "Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt and " & vbCrLf
        sql &= "Buy.company_cd = ? and " & vbCrLf
        sql &= "v_syohin_detail.yotei_dt in ( ?) " & vbCrLf
        sql &= "group by Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.color_number, " & vbCrLf
        sql &= "v_syohin_detail.den_toroku_dt, v_syohin_detail.Denno, v_syohin_detail.company_cd, v_syohin_detail.yotei_dt, " & vbCrLf
        sql &= "v_syohin_detail.syohin_id1, v_syohin_detail.Syohin_name " & vbCrLf
        sql &= "order by v_syohin_detail.yotei_dt, Buy.Denno, v_syohin_detail.syohin_id1"

        ' Reuses the connection opened for the task query, so no second Open is needed.
        Using command As New OleDbCommand
            command.Connection = my_office
            command.CommandText = sql
            command.Parameters.AddWithValue("@company_cd", If(GlovalValiable.ClsGloval.gs_company, ""))
            command.Parameters.AddWithValue("@yotei_dt", seldt.ToString("yyyy/MM/dd"))

            Using syohinreader As OleDb.OleDbDataReader = command.ExecuteReader
                If syohinreader.HasRows Then
                    ' RowCount still being 1 means no task row was created, so the first data row
                    ' must be added here before SetTyumonData_day writes to it.
                    If fps_list3.RowCount = 1 Then
                        ue_detail_add_day(1)
                    End If
                    Dim biko_s As String = ""
                    Dim biko_all As String = ""
                    Dim syohin_s As String = ""
                    Dim odr2 As Integer = 1
                    Dim my_denno As Long
                    Dim my_den_toroku_dt As Date
                    Dim color_number As String = ""

                    ' Rows arrive sorted by date, order number and product. While the order number
                    ' and registration date stay the same, product lines are added to syohin_s. On
                    ' a key change the previous order is written out, except on the first row
                    ' where odr2 is 1. For example, rows A/p1, A/p2 and B/p3 give one entry for A
                    ' with two product lines, and B is written after the loop.
                    While syohinreader.Read
                        If my_denno = CType(syohinreader("Denno"), Long) AndAlso
                        my_den_toroku_dt = CType(syohinreader("den_toroku_dt"), Date) Then
                            syohin_s = syohin_s & vbCrLf & cmn.cmnModule.BlankCheckValue(syohinreader("Syohin_name"), cmn.cmnModule.TypeS.Str) + "　×　" + syohinreader("Syohin_su").ToString
                        Else
                            syohin_s = cmn.cmnModule.BlankCheckValue(syohinreader("Syohin_name"), cmn.cmnModule.TypeS.Str) + "　×　" + syohinreader("Syohin_su").ToString
                            If odr2 <> 1 Then
                                SetTyumonData_day(yoteidate, biko_all, my_denno, my_den_toroku_dt, color_number)
                            End If
                            yoteidate = CDate(syohinreader("yotei_dt"))
                            ' The customer line ends with a line break and a second one is added
                            ' when biko_all is built, so a blank line separates it from the
                            ' products.
                            biko_s = cmn.cmnModule.BlankCheckValue(syohinreader("Customer_name"), cmn.cmnModule.TypeS.Str) + " (" + syohinreader("meisai").ToString + " / " + syohinreader("row").ToString + ")" & vbCrLf
                            ' A null or empty colour becomes "", which SetTyumonData_day shows as
                            ' the standard control colour.
                            If syohinreader("color_number").ToString = Nothing Then
                                color_number = ""
                            Else
                                color_number = syohinreader("color_number").ToString
                            End If
                        End If
                        my_denno = CType(syohinreader("Denno"), Long)
                        my_den_toroku_dt = CType(syohinreader("den_toroku_dt"), Date)

                        biko_all = biko_s & vbCrLf & syohin_s
                        odr2 = odr2 + 1
                    End While
                    SetTyumonData_day(yoteidate, biko_all, my_denno, my_den_toroku_dt, color_number)
                End If
            End Using
        End Using
        Finally
        If my_office.State = ConnectionState.Open Then
            my_office.Close()
        End If
        my_office.Dispose()
        End Try

        ' Inserts a row at index 1 above all data rows. This pushes them down one row, and the new
        ' row becomes the green summary row.
        ue_detail_add_day(1)
        fps_list3.Rows.Item(1).BackColor = Color.LightGreen
        fps_list3.Rows.Item(1).Height = 40
        fps_list3.Rows.Item(1).Font = New Font("ＭＳ ゴシック", 14, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
        ' c0 - 1 is the number of entries written. For example, three tasks and two orders leave
        ' c0 at 6, so the cell shows "5件". With no records it shows "0件".
        If fps_list3.ColumnHeader.Cells(1, 0).Value <> Nothing Then
            fps_list3.Cells(1, 0).Value = (c0 - 1).ToString & "件"
        End If
        fps_list3.Cells(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fps_list3.Cells(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        fp_list3.ResumeLayout(True)
        fp_list3.Select()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Records whose date differs from header row 1 are skipped. A new row is inserted only when c0
    ''' has gone past the last existing data row. Tasks have no button, so the text cell spans
    ''' columns 0 and 1.
    ''' </summary>
    Private Sub SetYoteiData_day(ByVal dt As Date, ByVal biko As String)
        If CDate(fps_list3.ColumnHeader.Cells(1, 0).Value) = dt Then
            If c0 > row - 1 Then
                ue_detail_add_day(row)
                row += 1
            End If
            fps_list3.Cells(c0, 0).Value = biko
            fps_list3.Cells(c0, 0).ColumnSpan = 2
            c0 = c0 + 1
        End If
    End Sub

    ''' <summary>
    ''' Writes one order: text in column 0, a button in column 1, and the order number and
    ''' registration date in columns 2 and 3. The click handlers read those two values back. The
    ''' button caption is the order number padded to six digits, so 42 becomes "000042".
    ''' </summary>
    Private Sub SetTyumonData_day(ByVal dt As Date, ByVal val As String, ByVal denno As Long, ByVal reg_dt As Date, ByVal color_number As String)
        Dim button_cell As New FarPoint.Win.Spread.CellType.ButtonCellType
        button_cell.Text = CType(denno.ToString, String).PadLeft(6, "0"c)
        button_cell.ShadowSize = 3

        If color_number = "" Then
            button_cell.ButtonColor = SystemColors.Control
        Else
            Try
                ' color_number is read as an HTML colour string. If ColorTranslator cannot parse
                ' it, the button falls back to the control colour instead of raising an error.
                button_cell.ButtonColor = ColorTranslator.FromHtml(color_number)
            Catch ex As Exception
                button_cell.ButtonColor = SystemColors.Control
            End Try
        End If


        If CDate(fps_list3.ColumnHeader.Cells(1, 0).Value) = dt Then
            If c0 > row - 1 Then
                ue_detail_add_day(row)
                row += 1
            End If
            ' Resets the span to one column, because a span over columns 0 and 1 would cover the
            ' button cell.
            fps_list3.Cells(c0, 0).ColumnSpan = 1
            fps_list3.Cells(c0, 0).Value = val
            fps_list3.Cells(c0, 1).CellType = button_cell
            fps_list3.Cells(c0, 2).Value = denno
            fps_list3.Cells(c0, 3).Value = reg_dt
            c0 = c0 + 1
        End If
    End Sub

    Private Sub fp_list3_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list3.ButtonClicked
        ' Subtracting 1 turns the button column (1, 5, 9 and so on) into the start column of its
        ' four-column block. The order number and date are then read from the two columns to the
        ' right of the button.
        Select Case e.Column - 1
            Case 0, 4, 8, 12, 16, 20, 24
                Dim denno As Long = Convert.ToInt64(fps_list3.Cells(e.Row, e.Column + 1).Value)
                Dim reg_dt As Date = Convert.ToDateTime(fps_list3.Cells(e.Row, e.Column + 2).Value)

                Dim frm As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
                frm.ue_query(denno, reg_dt, GlovalValiable.ClsGloval.gs_company, 1)
                frm.ShowDialog()
                frm.Dispose()

                ' Reloads the day after the modal dialog closes, so changes made in it appear in
                ' the grid.
                ue_query_day()
        End Select
    End Sub

    ''' <summary>
    ''' Inserts one row at the given index, then copies the style, span and data of sheet row 0 into
    ''' it. New rows take row 0's look and contents until they are written over. The parameter hides
    ''' the row field inside this method.
    ''' </summary>
    Private Sub ue_detail_add_day(ByVal row As Integer)

        fps_list3.AddRows(row, 1)

        Dim scolumn As New FarPoint.Win.Spread.Model.DefaultSheetStyleModel(0, -1)
        scolumn = CType(fp_list3.ActiveSheet.Models.Style, FarPoint.Win.Spread.Model.DefaultSheetStyleModel)
        scolumn.Copy(0, -1, row, -1, 1, -1)

        Dim scolumn_s As New FarPoint.Win.Spread.Model.DefaultSheetSpanModel
        scolumn_s = CType(fp_list3.ActiveSheet.Models.Span, FarPoint.Win.Spread.Model.DefaultSheetSpanModel)
        scolumn_s.Copy(0, -1, row, -1, 1, -1)

        Dim data As New FarPoint.Win.Spread.Model.DefaultSheetDataModel
        data = CType(fp_list3.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
        data.Copy(0, -1, row, -1, 1, -1)

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GcTabControl1.SelectedIndexChanged
        SelectTabChanged()
    End Sub

    ''' <summary>
    ''' The calendar handler is detached while the selections are rebuilt, so it does not run for
    ''' each change. It is called once explicitly, then attached again. This AddHandler is what
    ''' connects it, because mtc_cal_SelectedDateChanged has no Handles clause.
    ''' </summary>
    Private Sub SelectTabChanged()
        RemoveHandler mtc_cal.SelectedDateChanged, AddressOf mtc_cal_SelectedDateChanged
        Select Case GcTabControl1.SelectedIndex
            Case EnumDtKbn.Year
                mtc_cal.SelectionMode = GrapeCity.Win.Calendar.SelectionMode.MultiExtended
                mtc_cal.MaxSelectionCount = 365
                mtc_cal.Selections.Clear()
                ' The year tab selects every day from today to three months ahead, inclusive.
                mtc_cal.Selections.AddRange(SetSelectionRange(DateTime.Today.Date, DateTime.Today.Date.AddMonths(3)).ToArray)
            Case EnumDtKbn.Month
                mtc_cal.SelectionMode = GrapeCity.Win.Calendar.SelectionMode.MultiExtended
                mtc_cal.MaxSelectionCount = 7
                Dim seldt As Date = DateTime.Today.Date
                Dim yobi As DayOfWeek = seldt.DayOfWeek
                mtc_cal.Selections.Clear()
                Select Case yobi
                    Case DayOfWeek.Monday
                        mtc_cal.Selections.AddRange(SetSelectionRange(seldt, DateTime.Today.Date.AddDays(7)).ToArray)
                    Case DayOfWeek.Sunday
                        mtc_cal.Selections.AddRange(SetSelectionRange(DateTime.Today.Date.AddDays(-7), seldt).ToArray)
                    Case Else
                        ' For other weekdays the range starts on this week's Monday. On a
                        ' Wednesday (value 3), AddDays(-(3 - 1)) goes back two days, and the range
                        ' ends seven days after today.
                        mtc_cal.Selections.AddRange(SetSelectionRange(seldt.AddDays(((CInt(yobi)) - 1) * -1), DateTime.Today.Date.AddDays(7)).ToArray)
                End Select
            Case EnumDtKbn.Week
                mtc_cal.Selections.Clear()
                mtc_cal.SelectionMode = GrapeCity.Win.Calendar.SelectionMode.One
                ' The day tab works on a single date, which matches the single column that
                ' ue_query_day fills.
                mtc_cal.Selections.Add(DateTime.Today.Date)
        End Select
        mtc_cal_SelectedDateChanged(Nothing, Nothing)
        AddHandler mtc_cal.SelectedDateChanged, AddressOf mtc_cal_SelectedDateChanged
    End Sub

    Private Sub mtc_cal_SelectedDateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Index 0 runs ue_query_syo, 1 runs ue_query_week and 2 runs the day view in this file.
        Select Case GcTabControl1.SelectedIndex
            Case 0
                ue_query_syo()
            Case 1
                ue_query_week()
            Case 2
                ue_query_day()
        End Select
    End Sub

    Private Sub mtc_cal_Scrolled(sender As System.Object, e As GrapeCity.Win.Calendar.ScrolledEventArgs) Handles mtc_cal.Scrolled
        ' Rebuilds holiday style 0 from the new start date, then loads the dates that have entries
        ' in the visible range.
        mtc_cal.HolidayStyles(0).Holidays.Clear()
        mtc_cal.HolidayStyles(0).Holidays.AddRange(GetHoliday(e.StartDate).ToArray)
        GetYoteiDt(e.StartDate, e.EndDate)
    End Sub

    ''' <summary>
    ''' Returns every date from startdt to enddt, both ends included, so the 1st to the 3rd gives
    ''' three dates. If the start is after the end, the list is empty.
    ''' </summary>
    Private Function SetSelectionRange(ByVal startdt As Date, ByVal enddt As Date) As List(Of Date)
        Dim reg_cnt As Long

        Dim lstdt As New List(Of Date)
        reg_cnt = 0
        While (Date.Compare(startdt, enddt) <= 0)

            lstdt.Add(startdt)
            startdt = startdt.AddDays(1)
        End While

        Return lstdt

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_selectdate.Click
        ' The button caption holds the state: ">>" expands row 1 of the layout to 248 and shows
        ' the calendar, and "<<" shrinks it back to 30 and hides the calendar.
        If cb_selectdate.Text = ">>" Then
            TableLayoutPanel1.RowStyles(1).Height = 248
            cb_selectdate.Text = "<<"
            mtc_cal.Visible = True
        Else
            TableLayoutPanel1.RowStyles(1).Height = 30
            cb_selectdate.Text = ">>"
            mtc_cal.Visible = False
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_yotei_entry_Click(sender As Object, e As EventArgs) Handles cb_yotei_entry.Click
        Dim frm As New hassou.Frm_SagyoYotei
        frm.SetValue(GlovalValiable.ClsGloval)
        ' The entry form is not modal. Its ParentQuery event is linked to ue_query, so the current
        ' tab is reloaded when that event is raised.
        AddHandler frm.ParentQuery, AddressOf ue_query
        frm.Show()
    End Sub

    Private Sub cb_yoteidt_Click(sender As Object, e As EventArgs) Handles cb_yoteidt.Click
        Dim frm As New FrmHassouYotei
        frm.SetValue(GlovalValiable.ClsGloval)
        AddHandler frm.ParentQuery, AddressOf ue_query
        frm.Show()
    End Sub

    ''' <summary>
    ''' Uses the same tab-index dispatch as mtc_cal_SelectedDateChanged, for callers from outside
    ''' the calendar.
    ''' </summary>
    Private Sub ue_query()
        Select Case GcTabControl1.SelectedIndex
            Case 0
                ue_query_syo()
            Case 1
                ue_query_week()
            Case 2
                ue_query_day()
        End Select
    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Stores the shared global object used for the company code in every query. A value of
        ' another type makes the cast throw.
        GlovalValiable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub fp_list2_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick
        If e.RowHeader Then
            Exit Sub
        End If

        ' A column header click switches to the day tab and selects the date held in header row 1
        ' of that column. ue_query_day is then called directly, so the grid shows that date. Any
        ' error, such as a header that is not a date, is ignored.
        If e.ColumnHeader Then
            Try
                GcTabControl1.SelectedIndex = 2
                Dim dt As Date = CDate(fps_list2.ColumnHeader.Cells(1, e.Column).Value)

                mtc_cal.SelectedDate = CType(dt, GrapeCity.Win.Calendar.DateTimeEx)


                ue_query_day()
            Catch ex As Exception

            End Try
            Exit Sub
        End If

        fps_list2.ActiveRowIndex = e.Row
        fps_list2.ActiveColumnIndex = e.Column
        ' Only the text column of each four-column block shows a tooltip. The order number and
        ' registration date sit two and three columns to the right.
        Select Case e.Column
            Case 0, 4, 8, 12, 16, 20, 24
                Dim message As String = ""
                Try
                    Dim denno As Long = Convert.ToInt64(fps_list2.Cells(e.Row, e.Column + 2).Value)
                    Dim entdt As Date = Convert.ToDateTime(fps_list2.Cells(e.Row, e.Column + 3).Value)

                    If denno.ToString <> "0" Then
                        Dim command As String
                        Dim reader As DataSet
                        Dim i As DataRow

                        command = ""
                        ' Single quotes in the company code are doubled before it is put into the
                        ' SQL text. If several rows match, the memo of the last one is kept.
                        command = "Select biko from Buy where denno = " & denno.ToString & " And den_toroku_dt = '" & entdt.ToString("yyyy/MM/dd") & "' and Company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "'"
                        reader = New DataSet
                        If cmn.modMSSSql.MySqlSelect(command, reader, True) Then
                            For Each i In reader.Tables(0).Rows
                                If i.Item("biko").ToString = Nothing Then
                                    message = ""
                                Else
                                    message = i.Item("biko").ToString
                                End If
                            Next
                            reader.Dispose()
                        End If
                    End If

                Catch ex As Exception

                End Try

                Dim tips As New ToolTip
                With tips
                    .InitialDelay = 0
                    .ReshowDelay = 1000
                    .AutoPopDelay = 5000
                    .ShowAlways = False
                End With

                Dim mess As String = CType(fps_list2.Cells(fps_list2.ActiveRowIndex, fps_list2.ActiveColumnIndex).Value, String)
                ' The order memo is added only when both the cell text and the memo are non-empty.
                ' Otherwise the cell text is shown alone.
                If mess <> Nothing Then
                    If mess <> "" Then
                        If message <> "" Then
                            mess = mess & vbCrLf & vbCrLf & "注文メモ:" & vbCrLf & message
                        End If
                    End If
                End If

                ' The previous tooltip is disposed before the new one is stored, so only one
                ' tooltip is held.
                If m_tips IsNot Nothing Then m_tips.Dispose()
                m_tips = tips
                tips.Show(mess, fp_list2)
        End Select
    End Sub

    ''' <summary>
    ''' Works like the fp_list2 handler on the day grid, except that header clicks are ignored.
    ''' SetTyumonData_day puts the order number and date at the column offsets this handler reads.
    ''' </summary>
    Private Sub fp_list3_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list3.CellClick
        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            Exit Sub
        End If

        fps_list3.ActiveRowIndex = e.Row
        fps_list3.ActiveColumnIndex = e.Column
        Select Case e.Column
            Case 0, 4, 8, 12, 16, 20, 24
                Dim message As String = ""
                Try
                    Dim denno As Long = Convert.ToInt64(fps_list3.Cells(e.Row, e.Column + 2).Value)
                    Dim entdt As Date = Convert.ToDateTime(fps_list3.Cells(e.Row, e.Column + 3).Value)

                    If denno.ToString <> "0" Then
                        Dim command As String
                        Dim reader As DataSet
                        Dim i As DataRow

                        command = ""
                        command = "Select biko from Buy where denno = " & denno.ToString & " And den_toroku_dt = '" & entdt.ToString("yyyy/MM/dd") & "' and Company_cd = '" & Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") & "'"
                        reader = New DataSet
                        If cmn.modMSSSql.MySqlSelect(command, reader, True) Then
                            For Each i In reader.Tables(0).Rows
                                If i.Item("biko").ToString = Nothing Then
                                    message = ""
                                Else
                                    message = i.Item("biko").ToString
                                End If
                            Next
                            reader.Dispose()
                        End If
                    End If

                Catch ex As Exception

                End Try

                Dim tips As New ToolTip
                With tips
                    .InitialDelay = 0
                    .ReshowDelay = 1000
                    .AutoPopDelay = 5000
                    .ShowAlways = False
                End With

                Dim mess As String = CType(fps_list3.Cells(fps_list3.ActiveRowIndex, fps_list3.ActiveColumnIndex).Value, String)
                If mess <> Nothing Then
                    If mess <> "" Then
                        If message <> "" Then
                            mess = mess & vbCrLf & vbCrLf & "注文メモ:" & vbCrLf & message
                        End If
                    End If
                End If

                If m_tips IsNot Nothing Then m_tips.Dispose()
                m_tips = tips
                tips.Show(mess, fp_list3)
        End Select

    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Dim frm As New FrmListYoteiPreview
        ' list_name is set before the modal preview opens, so the preview knows which list to
        ' show.
        frm.list_name = "YoyakuJokyo"
        frm.ShowDialog()
        frm.Dispose()

    End Sub

End Class
