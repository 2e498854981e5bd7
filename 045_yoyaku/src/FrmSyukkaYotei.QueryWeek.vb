' Builds and drives the weekly view on fps_list2, and opens detail dialogs from both spreadsheets.
' ue_query_week lays out seven four-column day blocks (columns 0, 4, … 24) from the calendar
' selection. It then reads tasks and order lines for those dates and sends each entry through
' SetYoteiData or SetTyumonData. Those two methods share the row cursor row and the per-block
' counters c0 to c6, and grow the sheet with ue_detail_add. A row 1 inserted at the end shows each
' block's entry count. Clicking an order button reads the values SetTyumonData stored beside it,
' opens the order form and rebuilds the week.
Imports System.Data.OleDb
Imports cmn
Imports cmn.cmnModule

Partial Public Class FrmSyukkaYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "Variable Declaration"

#End Region

#Region "Spread Cell Double Click Event"
    ''' <summary>
    ''' Opens the detail form for a double-clicked cell of fps_list, ignoring row 0, column 0 and
    ''' empty cells. The product code comes from column 1 and the name from column 0. Column 2
    ''' passes no dates, column 3 sets waiateflg, and any other column passes dates taken from
    ''' header row 1.
    ''' </summary>
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick

        '一覧部以外(ヘッダ)なら
        If e.Row = 0 Then Exit Sub
        If e.Column = 0 Then Exit Sub

        If Me.fps_list.Cells(e.Row, e.Column).Value = Nothing Then Exit Sub
        e.Cancel = True

        Dim frm As FrmYoyakuJokyoDetail
        frm = New FrmYoyakuJokyoDetail
        frm.is_syohincd = Me.fps_list.Cells(e.Row, 1).Value.ToString
        frm.is_syohinname = BlankCheckValue(Me.fps_list.Cells(e.Row, 0).Value, TypeS.Str)

        Select Case e.Column
            Case 2
            Case 3
                frm.waiateflg = True
            Case Else
                ' When the clicked column has no date in header row 1, the range runs from the
                ' date in column 4 to the date in the last column. Otherwise start and end are
                ' both the clicked column's date.
                If Me.fps_list.ColumnHeader.Cells(1, e.Column).Value Is Nothing Then
                    frm.idt_hiduke = Me.fps_list.ColumnHeader.Cells(1, 4).Value
                    frm.idt_hidukee = Me.fps_list.ColumnHeader.Cells(1, Me.fps_list.ColumnCount - 1).Value
                Else
                    frm.idt_hiduke = Me.fps_list.ColumnHeader.Cells(1, e.Column).Value
                    frm.idt_hidukee = Me.fps_list.ColumnHeader.Cells(1, e.Column).Value
                End If

        End Select

        frm.ShowDialog()
        frm.Dispose()

        ' The list is requeried only after the modal form has been closed and disposed.
        ue_query_syo()

    End Sub
#End Region

