' Lists billing records (t_seikyu) of the current company within a date range, optionally narrowed
' by a customer kana, name or phone fragment and by a billing number, into a spread grid, and lets
' the user set or clear each row's billing date and save those dates. Load runs InitialSetup and
' then ue_query. Ticking column 0, editing column 1, picking a day from the column 2 calendar or
' using the bulk on/off buttons writes the date, sets hidden column 13 to 1 and raises mod_flg.
' ue_update writes only rows with column 13 = 1 in one transaction, using hidden columns 11 and 12
' as the record key. After a commit it clears every column 13 value and mod_flg; closing the form
' with mod_flg set offers to save first.
Imports System.Data.OleDb
Imports cmn
Imports cmn.cmnModule
Imports cmn.calcCommon
Imports cmn.modMSSSql

''' <summary>
''' Runs as a plug-in: the host hands over the shared settings object through SetValue, and the form
''' reads the company code, season start and date-search kind from it.
''' </summary>
Public Class Frm_entry_seikyudt
    Implements cls.If_plugin
    ''' <summary>
    ''' Last column reached by Enter navigation in the grid; Enter on this column wraps to column 0
    ''' of the next row.
    ''' </summary>
    Private column_maxNo As Integer = 1
    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied as the grid's selection colours.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Raised by every grid action that flags a row, cleared only after a committed save, and
    ''' checked when the form closes.
    ''' </summary>
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' Chooses which customer field the txt_con text filters on; set from the ini file at setup and
    ''' by the kana/name/phone radio buttons.
    ''' </summary>
    Private SearchKbn As EnumCustSearch = EnumCustSearch.Kana
    ''' <summary>
    ''' Start and end of the range last computed by ue_query; both bounds are inclusive in the SQL.
    ''' </summary>
    Private idt_s As Date
    Private idt_e As Date
    ''' <summary>
    ''' Day stamped onto rows when they are ticked; starts as today and follows the last calendar
    ''' pick or typed date.
    ''' </summary>
    Private idt_date As Date = Date.Today.Date
    ''' <summary>
    ''' Anchor row for a shift-click range tick; set to 0 by each query and moved only when a click
    ''' leaves its row ticked.
    ''' </summary>
    Private il_lastclickedrow As Long = 0

#Region "Form Closing"
    ''' <summary>
    ''' No cancel flag is set on the event, so the form closes after either answer; Yes saves first.
    ''' </summary>
    Private Sub Frm_entry_seikyudt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If mod_flg Then
            Dim msg_ret As Windows.Forms.DialogResult
            msg_ret = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If msg_ret = Windows.Forms.DialogResult.Yes Then
                Call ue_update()
            Else
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Only Ctrl alone with S triggers this, since Modifiers must equal exactly Keys.Control; focus
    ''' moves to the save button before the save runs.
    ''' </summary>
    Private Sub Frm_entry_seikyudt_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_update.Focus()
            ue_update()
        End If
    End Sub

    ''' <summary>
    ''' InitialSetup must run first because it fills the date fields and the search kind that
    ''' ue_query reads.
    ''' </summary>
    Private Sub Frm_entry_seikyudt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitialSetup()
        Call ue_query()
    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' Validates the range, builds the SQL with positional ? placeholders plus a list of their
    ''' values, and refills the grid from a data reader. On a bad date it returns before touching
    ''' the grid, so the previous rows stay.
    ''' </summary>
    Private Sub ue_query()
        Dim ds As New DataSet
        Dim query_str1 As String = ""
        Dim where_str1 As String = ""
        Dim where_str2 As String = ""
        Dim where_str3 As String = ""
        Dim where_prm As New List(Of String)

        Dim cnn As OleDbConnection

        '請求日(受付日)
        If rb_dt1.Checked Then
            Try
                ' Start is the 1st of the start month in the year in mtb_y. An end month earlier
                ' than the start month falls in the following year.
                idt_s = Date.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
                ' A date rejected by CheckDate stops the search with focus back on the year field.
                If CheckDate(idt_s, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
            Try
                ' Example: start month 04 and end month 03 in year Y gives 3 < 4, so the end
                ' month's first day moves to year Y+1 before GetMatujitu fills idt_e from it;
                ' equal or later months stay in year Y.
                GetMatujitu(Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01").AddYears(If(CInt(mtb_me.Text) < CInt(mtb_ms.Text), 1, 0)), idt_e)
                If CheckDate(idt_e, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else
            ' Free range mode: CDate throws on text that is not a date, and the catch shows the
            ' message and refocuses the box.
            Try
                idt_s = CDate(txt_dts.Text)
                If CheckDate(idt_s, "日付") = False Then
                    txt_dts.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_dts.Focus()
                Exit Sub
            End Try
            Try
                idt_e = CDate(txt_dte.Text)
                If CheckDate(idt_e, "日付") = False Then
                    txt_dte.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_dte.Focus()
                Exit Sub
            End Try
        End If

        ' Billing-date mode also keeps rows whose seikyu_dt is still NULL, so unbilled records
        ' appear in every range.
        If rb_seikyudt.Checked Then
            where_str1 = "and ( t_seikyu.seikyu_dt between '" & CDate(idt_s).ToString("yyyy/MM/dd") & _
                        "' and '" & CDate(idt_e).ToString("yyyy/MM/dd") & "' or " & _
                        "t_seikyu.seikyu_dt is NULL ) "
        Else
            ' Otherwise a record is listed when at least one Buy row linked by company, billing
            ' number and registration time has den_toroku_dt in the range.
            where_str1 = "and exists ( select * from Buy where ( Buy.den_toroku_dt between '" & CDate(idt_s).ToString("yyyy/MM/dd") & _
                        "' and '" & CDate(idt_e).ToString("yyyy/MM/dd") & "' ) "
            where_str1 = where_str1 & "and ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and ( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) "
        End If

        Dim conwk As String
        ' OleDb binds ? by position, so values are added to where_prm in the same order their
        ' placeholders appear after the company code.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                conwk = txt_con.Text
                If Not conwk = "" Then
                    where_str2 = "AND ( Customer.Customer_kana like ? ) "
                    where_prm.Add("%" & conwk & "%")
                End If
            Case EnumCustSearch.Name
                conwk = txt_con.Text
                If Not conwk = "" Then
                    where_str2 = "AND ( Customer.Customer_name like ? ) "
                    where_prm.Add("%" & conwk & "%")
                End If
            Case EnumCustSearch.Tel
                conwk = txt_con.Text
                If Not conwk = "" Then
                    ' Hyphens are stripped from both the stored numbers and the typed text; e.g.
                    ' "03-12" becomes the pattern "%0312%", matching "0312-5678". One value is
                    ' added for each of the three placeholders.
                    where_str2 = "AND ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    where_str2 = where_str2 & "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    where_str2 = where_str2 & "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( ?, '-', '' ) ) ) "
                    where_prm.Add("%" & conwk & "%")
                    where_prm.Add("%" & conwk & "%")
                    where_prm.Add("%" & conwk & "%")
                End If
        End Select

        ' Billing number is matched exactly, not as a pattern.
        If txt_no.Text <> "" Then
            where_str3 = where_str3 & " and ( t_seikyu.seikyu_no = ? ) "
            where_prm.Add(txt_no.Text)
        End If

        ' uriage_amount is the sum of Syohin_amount1 plus the sum of Soryo over all Buy rows of
        ' the record joined to v_syohin_detail; the outer isnull turns a NULL total, as when no
        ' detail rows exist, into 0.
        query_str1 = query_str1 & "SELECT t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, Customer.Customer_name, t_seikyu.seikyu_dt, " & vbCrLf
        query_str1 = query_str1 & "isnull(t_seikyu.nebiki_amount, 0) as nebiki_amount, t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, " & vbCrLf
        query_str1 = query_str1 & "isnull(	( SELECT SUM(v_syohin_detail.Syohin_amount1) FROM Buy, t_seikyu as s, v_syohin_detail " & vbCrLf
        query_str1 = query_str1 & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        query_str1 = query_str1 & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = v_syohin_detail.company_cd ) and " & vbCrLf
        query_str1 = query_str1 & "( Buy.Denno = v_syohin_detail.Denno ) and ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and " & vbCrLf
        query_str1 = query_str1 & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        query_str1 = query_str1 & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        query_str1 = query_str1 & "( SELECT SUM(isnull(v_syohin_detail.Soryo,0)) FROM Buy, t_seikyu as s, v_syohin_detail " & vbCrLf
        query_str1 = query_str1 & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        query_str1 = query_str1 & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = v_syohin_detail.company_cd ) and " & vbCrLf
        query_str1 = query_str1 & "( Buy.Denno = v_syohin_detail.Denno ) and ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and " & vbCrLf
        query_str1 = query_str1 & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        query_str1 = query_str1 & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) as uriage_amount, " & vbCrLf
        ' ukeukeno is the highest Buy.denno of the record when seikyu_print_flg is '1'; with flag
        ' '2' it is NULL and column 10 stays blank.
        query_str1 = query_str1 & "case seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbCrLf
        query_str1 = query_str1 & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        query_str1 = query_str1 & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) when '0' then (select max(Buy.denno) from Buy " & vbCrLf
        query_str1 = query_str1 & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        query_str1 = query_str1 & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt )) else null end ukeukeno " & vbCrLf
        ' LEFT OUTER JOIN keeps records whose customer row is missing; their name comes back NULL
        ' and column 3 is left empty.
        query_str1 = query_str1 & "FROM t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
        query_str1 = query_str1 & "WHERE ( t_seikyu.company_cd = ? ) and ( t_seikyu.seikyu_print_flg in ( '1', '2' ) ) " & vbCrLf
        query_str1 = query_str1 & where_str1 & vbCrLf
        query_str1 = query_str1 & where_str2 & vbCrLf
        query_str1 = query_str1 & where_str3 & vbCrLf
        query_str1 = query_str1 & "ORDER BY Customer.Customer_kana, t_seikyu.seikyu_no"

        cnn = New OleDbConnection

        ' When MSSSqlConnect fails the search ends before the grid is cleared.
        If Not MSSSqlConnect(cnn, True) Then Exit Sub '戻り値作業とログインチェック
        Try
        Using comm As New OleDbCommand

            comm.Connection = cnn
            cnn.Open()

            comm.CommandText = query_str1
            ' Company code goes first to match the first ? in the main WHERE; a Nothing company
            ' becomes an empty string.
            comm.Parameters.AddWithValue("@company_cd", If(ClsGloval.gs_company, ""))
            For Each prm_value As String In where_prm
                comm.Parameters.AddWithValue("@prm", prm_value)
            Next
            ' The grid is emptied and the shift anchor reset before reading, so an empty result
            ' leaves an empty grid.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            il_lastclickedrow = 0
            Me.Cursor = Cursors.WaitCursor

            Using reader As System.Data.OleDb.OleDbDataReader = comm.ExecuteReader
                Dim i As Integer = 0
                Dim l As Integer = 0
                ' Sort indicators are cleared because rows arrive in the query's kana and number
                ' order.
                If reader.HasRows Then
                    fp_list.SuspendLayout()
                    For l = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(l).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next l
                    Dim dtm As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    ' Rows are appended through the data model; column 0 and the column 2 button
                    ' are left at their defaults.
                    Do Until Not reader.Read

                        dtm.AddRows(i, 1)

                        ' A DBNull gives an empty string from ToString, which VB treats as equal
                        ' to Nothing, so a NULL billing date leaves the cell empty.
                        If reader("seikyu_dt").ToString <> Nothing Then dtm.SetValue(i, 1, reader("seikyu_dt"))
                        If BlankCheckValue(reader("Customer_name"), TypeS.Str) <> "" Then dtm.SetValue(i, 3, BlankCheckValue(reader("Customer_name"), TypeS.Str))
                        ' Billing number is shown zero-padded to six digits, e.g. 42 becomes
                        ' "000042"; the raw value goes to hidden column 11.
                        dtm.SetValue(i, 4, CLng(reader("seikyu_no")).ToString("000000"))
                        dtm.SetValue(i, 5, BlankCheckValue(reader("uriage_amount"), TypeS.Num))
                        dtm.SetValue(i, 6, BlankCheckValue(reader("nebiki_amount"), TypeS.Num))
                        ' Net amount is sales minus discount, e.g. 10000 - 500 = 9500; both
                        ' columns come from isnull in the SQL.
                        dtm.SetValue(i, 7, CDec(reader("uriage_amount")) - CDec(reader("nebiki_amount")))
                        dtm.SetValue(i, 8, BlankCheckValue(reader("nyukin_amount"), TypeS.Num))
                        If reader("nyukin_kakutei_flg").ToString = "1" Then
                            dtm.SetValue(i, 9, True)
                        Else
                            dtm.SetValue(i, 9, False)
                        End If
                        If reader("ukeukeno").ToString <> Nothing Then dtm.SetValue(i, 10, CLng(reader("ukeukeno")).ToString("000000"))
                        ' Columns 11 and 12 hold the key used by ue_update's WHERE clause, and
                        ' column 13 starts at 0 meaning unchanged.
                        dtm.SetValue(i, 11, reader("seikyu_no"))
                        dtm.SetValue(i, 12, reader("seikyu_reg_dt"))
                        dtm.SetValue(i, 13, 0)
                        i = i + 1
                    Loop

                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
            ' Runs even when the reader throws, so the connection is closed and the cursor
            ' restored.
            If cnn.State = ConnectionState.Open Then cnn.Close()
            cnn.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to save when the grid has no rows.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes the billing date of each flagged row in one transaction. Any bad date or failed
    ''' statement rolls back every row, keeps the flags and mod_flg, and ends the save.
    ''' </summary>
    Private Sub ue_update()
        Dim ln_i As Integer = 0
        Dim ls_sql As String = ""

        If ue_preupdate() = False Then Exit Sub

        Dim cnn As OleDbConnection = New OleDbConnection

        ' When MSSSqlConnect fails the save ends with nothing written.
        If Not MSSSqlConnect(cnn, True) Then Exit Sub '戻り値作業とログインチェック

        Try
            cnn.Open()
        Catch ex As Exception
            If cnn.State = ConnectionState.Open Then cnn.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        ' A single transaction covers all rows, so either every flagged date is saved or none is.
        Dim cm As OleDbTransaction = cnn.BeginTransaction

        Try

            Do While ln_i < fps_list.RowCount

                ' Only rows flagged 1 in column 13 are written; the rest are skipped.
                If fps_list.Cells(ln_i, 13).Value = 1 Then
                    Dim ll_seikyuno As Long = CLng(fps_list.Cells(ln_i, 11).Value), ld_seikyuregdt As Date = CDate(fps_list.Cells(ln_i, 12).Value)
                    Dim ldt_seikyudt As String

                    ' An empty date cell clears the stored date by passing Nothing as the
                    ' seikyu_dt value.
                    If fps_list.Cells(ln_i, 1).Value = Nothing Then
                        ldt_seikyudt = Nothing
                    Else
                        Try
                            ldt_seikyudt = CDate(fps_list.Cells(ln_i, 1).Value).ToString("yyyy/MM/dd")
                            ' A date before 1900/01/01 is refused; the grid scrolls to that row,
                            ' selects its date cell and the whole save is rolled back.
                            If (CDate(fps_list.Cells(ln_i, 1).Value) < Date.Parse("1900/01/01")) Then
                                MessageBox.Show(CStr(ln_i + 1) & "行目の請求日に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                                fp_list.SetViewportTopRow(0, ln_i)
                                fps_list.ActiveRowIndex = ln_i
                                fps_list.SetActiveCell(ln_i, 1)
                                cm.Rollback()
                                If cnn.State = ConnectionState.Open Then cnn.Close()
                                Exit Sub
                            End If
                        Catch ex As Exception
                            MessageBox.Show(CStr(ln_i + 1) & "行目の請求日に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                            fp_list.SetViewportTopRow(0, ln_i)
                            fps_list.ActiveRowIndex = ln_i
                            fps_list.SetActiveCell(ln_i, 1)
                            cm.Rollback()
                            If cnn.State = ConnectionState.Open Then cnn.Close()
                            Exit Sub
                        End Try
                    End If

                    ' Parallel arrays of parameter names and values, in the order of the ?
                    ' placeholders in ls_sql.
                    Dim str(4) As String
                    Dim prm(4) As String
                    Dim wl_i As Integer

                    For wl_i = 0 To str.GetUpperBound(0)
                        str(wl_i) = ""
                        prm(wl_i) = ""
                    Next

                    ls_sql = " Update t_seikyu Set seikyu_dt = ?, koshin_dt = ? "
                    ls_sql = ls_sql & "Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"

                    str(0) = "@seikyu_dt" : prm(0) = ldt_seikyudt
                    ' koshin_dt records the time of this save.
                    str(1) = "@koshin_dt" : prm(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    str(2) = "@company_cd" : prm(2) = ClsGloval.gs_company
                    str(3) = "@seikyu_no" : prm(3) = CStr(ll_seikyuno)
                    ' Registration time is sent with milliseconds so it matches the stored key
                    ' exactly.
                    str(4) = "@seikyu_reg_dt" : prm(4) = ld_seikyuregdt.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    ' A failed UPDATE rolls back all rows written so far in this save.
                    If ParmExecuteTranSaction(ls_sql, str, prm, cnn, cm, True) = False Then
                        cm.Rollback()
                        If cnn.State = ConnectionState.Open Then cnn.Close()
                        Exit Sub
                    End If
                End If

                ln_i = ln_i + 1
            Loop

            cm.Commit()
            ' Column 13 is reset to 0 for every row only after the commit, so a refused save keeps
            ' the rows flagged for the corrected one.
            For ln_i = 0 To fps_list.RowCount - 1
                fps_list.Cells(ln_i, 13).Value = 0
            Next
        Catch ex As Exception
            cm.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try

        cnn.Dispose()

        ' Reached only after a commit; clearing mod_flg stops the close prompt.
        mod_flg = False
        sWaitTime(1000, "保存しました")

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Enter is mapped to no grid action so fp_list_KeyDown alone decides where Enter moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim objInputMap As New FarPoint.Win.Spread.InputMap
        objInputMap = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        objInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Column 0 ticks a row and stamps idt_date into its date; column 2 opens the calendar for the
    ''' row.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                ' Shift-click ticks every row from the anchor to the clicked row inclusive, in
                ' either direction; e.g. anchor 2 and click 5 marks rows 2 to 5.
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    If (il_lastclickedrow > e.Row) Then
                        Dim i As Long
                        For i = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(CInt(i), 0).Value = True
                            fps_list.Cells(CInt(i), 1).Value = idt_date
                            fps_list.Cells(CInt(i), 13).Value = 1
                        Next i
                    Else
                        Dim i As Long
                        For i = il_lastclickedrow To e.Row
                            fps_list.Cells(CInt(i), 0).Value = True
                            fps_list.Cells(CInt(i), 1).Value = idt_date
                            fps_list.Cells(CInt(i), 13).Value = 1
                        Next i
                    End If
                    mod_flg = True
                Else
                    ' A plain click sets the date when the box ends ticked and clears it when
                    ' unticked; the row is flagged in both cases.
                    If CType(fps_list.Cells(e.Row, 0).Value, Boolean) = True Then
                        fps_list.Cells(e.Row, 1).Value = idt_date
                    Else
                        fps_list.Cells(e.Row, 1).Value = Nothing
                    End If
                    fps_list.Cells(e.Row, 13).Value = 1
                    mod_flg = True
                End If
                If (CType(fps_list.Cells(e.Row, 0).Value, Boolean) = True) Then
                    il_lastclickedrow = e.Row
                End If
            Case 2
                'カレンダー表示
                Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 1)
                Dim childfrm As Frm_Calendar = New Frm_Calendar()

                childfrm.Location = fp_list.PointToScreen(New Point(rect.X, CInt(rect.Y + fps_list.Rows.Default.Height)))
                ' An empty cell leaves the calendar without a preselected day.
                If fps_list.Cells(e.Row, 1).Value Is Nothing Then
                Else
                    childfrm.idt_selectDate = CType(fps_list.Cells(e.Row, 1).Value, Date)
                End If

                ' The picker is modeless, so the row is captured here and the picked day is
                ' written to e.Row even if the active row changes while the picker is open.
                Dim ln_calrow As Integer = e.Row
                AddHandler childfrm.Click_day, Sub(dt As Date) SetDateOfCalendarRow(dt, ln_calrow)
                childfrm.Show()
        End Select

    End Sub

    ''' <summary>
    ''' Writes a picked day into the grid's active row.
    ''' </summary>
    Private Sub SetDateOfCalendar(ByVal dt As Date)
        SetDateOfCalendarRow(dt, fps_list.ActiveRowIndex)
    End Sub

    ''' <summary>
    ''' Stores the day as yyyy/MM/dd text, makes it the date for later ticks, and flags the row for
    ''' saving.
    ''' </summary>
    Private Sub SetDateOfCalendarRow(ByVal dt As Date, ByVal row As Integer)
        fps_list.Cells(row, 1).Value = dt.ToString("yyyy/MM/dd")
        idt_date = dt
        mod_flg = True
        fps_list.Cells(row, 13).Value = 1
    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        ' A click keeps the active row on the clicked row.
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Only edits to the date column flag the row and raise mod_flg.
    ''' </summary>
    Private Sub fp_list_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        Select Case True
            Case e.Column = 1
                fps_list.Cells(e.Row, 13).Value = 1
                mod_flg = True
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves right through columns 0 to column_maxNo, then to column 0 of the next row; on
    ''' the last row's last column the cell stays put. When the new cell is locked the handler runs
    ''' again to move on.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        Dim ln_row As Integer
        Dim ln_column As Integer

        Select Case e.KeyData
            Case Keys.Enter
                ' Editing is ended before moving so the typed value is kept.
                fp_list.EditMode = False
                ln_row = fps_list.ActiveRowIndex
                ln_column = fps_list.ActiveColumnIndex

                If ln_row = fps_list.RowCount - 1 And ln_column = column_maxNo Then
                ElseIf ln_column = column_maxNo Then
                    ln_row = ln_row + 1
                    ln_column = 0
                Else
                    ln_column = ln_column + 1
                End If

                'カレント位置
                fps_list.SetActiveCell(ln_row, ln_column)

                If fps_list.Cells(ln_row, ln_column).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Detaches the editor's KeyDown handler added in fp_list_EditModeOn, so handlers do not pile
    ''' up across edits.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        Dim KeyEvent1 As System.Windows.Forms.KeyEventHandler = New KeyEventHandler(AddressOf fp_list_KeyDown)
        RemoveHandler fp_list.EditingControl.KeyDown, KeyEvent1

        Select Case fps_list.ActiveColumnIndex
            Case 1
                If fps_list.Cells(fps_list.ActiveRowIndex, 1).Value Is Nothing Then
                ElseIf fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = "0001/01/01" Then
                    fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = Nothing
                Else
                    idt_date = CDate(fps_list.Cells(fps_list.ActiveRowIndex, 1).Value)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' While a cell is being edited its editor gets Enter navigation too, and the date column has
    ''' the IME turned off.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        Dim KeyEvent1 As System.Windows.Forms.KeyEventHandler = New KeyEventHandler(AddressOf fp_list_KeyDown)
        AddHandler fp_list.EditingControl.KeyDown, KeyEvent1

        'IMEモード変更
        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 1
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Enter on any search-kind button moves to the search text.
    ''' </summary>
    Private Sub rb_kana_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_kana.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_name_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_tel_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_tel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter chain continues from the search text to the billing number and then to the search
    ''' button.
    ''' </summary>
    Private Sub txt_con_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_no.Select()
        End If
    End Sub

    Private Sub txt_no_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_no.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button losing its check too; only the newly checked one acts.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub
        RbDtChanged()
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub
        RbDtChanged()
    End Sub

    ''' <summary>
    ''' Month mode enables the year and month fields; free range mode enables the two date boxes
    ''' instead.
    ''' </summary>
    Private Sub RbDtChanged()
        If rb_dt1.Checked = True Then
            mtb_y.Enabled = True
            mtb_ms.Enabled = True
            mtb_me.Enabled = True
            txt_dts.Enabled = False
            txt_dte.Enabled = False
        Else
            mtb_y.Enabled = False
            mtb_ms.Enabled = False
            mtb_me.Enabled = False
            txt_dts.Enabled = True
            txt_dte.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each search-kind button sets SearchKbn before RbCheckedChanged, which reads it.
    ''' </summary>
    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub
        SearchKbn = EnumCustSearch.Kana
        RbCheckedChanged()
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub
        SearchKbn = EnumCustSearch.Name
        RbCheckedChanged()
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = False Then Exit Sub
        SearchKbn = EnumCustSearch.Tel
        RbCheckedChanged()
    End Sub

    ''' <summary>
    ''' Clears the old search text and picks the IME for the kind: half-width katakana for kana,
    ''' hiragana for name, off for phone.
    ''' </summary>
    Private Sub RbCheckedChanged()
        txt_con.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                txt_con.Select()
        End Select
    End Sub

