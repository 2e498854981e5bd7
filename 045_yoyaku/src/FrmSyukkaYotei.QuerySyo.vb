' Builds a per-product grid of open quantities for the dates selected on the calendar mtc_cal.
' GetHoliday and GetYoteiDt mark that calendar with holidays and with days that have entries.
' CreateSQL turns the calendar's current selections into a PIVOT query, and SpreadDataSet lays the
' result into fps_list as one column per date with a totals row. Form load sets up the sheets and
' calendar styles, and ue_query_syo rebuilds the grid. Clicking a date header switches tabs and
' calls ue_query_day, and Ctrl+E exports the grid. The date lists in CreateSQL and SpreadDataSet
' both walk mtc_cal.Selections in the same order, which keeps the columns aligned.
Imports GrapeCity.Win.Calendar

Imports cmn.cmnModule
Imports cmn
Imports yoyaku.GlovalValiable

Partial Public Class FrmSyukkaYotei
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Modifiers must equal Control exactly, so Ctrl+E triggers the export but Ctrl+Shift+E does
    ''' not.
    ''' </summary>
    Private Sub FrmSyukkaYotei_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.E
                If e.Modifiers = Keys.Control Then
                    Call ue_export()
                End If

        End Select
    End Sub


    Private Sub ue_export()

        ' ダイアログボックスを作成する
        Dim objFileDialog As New SaveFileDialog

        objFileDialog.AddExtension = True

        'フィルター
        objFileDialog.Filter = "エクセルファイル|*.xls|CSVファイル|*.CSV"

        '既定のファイルの種類
        objFileDialog.DefaultExt = "xls"

        'ダイアログを表示する
        If (objFileDialog.ShowDialog() = DialogResult.Cancel) Then
            ' Cancelling returns before the sheet is unprotected, so its protection is never
            ' touched.
            Exit Sub
        End If

        ' Protection is lifted for the save and restored on every later path, including both error
        ' branches, so a failed save leaves the sheet protected again.
        fps_list.Protect = False

        ' FilterIndex is 1-based and follows the order of the filter string: 1 is the .xls entry
        ' and 2 the CSV entry.
        Select Case objFileDialog.FilterIndex
            ' CSVで出力
            Case 2
                Try

                    ' Writes cell text without headers, with CRLF between rows, commas between
                    ' columns and a double quote as the quote character.
                    fps_list.SaveTextFile(objFileDialog.FileName, False, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbCrLf, ",", Chr(34))

                Catch ex As Exception
                    'その他のエラー
                    ' エラーメッセージを表示する
                    MessageBox.Show(ex.Message)
                    fps_list.Protect = True
                    Exit Sub
                End Try

                ' Excelで出力
            Case 1
                Try
                    ' Saves through the spread control fp_list rather than the sheet, with the
                    ' NoFormulas flag; this matters because row 0 holds SUM formulas.
                    fp_list.SaveExcel(objFileDialog.FileName, FarPoint.Excel.ExcelSaveFlags.NoFormulas)
                Catch ex As Exception
                    ' エラーメッセージを表示する
                    MessageBox.Show(ex.Message)
                    fps_list.Protect = True
                    Exit Sub
                End Try
        End Select

        fps_list.Protect = True

        ' Reached only after a save that did not throw.
        Call sWaitTime(1000, "保存しました")

    End Sub

    Private Sub FrmSyukkaYotei_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Row 0 stays as the totals row that SpreadDataSet fills with formulas. Column 1
        ' (syohin_id) and header row 1 (each date column's Date) are hidden.
        fps_list.Rows.Count = 1
        fps_list.Columns(1).Visible = False
        fps_list.ColumnHeader.Rows(1).Visible = False


        fps_list2.RowCount = 1
        fps_list2.ColumnHeader.Rows(1).Visible = False

        fps_list2.RowHeaderColumnCount = 0

        fps_list2.Rows(0).Visible = False

        fps_list3.RowCount = 1
        fps_list3.ColumnHeader.Rows(1).Visible = False

        fps_list3.RowHeaderColumnCount = 0

        fps_list3.Rows(0).Visible = False

        '一旦明細を半分隠す
        For ii As Integer = 2 To 27 Step 4
            ' ii takes the values 2, 6, 10, …, 26, so this hides the pairs 2-3, 6-7, …, 26-27,
            ' which is fourteen columns in all.
            fps_list2.Columns(ii).Visible = False
            fps_list2.Columns(ii + 1).Visible = False
        Next

        '予定日設定タブのときだけ読込
        SelectTabChanged()

        '一日～から一年後
        mtc_cal.HolidayStyles(0).Holidays.AddRange(GetHoliday(Today).ToArray)
        ' Style 0 must be filled first, because GetYoteiDt classifies each date by looking it up
        ' in style 0.
        Call GetYoteiDt(Today, Today.AddDays(365))

    End Sub

    ''' <summary>
    ''' Marks every date in the range that has a yotei_dt in v_syohin_detail or a t_task entry.
    ''' Dates already marked as holidays in style 0 go to style 1, and all others go to style 2.
    ''' </summary>
    Private Sub GetYoteiDt(startdt As Date, enddt As Date)

        Dim sql As String = ""
        Dim ds As DataSet
        Dim holislist1 As New List(Of IHoliday)
        Dim holislist2 As New List(Of IHoliday)

        sql = "select  v_syohin_detail.yotei_dt " & ControlChars.CrLf

        sql = sql & "from  v_syohin_detail " & ControlChars.CrLf

        ' Single quotes in the company code are doubled before it is embedded in the SQL literal.
        sql = sql & "where v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & ControlChars.CrLf

        sql = sql & "v_syohin_detail.yotei_dt between '" & startdt.ToString("yyyy/MM/dd") & "' and '" & enddt.ToString("yyyy/MM/dd") & "' " & ControlChars.CrLf

        sql = sql & "group by v_syohin_detail.yotei_dt "

        ' UNION drops dates that appear in both sources and takes its column name from the first
        ' SELECT, so t_task rows are also read through dr("yotei_dt").
        sql = sql & " UNION Select hiduke From t_task "


        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & ControlChars.CrLf

        sql = sql & "hiduke between '" & startdt.ToString("yyyy/MM/dd") & "' and '" & enddt.ToString("yyyy/MM/dd") & "' " & ControlChars.CrLf

        sql = sql & "group by hiduke "

        sql = sql & "Order By 1"


        ds = New DataSet

        ' On a failed query this returns early, leaving styles 1 and 2 with their previous
        ' contents.
        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        For Each dr As DataRow In ds.Tables(0).Rows

            '予定日に色をつける
            Select Case mtc_cal.HolidayStyles(0).Holidays.GetTypeOfDay(CDate(dr("yotei_dt")), New Object())

                ' For example, a date that falls on a Sunday or a named holiday in style 0 lands
                ' here in style 1, while a plain weekday goes to style 2.
                Case GrapeCity.Win.Calendar.DayType.EveryYearHoliday, GrapeCity.Win.Calendar.DayType.LimitlessHoliday, GrapeCity.Win.Calendar.DayType.SetDayHoliday


                    holislist1.Add(New ForceHoliday(CDate(dr("yotei_dt"))))

                Case Else

                    holislist2.Add(New ForceHoliday(CDate(dr("yotei_dt"))))

            End Select


        Next

        ds.Dispose()

        'カレンダー２３にいれる
        mtc_cal.HolidayStyles(1).Holidays.Clear()
        ' Clearing before AddRange makes each call replace the previous markings rather than add
        ' to them.
        mtc_cal.HolidayStyles(2).Holidays.Clear()
        mtc_cal.HolidayStyles(1).Holidays.AddRange(holislist1.ToArray)
        mtc_cal.HolidayStyles(2).Holidays.AddRange(holislist2.ToArray)


    End Sub

    ''' <summary>
    ''' Lists holidays and weekend days as ForceHoliday entries for calendar style 0, running from
    ''' the first of startdt's month to startdt plus 365 days.
    ''' </summary>
    Private Function GetHoliday(startdt As Date) As List(Of IHoliday)

        ' The end date is computed before startdt is moved back to the 1st. Given the 20th, the
        ' range therefore starts 19 days earlier but still ends 365 days after the 20th.
        Dim enddt As Date = startdt.AddDays(365)
        startdt = Date.Parse(startdt.Year.ToString & "/" & startdt.Month.ToString & "/1")

        Dim hol As cmn.Cls_Holiday

        hol = New cmn.Cls_Holiday

        Dim holilist As New List(Of IHoliday)

        Dim w_day As String

        ' The loop covers every day from the 1st through one year after the given date.
        For i As Integer = 0 To (enddt - startdt).Days

            '休日名を取得
            w_day = hol.ktHolidayName(startdt.AddDays(i))

            '休日でなければ次の日へ
            If w_day = "" Then Continue For

            ' An empty name means an ordinary day and is skipped. "日" and "土" are added without a
            ' label, and any other value is kept as the holiday's label.
            Select Case w_day

                Case "日", "土"

                    '土日は名前を付与しない
                    holilist.Add(New ForceHoliday(startdt.AddDays(i)))

                Case Else

                    holilist.Add(New ForceHoliday(w_day, startdt.AddDays(i)))

            End Select

        Next

        hol.Dispose()


        Return holilist

    End Function

    ''' <summary>
    ''' Returns the calendar selections in their original order as yyyy/MM/dd strings, for
    ''' CreateSQL's IN list.
    ''' </summary>
    Private Function DateSelectionArray() As String()

        Dim list As New ArrayList
        For Each w_selections As Date In mtc_cal.Selections

            list.Add(w_selections.ToString("yyyy/MM/dd"))
        Next

        Return list.ToArray(GetType(String))

    End Function

    Private Sub ue_query_syo()

        ' Resetting to one row and four columns drops the previous data rows and date columns. It
        ' keeps totals row 0 and the four fixed columns that SpreadDataSet refills.
        fps_list.RowCount = 1
        fps_list.ColumnCount = 4


        '全データ読込
        Dim ds As DataSet
        ds = New DataSet


        If MySqlSelect(CreateSQL, ds, True) = True Then

            SpreadDataSet(ds)

        End If

        ds.Dispose()
        ' Focus moves to the grid whether or not the query succeeded.
        fp_list.Select()

    End Sub

    ''' <summary>
    ''' Returns one row per product with rows whose hasou_dt is null. Each row carries miwari_su
    ''' (yotei_dt null), total_su (yotei_dt set) and one column per selected date holding that day's
    ''' Syohin_su1 sum.
    ''' </summary>
    Private Function CreateSQL() As String

        Dim sql As String = ""

        sql = "SELECT syohin_id, syohin_name, serchcd, " & ControlChars.CrLf

        sql = sql & "(SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & ControlChars.CrLf
        sql = sql & "WHERE v.company_cd = PIVOT_TABLE.company_cd and " & ControlChars.CrLf
        sql = sql & "v.syohin_id1 = PIVOT_TABLE.syohin_id and " & ControlChars.CrLf
        ' Both subqueries are correlated on PIVOT_TABLE's company_cd and syohin_id and count only
        ' rows with hasou_dt null; they differ only in the yotei_dt test.
        sql = sql & "v.yotei_dt Is Null and v.hasou_dt is null ) as miwari_su, " & ControlChars.CrLf

        sql = sql & "(SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & ControlChars.CrLf
        sql = sql & "WHERE v.company_cd = PIVOT_TABLE.company_cd and " & ControlChars.CrLf
        sql = sql & "v.syohin_id1 = PIVOT_TABLE.syohin_id and " & ControlChars.CrLf
        sql = sql & "v.yotei_dt is not null and v.hasou_dt is null ) as total_su, " & ControlChars.CrLf

        Dim f_first As Boolean
        f_first = True

        ' f_first puts a comma before every date name except the first. This list must match the
        ' PIVOT IN list built below, in the same order.
        For Each w_selections As Date In mtc_cal.Selections

            If f_first = True Then

                f_first = False

                sql = sql & " [" & w_selections.ToString("yyyy/MM/dd") & "] " & ControlChars.CrLf

            Else

                sql = sql & " ,[" & w_selections.ToString("yyyy/MM/dd") & "] " & ControlChars.CrLf

            End If

        Next

        sql = sql & "FROM ( SELECT v_syohin_detail.company_cd, v_syohin_detail.syohin_id1 as syohin_id, v_syohin_detail.syohin_name, "
        ' CONVERT style 111 renders yotei_dt as yyyy/mm/dd, the same text as the bracketed names,
        ' so the pivot values match the selected columns.
        sql = sql & "serchcd, CONVERT(nchar, v_syohin_detail.yotei_dt, 111) dt, v_syohin_detail.Syohin_su1 as syohin_su " & ControlChars.CrLf

        sql = sql & "From v_syohin_detail LEFT OUTER JOIN m_syohin ON " & ControlChars.CrLf
        sql = sql & "v_syohin_detail.syohin_id1 = m_syohin.syohin_cd and v_syohin_detail.company_cd = m_syohin.company_cd " & ControlChars.CrLf

        '表示している日付の商品を出荷予定しているもの
        sql = sql & "WHERE ( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
        ' Together, the three OR branches take every company row with hasou_dt null whatever its
        ' yotei_dt. Products with no quantity on the selected dates still get a row, and dates
        ' outside the selection are dropped by the pivot's IN list.
        sql = sql & "v_syohin_detail.yotei_dt in ( '" & String.Join("','", DateSelectionArray()) & "') and "
        sql = sql & "v_syohin_detail.hasou_dt is null ) or"

        '出荷予定していないもの
        sql = sql & "( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
        sql = sql & "v_syohin_detail.yotei_dt is null and "
        sql = sql & "v_syohin_detail.hasou_dt is null ) or "

        '出荷予定日ありで未出荷のもの
        sql = sql & "( v_syohin_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
        sql = sql & "v_syohin_detail.yotei_dt is not null and "
        sql = sql & "v_syohin_detail.hasou_dt is null ) "

        sql = sql & " ) t "

        ' Columns not used by the pivot (company_cd, syohin_id, syohin_name, serchcd) become the
        ' grouping, so each product appears once and company_cd stays visible to the correlated
        ' subqueries.
        sql = sql & "PIVOT ( sum(syohin_su) FOR dt in ( "

        f_first = True

        For Each w_selections As Date In mtc_cal.Selections

            If f_first = True Then

                f_first = False

                sql = sql & " [" & w_selections.ToString("yyyy/MM/dd") & "] " & ControlChars.CrLf

            Else

                sql = sql & " ,[" & w_selections.ToString("yyyy/MM/dd") & "] " & ControlChars.CrLf

            End If

        Next

        sql = sql & " )) AS PIVOT_TABLE"

        Return sql

    End Function

    ''' <summary>
    ''' Adds the date columns from column 4 onward, then one row per result from row 1, then the SUM
    ''' formulas in row 0.
    ''' </summary>
    Private Sub SpreadDataSet(ds As DataSet)

        Dim row As Integer
        Dim col As Integer

        '日付
        col = 4

        For Each w_selections As Date In mtc_cal.Selections

            fps_list.Columns.Add(col, 1)

            fps_list.ColumnHeader.Cells(0, col).Value = w_selections.ToString("MM/dd")
            ' Hidden header row 1 keeps the actual Date, which fp_list_CellClick reads back;
            ' columns 0 to 3 leave it empty.
            fps_list.ColumnHeader.Cells(1, col).Value = w_selections

            Select Case w_selections.DayOfWeek
                Case DayOfWeek.Saturday
                    fps_list.Columns(col).BackColor = Color.LightBlue
                    fps_list.ColumnHeader.Cells(0, col).BackColor = Color.LightBlue

                Case DayOfWeek.Sunday
                    fps_list.Columns(col).BackColor = Color.LightPink
                    fps_list.ColumnHeader.Cells(0, col).BackColor = Color.LightPink
            End Select

            col = col + 1
        Next
        col = 4

        row = 1

        If ds.Tables(0).Rows.Count > 0 Then
            ' Layout suspension and the totals are confined to this branch, so an empty result
            ' leaves only the date headers and an empty totals row.
            fp_list.SuspendLayout()

            For Each w_row As DataRow In ds.Tables(0).Rows

                fps_list.AddRows(row, 1)

                ' Shows serchcd padded to five characters, a colon, then the name; for example,
                ' "A1" becomes "A1   :" followed by the name.
                fps_list.Cells(row, 0).Value = BlankCheckValue(w_row("serchcd"), TypeS.Str).ToString.PadRight(5) + ":" + BlankCheckValue(w_row("syohin_name"), TypeS.Str)

                fps_list.Cells(row, 1).Value = w_row("syohin_id")
                fps_list.Cells(row, 2).Value = BlankCheckValue(w_row("miwari_su"), TypeS.Num)
                fps_list.Cells(row, 3).Value = BlankCheckValue(w_row("total_su"), TypeS.Num)

                For Each w_selections As Date In mtc_cal.Selections

                    Dim m_dt As New FarPoint.Win.Spread.CellType.NumberCellType

                    m_dt.DecimalPlaces = 0
                    m_dt.MaximumValue = 9999999999R
                    m_dt.MinimumValue = -9999999999R
                    m_dt.NullDisplay = ""

                    fps_list.Cells(row, col).CellType = m_dt


                    ' The DataRow column is looked up by the same yyyy/MM/dd text that the pivot
                    ' used as its column name.
                    fps_list.Cells(row, col).Value = w_row(w_selections.ToString("yyyy/MM/dd"))

                    ' A null pivot cell (no quantity that day) becomes 0 drawn in white, so it
                    ' looks blank but still sums as a number.
                    If w_row(w_selections.ToString("yyyy/MM/dd")).ToString Is Nothing Or w_row(w_selections.ToString("yyyy/MM/dd")).ToString = "" Then

                        fps_list.Cells(row, col).ForeColor = Color.White
                        fps_list.Cells(row, col).Value = 0

                    End If

                    col = col + 1
                Next

                col = 4

                row = row + 1

            Next

            '合計行作成
            col = 2
            ' Starting at 2 gives totals to both quantity columns and every date column, but not
            ' to the name column or the hidden id column.
            While col <= fps_list.ColumnCount - 1
                ' R1C1 notation is 1-based, hence col + 1, and starting at R2 skips the totals
                ' row. For example, col 2 with RowCount 5 gives sum(R2C3:R5C3), covering data rows
                ' 1 to 4.
                fps_list.SetFormula(0, col, "sum(R2C" & (col + 1).ToString & ":R" & fps_list.RowCount.ToString & "C" & (col + 1).ToString & ")")
                col = col + 1
            End While

            fps_list.RecalculateAll()

            fp_list.ResumeLayout(True)
        End If

    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        Dim w_dt As Date

        'ヘッダー部の日付クリック時
        If e.ColumnHeader = True Then

            ' Only date columns carry a value in header row 1, so clicks on the first four headers
            ' exit here.
            If fps_list.ColumnHeader.Cells(1, e.Column).Value Is Nothing Then
                Exit Sub
            End If

            Try
                'タブをカレンダーに変更
                GcTabControl1.SelectedIndex = 2

                w_dt = CDate(fps_list.ColumnHeader.Cells(1, e.Column).Value)

                'カレンダーの当たり日付を選択してクリックイベント
                mtc_cal.SelectedDate = w_dt

                ' Runs ue_query_day after the calendar has been set to the clicked column's date.
                Call ue_query_day()

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        Else

        End If

    End Sub


End Class