#Region "受渡しＣＡＬクリック　処理呼出"
    ''' <summary>
    ''' Each day block spans four columns: text, order button, order number and registration date.
    ''' Only the button columns 1, 5, … 25 react here. The two cells to the right of the button hold
    ''' what SetTyumonData wrote, and they identify the order passed to the order form.
    ''' </summary>
    Private Sub fp_list2_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list2.ButtonClicked

        Select Case e.Column
            Case 1, 5, 9, 13, 17, 21, 25
                Dim denno As Int64
                Dim reg_dt As Date

                denno = System.Convert.ToInt64(Me.fps_list2.Cells(e.Row, e.Column + 1).Value)
                reg_dt = System.Convert.ToDateTime(Me.fps_list2.Cells(e.Row, e.Column + 2).Value)

                Dim frm_syo As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
                frm_syo.ue_query(denno, reg_dt, GlovalValiable.ClsGloval.gs_company, 1)
                frm_syo.ShowDialog()
                frm_syo.Dispose()

                ' The whole week is rebuilt after the order form closes, rather than only the
                ' clicked block.
                ue_query_week()

        End Select


    End Sub
#End Region

#Region "週間情報　データ抽出"
    ''' <summary>
    ''' Rebuilds fps_list2 for the calendar selection in a fixed order. It resets the blocks and
    ''' stamps the selected dates, loads tasks and then orders into the blocks, and finishes with
    ''' the count row. Layout stays suspended for the whole rebuild.
    ''' </summary>
    Private Sub ue_query_week()
        Dim strSql As String
        Dim i As Integer

        i = 0

        '受渡しカレンダーの選択された日数分カラムを作成
        Me.fp_list2.SuspendLayout()

        Me.Cursor = Cursors.WaitCursor

        ' Clears all seven blocks first, so blocks beyond the current selection keep no old date.
        ' Header row 1 holds each block's date as a Date value, which the Set* methods and the
        ' count row test.
        For i = 0 To 27 Step 4
            Me.fps_list2.ColumnHeader.Cells(0, i).Value = ""
            Me.fps_list2.ColumnHeader.Cells(1, i).Value = Nothing
            Me.fps_list2.Columns(i).BackColor = Color.White
            Me.fps_list2.ColumnHeader.Cells(0, i).BackColor = SystemColors.Control
        Next

        Dim dt As Date
        Dim Yobi As DayOfWeek

        i = 0
        ' Selected dates fill blocks in selection order, one block every four columns. For
        ' example, the third selected date goes to column 8.
        For Each s As Object In Me.mtc_cal.Selections
            dt = CDate(s)
            Yobi = dt.DayOfWeek
            Me.fps_list2.ColumnHeader.Cells(0, i).Value = dt.ToString("yyyy/MM/dd") & " " & GetYobiName(Yobi)
            Me.fps_list2.ColumnHeader.Cells(1, i).Value = dt

            Select Case dt.DayOfWeek
                Case DayOfWeek.Saturday
                    Me.fps_list2.Columns(i).BackColor = Color.LightBlue
                    Me.fps_list2.ColumnHeader.Cells(0, i).BackColor = Color.LightBlue
                Case DayOfWeek.Sunday
                    Me.fps_list2.Columns(i).BackColor = Color.LightPink
                    Me.fps_list2.ColumnHeader.Cells(0, i).BackColor = Color.LightPink
            End Select

            i = i + 4

        Next

        '注文検索
        strSql = ""
        ' row is the index of the next row ue_detail_add will insert, and c0 to c6 are the next
        ' row to write in blocks 0 to 6. Row 1 is created before the first write, so row starts at
        ' 2 and every counter starts at 1.
        row = 2
        c0 = 1
        c1 = 1
        c2 = 1
        c3 = 1
        c4 = 1
        c5 = 1
        c6 = 1

        Dim dateList As New List(Of String)
        For Each sel As Object In DateSelectionArray()
            dateList.Add(Convert.ToString(sel))
        Next
        ' With no selected dates, one empty value keeps the IN list from being empty, so it always
        ' has at least one placeholder. Three dates give the marks "?,?,?".
        If dateList.Count = 0 Then dateList.Add("")
        Dim dateMarks As String = String.Join(",", Enumerable.Repeat("?", dateList.Count))

        strSql = "Select id, hiduke, comment, tanto, kanryo_flg From t_task "
        strSql = strSql & "Where company_cd = ? and " & vbNewLine
        strSql = strSql + "hiduke in ( " + dateMarks + ") " & vbNewLine
        strSql = strSql + "Order By hiduke, id"

        Dim connect As New OleDbConnection
        ' On connection failure, layout and cursor are restored here because the Finally block
        ' below has not been entered yet.
        If MSSSqlConnect(connect, True) = False Then
            Me.fp_list2.ResumeLayout(True)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using transaction As New OleDbCommand

            transaction.Connection = connect

            connect.Open()

            transaction.CommandText = strSql
            ' OleDb binds ? placeholders by position, so the company value must be added before
            ' the dates, matching their order in the SQL text.
            AddQueryParameters(transaction, dateList)

            Using result As OleDbDataReader = transaction.ExecuteReader()
                ' 一覧へセット

                With Me.fps_list2
                    .ActiveRowIndex = 0
                    .ActiveColumnIndex = 0
                    ' Drops every row except row 0, which ue_detail_add uses as the template for
                    ' new rows.
                    .RowCount = 1

                    If result.HasRows = True Then
                        Dim rec_dt As Date
                        Dim com As String
                        ' Creates row 1 before any task is written, matching the starting counters
                        ' of 1 and the starting row of 2.
                        ue_detail_add(1)
                        Do While result.Read() 'データの読み込みができた場合
                            rec_dt = CType(result.Item("hiduke"), Date)
                            com = BlankCheckValue(result.Item("comment"), TypeS.Str)
                            SetYoteiData(rec_dt, com)
                        Loop
                    End If

                End With

            End Using

        End Using

        ' meisai counts the order's distinct detail rows due on this delivery date, and row counts
        ' its detail rows on any date. Both are shown as "(meisai / row)" after the customer name.
        ' Quantities are summed per product per order and date.
        strSql = "select Buy.Denno, Buy.den_toroku_dt, v_syohin_detail.yotei_dt, Buy.Customer_name, " & vbNewLine
        strSql = strSql + "Buy.color_number, " & vbNewLine
        strSql = strSql + "(select count(distinct d.row_no) from Buy_detail as d " & vbNewLine
        strSql = strSql + "where v_syohin_detail.company_cd = d.company_cd and " & vbNewLine
        strSql = strSql + "v_syohin_detail.Denno = d.Denno and " & vbNewLine
        strSql = strSql + "v_syohin_detail.den_toroku_dt = d.den_toroku_dt and " & vbNewLine
        strSql = strSql + "v_syohin_detail.yotei_dt = d.yotei_dt) as meisai, " & vbNewLine
        strSql = strSql + "(select count(distinct d.row_no) from Buy_detail as d " & vbNewLine
        strSql = strSql + "where v_syohin_detail.company_cd = d.company_cd and " & vbNewLine
        strSql = strSql + "v_syohin_detail.Denno = d.Denno and " & vbNewLine
        strSql = strSql + "v_syohin_detail.den_toroku_dt = d.den_toroku_dt) as row, " & vbNewLine
        strSql = strSql + "v_syohin_detail.syohin_id1, v_syohin_detail.Syohin_name, " & vbNewLine
        strSql = strSql + "sum(v_syohin_detail.Syohin_su1) as Syohin_su " & vbNewLine
        strSql = strSql + "from Buy, v_syohin_detail " & vbNewLine
        strSql = strSql + "where Buy.company_cd = v_syohin_detail.company_cd and " & vbNewLine
        strSql = strSql + "Buy.Denno = v_syohin_detail.Denno and " & vbNewLine
        strSql = strSql + "Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt and " & vbNewLine
        strSql = strSql + "Buy.company_cd = ? and " & vbNewLine
        strSql = strSql + "v_syohin_detail.yotei_dt in ( " + dateMarks + ") " & vbNewLine
        strSql = strSql + "group by Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.color_number, " & vbNewLine
        strSql = strSql + "v_syohin_detail.den_toroku_dt, v_syohin_detail.Denno, v_syohin_detail.company_cd, v_syohin_detail.yotei_dt, " & vbNewLine
        strSql = strSql + "v_syohin_detail.syohin_id1, v_syohin_detail.Syohin_name " & vbNewLine
        strSql = strSql + "order by v_syohin_detail.yotei_dt, Buy.Denno, v_syohin_detail.syohin_id1"

        Using tr As New OleDbCommand
            tr.Connection = connect
            tr.CommandText = strSql
            ' Uses the same parameter order as the task query, because both statements put the
            ' company before the date list.
            AddQueryParameters(tr, dateList)

            Using result As OleDbDataReader = tr.ExecuteReader()
                ' 一覧へセット

                If result.HasRows = True Then
                    Dim recno As Integer
                    Dim denno As Long
                    Dim den_dt As Date
                    Dim yotei_dt As Date
                    Dim color As String

                    ' Row 1 is added here only when the task query added none.
                    If Me.fps_list2.RowCount = 1 Then
                        ue_detail_add(1)
                    End If
                    Dim val As String
                    Dim val2 As String
                    Dim val3 As String
                    val = ""
                    val2 = ""
                    val3 = ""
                    recno = 1
                    color = ""

                    Do While result.Read() 'データの読み込みができた場合
                        ' Results are ordered by date, order number and product, so one order's
                        ' lines arrive together. Product lines are gathered until the order number,
                        ' registration date or delivery date changes.
                        If (denno = CLng(result.Item("Denno"))) AndAlso (den_dt = CDate(result.Item("den_toroku_dt"))) AndAlso (yotei_dt = CDate(result.Item("yotei_dt"))) Then
                            val3 = val3 & vbNewLine & BlankCheckValue(result.Item("Syohin_name"), TypeS.Str) + "　×　" + result.Item("Syohin_su").ToString
                        Else
                            val3 = BlankCheckValue(result.Item("Syohin_name"), TypeS.Str) + "　×　" + result.Item("Syohin_su").ToString
                            ' A key change flushes the previous group, and recno 1 skips this for
                            ' the first record, which has no previous group. The flush must run
                            ' before yotei_dt is overwritten, because it places the group under
                            ' its own date.
                            If recno <> 1 Then
                                SetTyumonData(yotei_dt, val, denno, den_dt, color)
                            End If
                            yotei_dt = result.Item("yotei_dt")
                            val2 = BlankCheckValue(result.Item("Customer_name"), TypeS.Str) + " (" + result.Item("meisai").ToString + " / " + result.Item("row").ToString + ")" & vbNewLine
                            ' An empty color_number becomes an empty string, which SetTyumonData
                            ' maps to the default button color.
                            If result.Item("color_number").ToString = Nothing Then
                                color = ""
                            Else
                                color = result.Item("color_number").ToString
                            End If
                        End If

                        denno = result.Item("Denno")
                        den_dt = result.Item("den_toroku_dt")

                        ' val is rebuilt on every record. Whenever the next key change or the loop
                        ' end flushes it, it holds the header line followed by every product line
                        ' gathered so far.
                        val = val2 & vbNewLine & val3
                        recno = recno + 1
                    Loop
                    ' Flushes the last group, which no key change follows.
                    SetTyumonData(yotei_dt, val, denno, den_dt, color)
                End If

            End Using

        End Using

        Finally
        ' Runs even when a query throws, closing and disposing the connection and restoring the
        ' cursor.
        If connect.State = ConnectionState.Open Then
            connect.Close()
        End If
        connect.Dispose()
        Me.Cursor = Cursors.Default
        End Try

        ' Inserting at index 1 pushes every written entry down one row, so the new row 1 becomes
        ' the count row above the entries.
        ue_detail_add(1)
        Me.fps_list2.Rows(1).BackColor = Color.LightGreen
        Me.fps_list2.Rows(1).Height = 40
        Me.fps_list2.Rows(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        If Me.fps_list2.ColumnHeader.Cells(1, 0).Value <> Nothing Then
            ' Each counter ends one past the number of entries placed in its block, so c0 = 4
            ' after three entries shows "3件". Only blocks with a date in header row 1 get a count.
            Me.fps_list2.Cells(1, 0).Value = (c0 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 4).Value <> Nothing Then
            Me.fps_list2.Cells(1, 4).Value = (c1 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 8).Value <> Nothing Then
            Me.fps_list2.Cells(1, 8).Value = (c2 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 12).Value <> Nothing Then
            Me.fps_list2.Cells(1, 12).Value = (c3 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 16).Value <> Nothing Then
            Me.fps_list2.Cells(1, 16).Value = (c4 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 20).Value <> Nothing Then
            Me.fps_list2.Cells(1, 20).Value = (c5 - 1).ToString + "件"
        End If
        If Me.fps_list2.ColumnHeader.Cells(1, 24).Value <> Nothing Then
            Me.fps_list2.Cells(1, 24).Value = (c6 - 1).ToString + "件"
        End If
        For i = 0 To 27 Step 4
            Me.fps_list2.Cells(1, i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.fps_list2.Cells(1, i).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Next

        Me.fp_list2.ResumeLayout(True)
        fp_list2.Select()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One company value followed by one value per date mark. The names are not used for positional
    ''' binding. The dates are passed as the strings built from DateSelectionArray.
    ''' </summary>
    Private Sub AddQueryParameters(ByVal cmd As OleDbCommand, ByVal dateList As List(Of String))
        cmd.Parameters.AddWithValue("@company", "" & GlovalValiable.ClsGloval.gs_company)
        For Each dateValue As String In dateList
            cmd.Parameters.AddWithValue("@date", dateValue)
        Next
    End Sub
#End Region

#Region "予定データセット"
    ''' <summary>
    ''' Places a task comment in the first free row of the block whose header date equals dt
    ''' exactly. If that row does not exist yet (counter beyond row - 1), a row is inserted first,
    ''' so rows are shared and the busiest day sets the row count. With row 2, a second entry on one
    ''' day adds row 2 and moves row to 3, while the first entry on another day still uses row 1. A
    ''' date matching no block is dropped.
    ''' </summary>
    Private Sub SetYoteiData(ByVal dt As Date, ByVal biko As String)
        Dim i As Integer
        For i = 0 To 27 Step 4
            ' Unused blocks hold Nothing in header row 1, which CDate turns into the default date,
            ' so they do not match a record date.
            If CDate(Me.fps_list2.ColumnHeader.Cells(1, i).Value) = dt Then
                Select Case i
                    Case 0
                        If c0 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c0, i).Value = biko
                        ' Span 2 covers the text column and the column where orders put their
                        ' button.
                        Me.fps_list2.Cells(c0, i).ColumnSpan = 2
                        c0 = c0 + 1
                    Case 4
                        If c1 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c1, i).Value = biko
                        Me.fps_list2.Cells(c1, i).ColumnSpan = 2
                        c1 = c1 + 1
                    Case 8
                        If c2 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c2, i).Value = biko
                        Me.fps_list2.Cells(c2, i).ColumnSpan = 2
                        c2 = c2 + 1
                    Case 12
                        If c3 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c3, i).Value = biko
                        Me.fps_list2.Cells(c3, i).ColumnSpan = 2
                        c3 = c3 + 1
                    Case 16
                        If c4 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c4, i).Value = biko
                        Me.fps_list2.Cells(c4, i).ColumnSpan = 2
                        c4 = c4 + 1
                    Case 20
                        If c5 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c5, i).Value = biko
                        Me.fps_list2.Cells(c5, i).ColumnSpan = 2
                        c5 = c5 + 1
                    Case 24
                        If c6 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c6, i).Value = biko
                        Me.fps_list2.Cells(c6, i).ColumnSpan = 2
                        c6 = c6 + 1
                End Select
                Exit For
            End If
        Next

    End Sub
#End Region

#Region "注文データセット"
    ''' <summary>
    ''' Places one order entry in the matching day block, using the same row logic as SetYoteiData.
    ''' The summary text goes in the first column, a button labelled with the order number in the
    ''' second, and the order number and registration date in the third and fourth for
    ''' fp_list2_ButtonClicked to read.
    ''' </summary>
    Private Sub SetTyumonData(ByVal dt As Date, ByVal val As String, ByVal denno As Long, ByVal reg_dt As Date, ByVal color_number As String)

        Dim ButtonCellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' The order number is padded to six digits, so 42 shows as "000042". Longer numbers are
        ' not cut.
        ButtonCellType1.Text = denno.ToString.PadLeft(6, "0"c)
        ButtonCellType1.ShadowSize = 3

        If color_number = "" Then
            ButtonCellType1.ButtonColor = SystemColors.Control
        Else
            ' color_number is read as an HTML color string. An unparsable value falls back to the
            ' default button color instead of stopping the load.
            Try
                ButtonCellType1.ButtonColor = System.Drawing.ColorTranslator.FromHtml(color_number)
            Catch ex As Exception
                ButtonCellType1.ButtonColor = SystemColors.Control
            End Try
        End If

        Dim i As Integer

        For i = 0 To 27 Step 4
            If CDate(Me.fps_list2.ColumnHeader.Cells(1, i).Value) = dt Then
                Select Case i
                    Case 0
                        If c0 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        ' The span is set back to 1 so the text cell stays separate from the
                        ' button cell beside it.
                        Me.fps_list2.Cells(c0, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c0, i).Value = val
                        Me.fps_list2.Cells(c0, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c0, i + 2).Value = denno
                        Me.fps_list2.Cells(c0, i + 3).Value = reg_dt
                        c0 = c0 + 1
                    Case 4
                        If c1 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c1, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c1, i).Value = val
                        Me.fps_list2.Cells(c1, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c1, i + 2).Value = denno
                        Me.fps_list2.Cells(c1, i + 3).Value = reg_dt
                        c1 = c1 + 1
                    Case 8
                        If c2 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c2, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c2, i).Value = val
                        Me.fps_list2.Cells(c2, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c2, i + 2).Value = denno
                        Me.fps_list2.Cells(c2, i + 3).Value = reg_dt
                        c2 = c2 + 1
                    Case 12
                        If c3 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c3, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c3, i).Value = val
                        Me.fps_list2.Cells(c3, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c3, i + 2).Value = denno
                        Me.fps_list2.Cells(c3, i + 3).Value = reg_dt
                        c3 = c3 + 1
                    Case 16
                        If c4 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c4, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c4, i).Value = val
                        Me.fps_list2.Cells(c4, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c4, i + 2).Value = denno
                        Me.fps_list2.Cells(c4, i + 3).Value = reg_dt
                        c4 = c4 + 1
                    Case 20
                        If c5 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c5, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c5, i).Value = val
                        Me.fps_list2.Cells(c5, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c5, i + 2).Value = denno
                        Me.fps_list2.Cells(c5, i + 3).Value = reg_dt
                        c5 = c5 + 1
                    Case 24
                        If c6 > row - 1 Then
                            ue_detail_add(row)
                            row = row + 1
                        End If
                        Me.fps_list2.Cells(c6, i).ColumnSpan = 1
                        Me.fps_list2.Cells(c6, i).Value = val
                        Me.fps_list2.Cells(c6, i + 1).CellType = ButtonCellType1
                        Me.fps_list2.Cells(c6, i + 2).Value = denno
                        Me.fps_list2.Cells(c6, i + 3).Value = reg_dt
                        c6 = c6 + 1
                End Select
                Exit For
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Inserts one row at the given index and copies row 0's style, span and data models into it,
    ''' so each added row takes row 0's look and layout. The parameter hides the row field, and
    ''' callers pass the field's value.
    ''' </summary>
    Private Sub ue_detail_add(ByVal row As Integer)

        Me.fps_list2.AddRows(row, 1)
        Dim newModel As New FarPoint.Win.Spread.Model.DefaultSheetStyleModel(0, -1)
        newModel = fp_list2.ActiveSheet.Models.Style
        newModel.Copy(0, -1, row, -1, 1, -1)

        Dim newModel2 As New FarPoint.Win.Spread.Model.DefaultSheetSpanModel
        newModel2 = fp_list2.ActiveSheet.Models.Span
        newModel2.Copy(0, -1, row, -1, 1, -1)

        Dim newModel3 As New FarPoint.Win.Spread.Model.DefaultSheetDataModel
        newModel3 = fp_list2.ActiveSheet.Models.Data
        newModel3.Copy(0, -1, row, -1, 1, -1)

    End Sub

    ''' <summary>
    ''' Maps a weekday to the bracketed label appended to each header date. All seven days are
    ''' covered, so the empty default is not returned.
    ''' </summary>
    Private Function GetYobiName(ByVal Yobi As DayOfWeek) As String
        Dim Name As String = ""

        Select Case Yobi
            Case DayOfWeek.Sunday
                Name = "(日)"
            Case DayOfWeek.Monday
                Name = "(月)"
            Case DayOfWeek.Tuesday
                Name = "(火)"
            Case DayOfWeek.Wednesday
                Name = "(水)"
            Case DayOfWeek.Thursday
                Name = "(木)"
            Case DayOfWeek.Friday
                Name = "(金)"
            Case DayOfWeek.Saturday
                Name = "(土)"
        End Select

        GetYobiName = Name

    End Function

End Class