#Region "Enterkey Push Control"
    ''' <summary>
    ''' Attached by InitialSetup to radio buttons, text boxes and masked boxes of the search area.
    ''' </summary>
    Private Sub conKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        '押されたキーが Enter か調べる
        If e.KeyChar = ControlChars.Cr Then
            'Enterキーを単なるTabキーのように使う
            'フォーム上の次のコントロールにフォーカスを移動する
            Dim result As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Dim l_StrActiveControlName As String

            ' The control is matched by type name, and its text is selected so typing replaces it.
            l_StrActiveControlName = Me.ActiveControl.GetType.Name
            Select Case l_StrActiveControlName
                Case "ExTextBox"

                    DirectCast(Me.ActiveControl, TextBox).SelectAll()

                Case "MaskedTextBox"

                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()

            End Select
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Attaches Enter handlers, fills default ranges and search kinds, and sets up the grid's
    ''' colours, date cells, locked and hidden columns; ue_query relies on all of this.
    ''' </summary>
    Private Sub InitialSetup()
        For Each cn As Object In Panel5.Controls
            Dim type As String = cn.GetType.Name
            Select Case type
                Case "RadioButton" : AddHandler DirectCast(cn, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each cn As Object In gb_hiduke.Controls
            Dim type As String = cn.GetType.Name
            Select Case type
                Case "RadioButton" : AddHandler DirectCast(cn, RadioButton).KeyPress, AddressOf conKeyPress
                Case "ExTextBox" : AddHandler DirectCast(cn, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox" : AddHandler DirectCast(cn, MaskedTextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' Without a season start in the shared settings fixed defaults are used; in both cases the
        ' end month is the current month and the free range ends today.
        If ClsGloval.gdt_season = Nothing Then
            mtb_y.Text = "2005"
            mtb_ms.Text = "04"
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = "2005/04/01"
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")
        End If
        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd")

        Dim searchflg As String = ""
        GetIniFile("TYUMONSYO", "searchflg", searchflg)
        ' An empty or missing ini value becomes "0", which falls to the kana search like any
        ' unknown value.
        If searchflg = "" Or searchflg = Nothing Then searchflg = "0"
        Select Case searchflg
            Case "1"
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
            Case "2"
                SearchKbn = EnumCustSearch.Name
                rb_name.Checked = True
            Case "3"
                SearchKbn = EnumCustSearch.Tel
                rb_tel.Checked = True
            Case Else
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
        End Select

        ' Setting "1" filters by Buy registration date, any other value by billing date.
        If ClsGloval.gs_seidt_kbn = "1" Then
            rb_ukedt.Checked = True
        Else
            rb_seikyudt.Checked = True
        End If

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        ' Date column cells use a date cell type defaulting to today.
        Dim dtc As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        dtc.DateDefault = Date.Today.Date
        fps_list.Columns(1).CellType = dtc

        ' Columns 3 to 10 are read-only, so users edit only the tick, date and calendar columns.
        For i As Integer = 3 To 10
            fps_list.Columns(i).Locked = True
        Next

        ' Key columns 11 and 12 and the change flag in column 13 are hidden.
        fps_list.Columns(11).Visible = False
        fps_list.Columns(12).Visible = False
        fps_list.Columns(13).Visible = False

    End Sub

    ''' <summary>
    ''' Ticks every row, stamps idt_date into each and flags them all for saving.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
            fps_list.Cells(i, 1).Value = idt_date
            fps_list.Cells(i, 13).Value = 1
        Next
        mod_flg = True
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Unticks every row and clears its date; all rows are flagged, so saving clears the billing
    ''' date of every listed record.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
            fps_list.Cells(i, 1).Value = Nothing
            fps_list.Cells(i, 13).Value = 1
        Next
        mod_flg = True
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Text that is not a date is ignored and the calendar opens without a preselected day.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim childfrm As Frm_Calendar = New Frm_Calendar()

        If txt_dts.Text = "" Then
        Else
            Try
                childfrm.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If
        ' The picker opens 20 pixels below the top of the start box; a picked day goes to
        ' setdate_s.
        childfrm.Location = txt_dts.PointToScreen(New System.Drawing.Point(0, 20))
        AddHandler childfrm.Click_day, AddressOf setdate_s
        childfrm.Show()
    End Sub

    Private Sub setdate_s(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as the start picker, but fills the end box.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim childfrm As Frm_Calendar = New Frm_Calendar()

        If txt_dte.Text = "" Then
        Else
            Try
                childfrm.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If
        childfrm.Location = txt_dte.PointToScreen(New System.Drawing.Point(0, 20))
        AddHandler childfrm.Click_day, AddressOf setdate_e
        childfrm.Show()
    End Sub

    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

End Class
