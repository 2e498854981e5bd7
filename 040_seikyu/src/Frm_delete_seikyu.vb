''' <summary>
''' Lists billing records for the logged-in company in a spread grid, filtered by a date range, a
''' customer condition and an optional billing number, and lets the user tick rows and delete them
''' while their purchase records are released. Load runs InitialSetup and then ue_query, and the
''' search button reruns ue_query. ue_delete asks ue_preupdate for confirmation, runs four
''' statements per ticked row inside one transaction, and then requeries. The button in column 4
''' stages that row through CreateSeikyu and opens Frm_seikyu_meisai modally. Hidden columns 12 to
''' 14 carry the keys and amount that those paths read back, and mod_flg records checkbox edits so
''' that closing can offer the delete.
''' </summary>
Public Class Frm_delete_seikyu
    Implements cls.If_plugin

    ''' <summary>
    ''' Last column index used by the Enter navigation in fp_list_KeyDown. Nothing shown assigns it,
    ''' so at 0 each Enter press moves to column 0 of the next row.
    ''' </summary>
    Dim column_maxNo As Integer = 0
    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied to the grid selection, together with
    ''' the back color below.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Set by any column-0 click and by the tick-all and untick-all buttons, and cleared only after
    ''' a committed delete. FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Dim mod_flg As Boolean = False
    ''' <summary>
    ''' Decides which customer columns ue_query matches against txt_con. InitialSetup sets it from
    ''' the ini file, and the three radio handlers change it afterwards.
    ''' </summary>
    Dim SearchKbn As EnumCustSearch = EnumCustSearch.Kana   '検索区分 1～3
    ''' <summary>
    ''' ue_query writes both dates before building its SQL, and the column-4 handler hands them to
    ''' the detail form, so that form sees the range of the most recent search.
    ''' </summary>
    Private idt_s As Date   '開始請求日付
    Private idt_e As Date   '終了請求日付
    ''' <summary>
    ''' Anchor row for shift-click range ticking in column 0. Each requery resets it to 0.
    ''' </summary>
    Private il_lastclickedrow As Long = 0     'クリックを行った行の配列

    ''' <summary>
    ''' Only edits to the checkboxes set mod_flg. Answering Yes runs ue_delete, which asks again
    ''' through ue_preupdate. The close is never cancelled, so the form closes whatever the answer.
    ''' </summary>
    Private Sub Frm_delete_seikyu_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg = True Then
            Dim ret As DialogResult

            ret = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            Select Case ret
                Case DialogResult.Yes
                    Call ue_delete()
            End Select
        End If
    End Sub

    Private Sub Frm_delete_seikyu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' InitialSetup must run before ue_query, because the query reads the date boxes, the
        ' search mode and the date-kind radio buttons that InitialSetup fills.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized
        Call InitialSetup()
        Call ue_query()
    End Sub


#Region "If_Plugin"
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Hands back the shared settings object that SetValue stored.
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType throws InvalidCastException if the host passes an object of another type.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
#End Region

    ''' <summary>
    ''' Turns the inputs into idt_s and idt_e, builds WHERE fragments with positional parameters,
    ''' and loads the result into the grid. A date error exits before the grid is cleared, so the
    ''' previous list stays on screen.
    ''' </summary>
    Private Sub ue_query()
        Dim w_rec As New DataSet
        Dim ssql As String = ""
        Dim sseikyu As String = ""
        Dim scust As String = ""
        Dim whitespace As String = ""
        Dim sseikyuno As String = ""
        Dim custParams As New List(Of String)

        '集計期間（開始日）
        If rb_dt1.Checked = True Then
            Try
                ' In month mode the start is the first day of month mtb_ms, and the end comes from
                ' the first day of month mtb_me. Both months use the year in mtb_y, except that an
                ' end month before the start month is taken from the following year.
                idt_s = Date.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
                If cmn.calcCommon.CheckDate(idt_s, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
            ' Example: year 2024, start month 10 and end month 03 give idt_s 2024/10/01 and dt_me
            ' 2024/03/01. Because dt_me is before idt_s, it moves to 2025/03/01. Equal months stay
            ' in the same year. idt_e is whatever GetMatujitu writes from dt_me.
            Try
                Dim dt_me As Date = Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < idt_s Then dt_me = dt_me.AddYears(1)
                cmn.calcCommon.GetMatujitu(dt_me, idt_e)
                If cmn.calcCommon.CheckDate(idt_e, "日付") = False Then
                    mtb_y.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Exit Sub
            End Try
        Else
            ' In range mode, CDate parses the text boxes with the current culture. A parse error
            ' or a failed CheckDate puts focus on the offending box and stops the search.
            Try
                idt_s = CDate(txt_dts.Text)
                If cmn.calcCommon.CheckDate(idt_s, "日付") = False Then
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
                If cmn.calcCommon.CheckDate(idt_e, "日付") = False Then
                    txt_dte.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_dte.Focus()
                Exit Sub
            End Try
        End If

        '請求日付
        If rb_seikyudt.Checked = True Then
            ' Billing rows with a NULL seikyu_dt pass this filter whatever the range. The dates
            ' are written into the statement as yyyy/MM/dd literals, and BETWEEN includes both
            ' ends.
            sseikyu = "and ( t_seikyu.seikyu_dt between '" & idt_s.ToString("yyyy/MM/dd") _
                & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' or t_seikyu.seikyu_dt is NULL ) "
        Else
            ' In the other date mode, a billing record qualifies when at least one Buy row linked
            ' by the three-part key (company_cd, seikyu_no, seikyu_reg_dt) has den_toroku_dt in
            ' the range.
            sseikyu = "and exists ( select * from Buy where ( Buy.den_toroku_dt between '" _
                        & idt_s.ToString("yyyy/MM/dd") & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' ) "
            sseikyu = sseikyu & "and ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) " _
                        & "and ( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) "
        End If

        '入金日付検索指定時、入金日付指定
        If rb_nyukin.Checked = True Then
            ' This is an assignment, not a concatenation, so in payment mode the date filter built
            ' above is replaced. A record matches when its own nyukin_dt, or any t_nyukin row with
            ' the same three-part key, falls in the range.
            sseikyu = "and ( ( t_seikyu.nyukin_dt between '" & idt_s.ToString("yyyy/MM/dd") _
                & "' and '" & idt_e.ToString("yyyy/MM/dd") & "' ) " & vbCrLf
            sseikyu = sseikyu & "or exists (SELECT * FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
            sseikyu = sseikyu & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt AND " & vbCrLf
            sseikyu = sseikyu & "t_nyukin.nyukin_dt BETWEEN '" & idt_s.ToString("yyyy/MM/dd") & "' AND '" & idt_e.ToString("yyyy/MM/dd") & "') ) " & vbCrLf
        End If

        '顧客
        Select Case SearchKbn
            ' Each case appends '?' placeholders and pushes one value per placeholder onto
            ' custParams in the same order, because OleDb binds parameters by position, not by
            ' name. The input is wrapped in % for a contains match, and empty input adds no
            ' clause.
            Case EnumCustSearch.Kana           '**** カナ
                whitespace = txt_con.Text
                If whitespace <> "" Then
                    scust = "AND ( Customer.Customer_kana like ?) "
                    custParams.Add("%" & whitespace & "%")
                End If
            Case EnumCustSearch.Name           '**** お客様名
                whitespace = txt_con.Text
                If whitespace <> "" Then
                    scust = "AND ( ( Customer.Customer_name like ?) " _
                                    & "OR ( Customer.Customer_name2 like ?) ) "
                    custParams.Add("%" & whitespace & "%")
                    custParams.Add("%" & whitespace & "%")
                End If
            Case EnumCustSearch.Tel            '**** 電話番号
                whitespace = txt_con.Text
                If whitespace <> "" Then
                    ' Hyphens are stripped from both the stored numbers and the pattern. Input
                    ' "090-12" becomes pattern "%090-12%", which REPLACE turns into "%09012%", so
                    ' it matches a stored "090-1234-5678" read as "09012345678".
                    scust = "AND ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    scust = scust & "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    scust = scust & "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( ?, '-', '' ) ) ) "
                    custParams.Add("%" & whitespace & "%")
                    custParams.Add("%" & whitespace & "%")
                    custParams.Add("%" & whitespace & "%")
                End If
        End Select

        '請求№
        If txt_no.Text <> "" Then
            ' Only the placeholder goes in here. Its value is bound after the customer values,
            ' matching its place at the end of the WHERE clause.
            sseikyuno = sseikyuno & " and ( t_seikyu.seikyu_no = ? ) "
        End If

        ' uriage_amount adds two correlated sums over the buy_detail lines reached through Buy by
        ' the three-part key: the three product amounts and the Soryo amounts. Both are inside one
        ' isnull, so a record with no detail lines yields 0 rather than NULL.
        ssql = "SELECT t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, Customer.Customer_name, " & vbCrLf
        ssql = ssql & "Customer.Customer_tel, Customer.Customer_add1, t_seikyu.seikyu_dt, " & vbCrLf
        ssql = ssql & "isnull(t_seikyu.nebiki_amount, 0) as nebiki_amount, t_seikyu.nyukin_amount, t_seikyu.nyukin_kakutei_flg, " & vbCrLf
        ssql = ssql & "isnull(" & vbTab & "( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ssql = ssql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ssql = ssql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        ssql = ssql & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and" & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ssql = ssql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ssql = ssql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) as uriage_amount, " & vbCrLf
        ' Only flags '1' and '0' get the highest linked Buy.denno, and other flags give NULL. The
        ' WHERE clause admits only '1' and '2', so flag '2' rows show no number.
        ssql = ssql & "case seikyu_print_flg when '1' then (select max(Buy.denno) from Buy " & vbCrLf
        ssql = ssql & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt ) ) when '0' then (select max(Buy.denno) from Buy " & vbCrLf
        ssql = ssql & "where ( t_seikyu.company_cd = Buy.company_cd ) and ( t_seikyu.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( t_seikyu.seikyu_reg_dt = Buy.seikyu_reg_dt )) else null end ukeukeno, " & vbCrLf
        ' Tax is computed only when tax_kbn is '0', and is 0 otherwise. The value passed to
        ' dbo.hasusyori together with hasusyori_kbn is (products + shipping - discount) *
        ' tax_rates. For example, 10000 + 500 - 1000 at a rate of 0.1 passes 950.
        ssql = ssql & "CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, " & vbCrLf
        ssql = ssql & "(CAST(ISNULL((SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ssql = ssql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ssql = ssql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) ,0) AS numeric(15, 3)) + " & vbCrLf
        ssql = ssql & "CAST(ISNULL((SELECT SUM(buy_detail.Soryo) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ssql = ssql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ssql = ssql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )),0) AS numeric(15, 3)) - " & vbCrLf
        ssql = ssql & "CAST(ISNULL( t_seikyu.nebiki_amount, 0 ) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END as tax, " & vbCrLf
        ' nebikimae_amount repeats the uriage_amount sum. It lands in hidden column 14 and is what
        ' CreateSeikyu copies as seikyu_amount.
        ssql = ssql & "isnull( ( SELECT SUM(isnull(buy_detail.Syohin_amount1,0) + isnull( buy_detail.Syohin_amount2, 0) + isnull(buy_detail.Syohin_amount3,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_no = Buy.seikyu_no ) and ( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and " & vbCrLf
        ssql = ssql & "( Buy.company_cd = buy_detail.company_cd ) and ( Buy.Denno = buy_detail.Denno ) and " & vbCrLf
        ssql = ssql & "( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and ( s.company_cd = t_seikyu.company_cd ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_no = t_seikyu.seikyu_no ) and ( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) + " & vbCrLf
        ssql = ssql & "( SELECT SUM(isnull(buy_detail.Soryo,0)) FROM Buy, t_seikyu as s, buy_detail " & vbCrLf
        ssql = ssql & "WHERE ( s.company_cd = Buy.company_cd ) and ( s.seikyu_no = Buy.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = Buy.seikyu_reg_dt ) and ( Buy.company_cd = buy_detail.company_cd ) and " & vbCrLf
        ssql = ssql & "( Buy.Denno = buy_detail.Denno ) and ( Buy.den_toroku_dt = buy_detail.den_toroku_dt ) and " & vbCrLf
        ssql = ssql & "( s.company_cd = t_seikyu.company_cd ) and ( s.seikyu_no = t_seikyu.seikyu_no ) and " & vbCrLf
        ssql = ssql & "( s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ) ) , 0 ) as nebikimae_amount " & vbCrLf
        ' The LEFT OUTER JOIN keeps billing records that have no matching customer, and they show
        ' blank customer columns. The order puts kana first and billing number second.
        ssql = ssql & "FROM t_seikyu LEFT OUTER JOIN Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
        ssql = ssql & "WHERE ( t_seikyu.company_cd = ? ) and ( t_seikyu.seikyu_print_flg in ( '1', '2' ) ) " & vbCrLf
        ssql = ssql & sseikyu & vbCrLf
        ssql = ssql & scust & vbCrLf
        ssql = ssql & sseikyuno & vbCrLf
        ssql = ssql & "ORDER BY Customer.Customer_kana, t_seikyu.seikyu_no"

        Dim _con As New OleDb.OleDbConnection
        ' If the connection helper returns False, the method exits before the grid is touched.
        If cmn.modMSSSql.MSSSqlConnect(_con, True) = False Then Exit Sub

        Try
        Using _com As New OleDb.OleDbCommand()
            _com.Connection = _con
            _con.Open()
            _com.CommandText = ssql
            ' The binding order is company, then the customer values, then the billing number.
            ' This matches the order of the '?' marks in the assembled text: WHERE company, scust,
            ' sseikyuno.
            _com.Parameters.AddWithValue("@company_cd", If(ClsGloval.gs_company, ""))
            For Each custParam As String In custParams
                _com.Parameters.AddWithValue("@cust", custParam)
            Next
            If sseikyuno <> "" Then
                _com.Parameters.AddWithValue("@seikyu_no", txt_no.Text)
            End If

            ' The grid is emptied only once the connection exists, and it is emptied before
            ' reading, so the rows always reflect this query alone.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            il_lastclickedrow = 0
            Me.Cursor = Cursors.WaitCursor
            Using _dr As OleDb.OleDbDataReader = _com.ExecuteReader

                Dim iListCount As Integer = 0
                ' With no rows the grid stays empty and layout is never suspended. SuspendLayout
                ' and ResumeLayout are both inside this branch.
                If _dr.HasRows Then
                    fp_list.SuspendLayout()

                    Dim i As Integer = 0
                    ' Sort indicators are cleared because rows arrive in the SQL ORDER BY order,
                    ' not in any column sort.
                    For i = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    'データ行数設定を行う
                    Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel = _
                         CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    ' One model row is added per record. Columns 1 to 3 hold the customer, 4 the
                    ' number button, 5 the billing date, 6 to 9 the sales, discount, billed and
                    ' paid amounts, 10 the payment-confirmed tick, and 11 the receipt number.
                    ' Column 8 is uriage - nebiki + tax.
                    While _dr.Read
                        model.AddRows(iListCount, 1)
                        'お客様名
                        If BlankCheckValue(_dr("Customer_name"), TypeS.Str) <> "" Then
                            model.SetValue(iListCount, 1, BlankCheckValue(_dr("Customer_name"), TypeS.Str))
                        End If

                        If BlankCheckValue(_dr("Customer_tel"), TypeS.Str) <> "" Then
                            model.SetValue(iListCount, 2, BlankCheckValue(_dr("Customer_tel"), TypeS.Str))
                        End If

                        If BlankCheckValue(_dr("Customer_add1"), TypeS.Str) <> "" Then
                            model.SetValue(iListCount, 3, BlankCheckValue(_dr("Customer_add1"), TypeS.Str))
                        End If
                        '請求№
                        Dim btnCell4 As New FarPoint.Win.Spread.CellType.ButtonCellType()
                        ' The billing number is zero-padded to six digits on both the button
                        ' caption and the cell value, so 42 shows as 000042.
                        btnCell4.Text = CLng(_dr("seikyu_no")).ToString("000000")
                        btnCell4.ShadowSize = 3
                        fps_list.Cells(iListCount, 4).CellType = btnCell4
                        model.SetValue(iListCount, 4, CLng(_dr("seikyu_no")).ToString("000000"))
                        '請求日
                        If _dr("seikyu_dt").ToString <> Nothing Then
                            model.SetValue(iListCount, 5, _dr("seikyu_dt"))
                        End If

                        '販売額
                        model.SetValue(iListCount, 6, BlankCheckValue(_dr("uriage_amount"), TypeS.Num))
                        '値引額
                        model.SetValue(iListCount, 7, BlankCheckValue(_dr("nebiki_amount"), TypeS.Num))
                        '請求額
                        model.SetValue(iListCount, 8, CDec(_dr("uriage_amount")) - CDec(_dr("nebiki_amount")) + CDec(_dr("tax")))
                        '入金額
                        model.SetValue(iListCount, 9, BlankCheckValue(_dr("nyukin_amount"), TypeS.Num))
                        '入金確定
                        If _dr("nyukin_kakutei_flg").ToString = "1" Then
                            ' Only the value "1" ticks column 10. Any other value, including null,
                            ' clears it.
                            model.SetValue(iListCount, 10, True)
                        Else
                            model.SetValue(iListCount, 10, False)
                        End If
                        '受付番号
                        If _dr("ukeukeno").ToString <> Nothing Then
                            ' Null receipt numbers leave column 11 empty. Other values are
                            ' zero-padded to six digits like the billing number.
                            model.SetValue(iListCount, 11, CLng(_dr("ukeukeno")).ToString("000000"))
                        End If
                        '請求№DB
                        model.SetValue(iListCount, 12, _dr("seikyu_no"))
                        '請求登録日
                        model.SetValue(iListCount, 13, _dr("seikyu_reg_dt"))
                        '値引き前請求金額
                        model.SetValue(iListCount, 14, BlankCheckValue(_dr("nebikimae_amount"), TypeS.Num))

                        ' iListCount is both the next row index and the number of rows loaded.
                        iListCount += 1
                    End While
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
            ' The Finally runs on success and on error. Exceptions are not caught here, so they
            ' reach the caller after the connection closes and the cursor is restored.
            If _con.State = ConnectionState.Open Then _con.Close()
            _con.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the grid is empty or the user answers No, and No is the default button.
    ''' Only the row count is checked, so with rows present but none ticked the dialog still appears
    ''' and the delete loop then changes nothing.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Dim ret As DialogResult
        ret = MessageBox.Show("選択されている請求データを削除します。よろしいですか？", _
                              "削除の確認", _
                              MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Question, _
                              MessageBoxDefaultButton.Button2)

        Select Case ret
            Case DialogResult.No
                Return False
        End Select

        Return True
    End Function


    ''' <summary>
    ''' For each ticked row, the order of statements matters. The detail reset joins through Buy on
    ''' seikyu_no, so it must run before the Buy update clears seikyu_no. Buy rows already deleted
    ''' in step two no longer join, so their detail lines are not reset.
    ''' </summary>
    Private Sub ue_delete()
        Dim rowcount As Integer = 0
        Dim sSql As String = ""

        If ue_preupdate() = False Then Exit Sub
        Dim _con As New OleDb.OleDbConnection
        ' A failed connect exits before the cursor changes.
        If cmn.modMSSSql.MSSSqlConnect(_con, True) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        'トランザクションの制御に入る
        Try
            _con.Open()
        Catch ex As Exception
            If _con.State = ConnectionState.Open Then _con.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        ' One transaction spans every ticked row, so a failure on any row rolls back the deletions
        ' of all earlier rows.
        Dim tran As OleDb.OleDbTransaction = _con.BeginTransaction()
        Try
            Do While (rowcount < fps_list.RowCount)
                ' An unset checkbox cell gives Nothing, which CBool turns into False, so untouched
                ' rows are skipped.
                If CBool(fps_list.Cells(rowcount, 0).Value) = True Then
                    ' The keys come from hidden columns 12 and 13, not from the padded text shown
                    ' in column 4.
                    Dim seikyuno As Long = CLng(fps_list.Cells(rowcount, 12).Value)
                    Dim regdt As Date = CDate(fps_list.Cells(rowcount, 13).Value)
                    'パラメータ設定
                    Dim myparaA() As String = {"", "", ""}
                    Dim myparaV() As String = {"", "", ""}
                    myparaA(0) = "@company_cd"
                    myparaV(0) = ClsGloval.gs_company
                    myparaA(1) = "@seikyu_no"
                    myparaV(1) = seikyuno.ToString
                    myparaA(2) = "@seikyu_reg_dt"
                    ' The registration date is sent with milliseconds, for example 2024/05/10
                    ' 13:45:07.123, so the equality test on seikyu_reg_dt compares the full stored
                    ' value. The same three values serve all four statements.
                    myparaV(2) = regdt.ToString("yyyy/MM/dd HH:mm:ss.fff")

                    '請求データ削除
                    sSql = " Delete From t_seikyu " & _
                           "Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
                    ' On a False result the Exit Sub still passes through the Finally below, which
                    ' closes and disposes the connection and restores the cursor.
                    If ParmExecuteTranSaction(sSql, myparaA, myparaV, _con, tran, True) = False Then
                        'Rollback
                        tran.Rollback()
                        If _con.State = ConnectionState.Open Then _con.Close()
                        Exit Sub
                    End If
                    '請求データ（内訳）削除
                    sSql = "delete From Buy "
                    ' Only Buy rows with seikyu_origin_kbn '1' are deleted. The rest stay and are
                    ' unlinked by the last statement.
                    sSql = sSql & " Where buy.company_cd = ? And buy.seikyu_no = ? and " & vbCrLf
                    sSql = sSql & "buy.seikyu_reg_dt =? and  seikyu_origin_kbn = '1' "
                    If ParmExecuteTranSaction(sSql, myparaA, myparaV, _con, tran, True) = False Then
                        'Rollback
                        tran.Rollback()
                        If _con.State = ConnectionState.Open Then _con.Close()
                        Exit Sub
                    End If

                    '伝票明細転送日付リセット
                    sSql = "UPDATE Buy_detail SET seikyu_sort = null, seikyu_o_dt = null From buy " & vbCrLf
                    sSql = sSql & "WHERE buy.company_cd = buy_detail.company_cd and "
                    sSql = sSql & " buy.denno = buy_detail.denno and buy.den_toroku_dt = buy_detail.den_toroku_dt and "
                    sSql = sSql & " buy.company_cd = ? AND buy.seikyu_no = ? AND buy.seikyu_reg_dt = ?"
                    If ParmExecuteTranSaction(sSql, myparaA, myparaV, _con, tran, True) = False Then
                        'Rollback
                        tran.Rollback()
                        If _con.State = ConnectionState.Open Then _con.Close()
                        Exit Sub
                    End If
                    '伝票請求日付リセット
                    sSql = "UPDATE Buy SET seikyu_no = null, seikyu_reg_dt = null, seikyu_print_flg = '0', seikyu_print_dt = null " & vbCrLf
                    sSql = sSql & "WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ?"
                    If ParmExecuteTranSaction(sSql, myparaA, myparaV, _con, tran, True) = False Then
                        'Rollback
                        tran.Rollback()
                        If _con.State = ConnectionState.Open Then _con.Close()
                        Exit Sub
                    End If

                End If
                rowcount = rowcount + 1
            Loop
            ' Commit happens once, after every ticked row has succeeded.
            tran.Commit()
        Catch ex As Exception
            ' After the rollback and message, Exit Sub skips the requery, so the grid still shows
            ' the pre-delete rows.
            tran.Rollback()                         'Rollback
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If _con.State = ConnectionState.Open Then _con.Close()
            _con.Dispose()
            Me.Cursor = Cursors.Default
        End Try

        _con.Dispose()
        Me.Cursor = Cursors.Default
        ' Reached only after a commit. Clearing the flag stops FormClosing from prompting again,
        ' and the requery drops the deleted rows from view.
        mod_flg = False
        sWaitTime(1000, "削除しました")
        Call ue_query()
    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        ' Closing raises FormClosing, which may still run ue_delete.
        Me.Close()

    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        Call ue_delete()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    ''' <summary>
    ''' Maps Enter to no action while focus is inside the spread, so fp_list_KeyDown alone decides
    ''' where Enter moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim indexMap As New FarPoint.Win.Spread.InputMap
        indexMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        indexMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' With Shift held, a column-0 click ticks every row from the anchor to the clicked row
    ''' inclusive, in either direction. An anchor of 2 and a click on 5 tick rows 2 to 5, and a
    ''' click on 0 ticks rows 2 down to 0. The anchor moves only when the clicked row ends up
    ''' ticked.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column
            Case 0                  '選択
                'シフトキーが押されているか確認する
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim iifrom As Long
                    Dim iito As Long
                    Dim ii As Long
                    If il_lastclickedrow > e.Row Then
                        iifrom = il_lastclickedrow
                        iito = e.Row
                        For ii = iifrom To iito Step -1
                            fps_list.Cells(CInt(ii), 0).Value = True
                        Next ii
                    Else
                        iifrom = il_lastclickedrow
                        iito = e.Row
                        For ii = iifrom To iito
                            fps_list.Cells(CInt(ii), 0).Value = True
                        Next ii
                    End If
                End If
                ' Set for any column-0 click, whether it ticks or unticks.
                mod_flg = True
                'クリックされた行を記憶する
                If CBool(fps_list.Cells(e.Row, 0).Value) = True Then il_lastclickedrow = e.Row
            ' The keys are read before staging. If CreateSeikyu refuses or fails, no form opens
            ' and no requery happens.
            Case 4                  '請求№
                Dim ll_seikyuno As Long = CLng(fps_list.Cells(e.Row, 12).Value)
                Dim ld_regdt As Date = CDate(fps_list.Cells(e.Row, 13).Value)
                If CreateSeikyu(e.Row) = False Then
                    Exit Sub
                End If
                Dim frm As New Frm_seikyu_meisai
                frm.w_title = "請求書印刷"
                frm.ParentFrm = EnumParentFrm.SeikyuSyokai
                '請求日と受付日の抽出区分設定
                If rb_seikyudt.Checked = True Then
                    frm.DtKbn = EnumDtKbn.Seikyu
                Else
                    frm.DtKbn = EnumDtKbn.Uketuke
                End If
                frm.idt_s = Me.idt_s
                frm.idt_e = Me.idt_e
                frm.il_seikyuno = ll_seikyuno
                ' Passes through the same millisecond format used by the delete and staging
                ' statements.
                frm.idt_regdt = CDate(ld_regdt.ToString("yyyy/MM/dd HH:mm:ss.fff"))
                frm.ShowDialog()
                frm.Dispose()

                ' The requery after the modal form closes shows any changes made there.
                Call ue_query()
        End Select


    End Sub

    ''' <summary>
    ''' Refuses when temp_seikyu already holds any row, and the message asks the user to finish
    ''' printing elsewhere or clear the temporary data. Otherwise it copies the chosen t_seikyu row
    ''' into temp_seikyu, with seikyu_amount taken from hidden column 14.
    ''' </summary>
    Private Function CreateSeikyu(ByVal row As Long) As Boolean
        Dim sSql As String = ""
        Dim myDs As New DataSet
        Dim ikensu As Integer = 0

        sSql = "SELECT Count(*) as kensu FRom temp_seikyu"
        If MySqlSelect(sSql, myDs, True) = False Then
            Return False
        End If
        If myDs.Tables(0).Rows.Count > 0 Then
            For Each myTable As DataRow In myDs.Tables(0).Rows
                ' A null count leaves ikensu at 0, which lets staging proceed.
                If myTable("kensu").ToString <> Nothing Then
                    ikensu = CInt(myTable("kensu"))
                End If
            Next
        End If

        If ikensu > 0 Then
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" & vbCrLf & _
                            "請求書印刷処理を終了してから実行してください。" & vbCrLf & _
                            "別な端末で実行をしておらず、請求書印刷ができない場合は、" & vbCrLf & _
                            "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" & vbCrLf & _
                            "再度、請求書印刷を行ってください。")
            Return False
        End If

        Dim _con As New OleDb.OleDbConnection
        If cmn.modMSSSql.MSSSqlConnect(_con, True) = False Then Return False

        'トランザクションの制御に入る
        Try
            _con.Open()
        Catch ex As Exception
            If _con.State = ConnectionState.Open Then _con.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' A single INSERT runs in its own transaction, so a failed insert leaves temp_seikyu
        ' unchanged.
        Dim tran As OleDb.OleDbTransaction = _con.BeginTransaction()

        Try
            Dim seikyuno As Long = CLng(fps_list.Cells(CInt(row), 12).Value)
            Dim regdt As Date = CDate(fps_list.Cells(CInt(row), 13).Value)
            Dim amount As Decimal = CDec(fps_list.Cells(CInt(row), 14).Value)

            '値引前請求額の移し変え（本来は支払方法×出荷分のみだが、当面全部請求額を入れてしまう）
            '仮請求データに登録    
            sSql = "INSERT INTO temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbCrLf
            sSql = sSql & "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
            sSql = sSql & "SELECT company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, nebiki_amount, " & vbCrLf
            ' The amount and keys are written into the statement text. The registration date uses
            ' the millisecond format so the equality matches the stored key.
            sSql = sSql & "biko1, biko2, biko3, " & amount.ToString & ", tax_rates, tax_kbn, hasusyori_kbn, biko4 " & vbCrLf
            sSql = sSql & "From t_seikyu Where company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
            sSql = sSql & "and seikyu_no = " & seikyuno.ToString & " and seikyu_reg_dt = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"

            If MySqlInsertTransaction(sSql, _con, tran, True) = False Then
                tran.Rollback()
                If _con.State = ConnectionState.Open Then _con.Close()
                Return False
            End If

            tran.Commit()
        Catch ex As Exception
            tran.Rollback()                         'Rollback
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' The Finally closes on every path, but the Dispose below is reached only on success.
            If _con.State = ConnectionState.Open Then _con.Close()
        End Try
        _con.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Clicks on row or column headers are ignored. Any other click only moves the active row.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Enter moves one cell right and wraps to column 0 of the next row. On the last row it stops
    ''' at column 0. If the target cell is locked, the handler calls itself with the same key to
    ''' move again. Column 0 is never locked, so the recursion ends there.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case System.Windows.Forms.Keys.Enter
                fp_list.EditMode = False

                Dim tmpRow As Integer
                Dim tmpCol As Integer
                Dim MaxRow As Integer

                tmpRow = fps_list.ActiveRowIndex
                tmpCol = fps_list.ActiveColumnIndex
                MaxRow = fps_list.RowCount - 1

                ' With column_maxNo at 0, the first condition holds only on the last row and the
                ' second on every other row, so tmpCol always becomes 0.
                If tmpRow = MaxRow And tmpCol >= column_maxNo Then
                    tmpCol = column_maxNo
                ElseIf tmpCol >= column_maxNo Then
                    tmpRow += 1
                    tmpCol = 0
                Else
                    tmpCol += 1
                End If

                fps_list.SetActiveCell(tmpRow, tmpCol)
                If fps_list.Cells(tmpRow, tmpCol).Locked = True Then
                    Call Me.fp_list_KeyDown(sender, e)
                End If
        End Select

    End Sub

    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        ' Removing the handler when editing ends keeps the next EditModeOn from adding a second
        ' subscription.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        ' Routes Enter pressed inside the cell editor to the same navigation code.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' Enter on any of the three customer-kind radios moves to the search text box.
    ''' </summary>
    Private Sub rb_kana_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb_kana.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_tel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb_tel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub txt_con_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_con.KeyDown
        ' Enter moves from the text box to the number box, and from there to the search button.
        If e.KeyCode = Keys.Enter Then
            txt_no.Select()
        End If
    End Sub

    Private Sub txt_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_no.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_dt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_dt1.CheckedChanged
        ' CheckedChanged fires for the radio being cleared as well as the one being set, so only
        ' the newly checked button acts.
        If CType(sender, RadioButton).Checked = True Then RbDtChanged()
    End Sub

    Private Sub rb_dt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_dt2.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then RbDtChanged()
    End Sub

    ''' <summary>
    ''' Enables either the year and month boxes or the two date text boxes. ue_query reads the same
    ''' rb_dt1 state to choose which set it parses.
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
    Private Sub rb_kana_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_kana.CheckedChanged
        ' SearchKbn is set before RbCheckedChanged, which depends on it.
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub
    ''' <summary>
    ''' Clears the text so a value typed for one search kind is not reused for another. The IME mode
    ''' is set to suit the kind: half-width katakana, hiragana, or disabled for phone numbers.
    ''' </summary>
    Private Sub RbCheckedChanged()
        txt_con.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Disable
                txt_con.Select()
        End Select
    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Enterキーの処理をTabキーの処理に置き換える
        If e.KeyChar = ChrW(Keys.Return) Then
            ' Moves forward in tab order among tab-stop controls, nested ones included, wrapping
            ' at the end. The type-name match then selects all text in the new control so typing
            ' replaces it.
            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Wires Enter-as-Tab on the date and radio controls, fills default dates, restores the search
    ''' kind and the date kind, and styles and locks the grid.
    ''' </summary>
    Private Sub InitialSetup()
        Dim c As Object
        Dim myType As String

        'ラジオボタン
        For Each c In Panel5.Controls
            myType = c.GetType.Name
            Select Case myType
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        '日付関係
        For Each c In gb_hiduke.Controls
            myType = c.GetType.Name
            Select Case myType
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(c, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next


        ' A Date compared with Nothing tests for the default value. An unset season falls back to
        ' fixed defaults. The end month and end date always come from today.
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
        ' A value of "1" to "3" selects the search kind, and an empty or other value falls back to
        ' kana. Setting Checked can raise the CheckedChanged handlers, which also clear txt_con.
        GetIniFile("TYUMONSYO", "searchflg", searchflg)
        If searchflg = "" Or searchflg = Nothing Then
            searchflg = "0"
        End If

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

        ' "1" selects the rb_ukedt date mode, and any other value selects billing date.
        If ClsGloval.gs_seidt_kbn = "1" Then
            rb_ukedt.Checked = True
        Else
            rb_seikyudt.Checked = True
        End If

        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        'fp_list spread 設定
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'エンターキー処理を無効
        EnterKeyOff()

        '各列読み取り専用
        Dim i As Integer
        ' Columns 1 to 11 are locked, then column 4 is unlocked so its button still responds.
        ' Column 0 stays editable for ticking, and columns 12 to 14 are hidden data columns.
        For i = 1 To 11
            fps_list.Columns(i).Locked = True
        Next i


        '請求№
        fps_list.Columns(4).Locked = False

        '非表示項目
        '請求№ＤＢ
        fps_list.Columns(12).Visible = False
        '請求登録日付
        fps_list.Columns(13).Visible = False
        '値引き前金額
        fps_list.Columns(14).Visible = False

    End Sub


    ''' <summary>
    ''' Ticks every row and marks the list as changed.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        Dim i As Integer

        fp_list.SuspendLayout()
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
        Next i

        mod_flg = True
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        Dim i As Integer

        fp_list.SuspendLayout()
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
        Next i

        ' Unticking also sets mod_flg, so closing still prompts even when nothing is ticked.
        mod_flg = True
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_calendar_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click
        ' A new calendar opens modelessly under the box on each click. It preselects the current
        ' text when that parses, and silently ignores text that does not parse.
        Dim wFrm As New cmn.Frm_Calendar
        If txt_dts.Text = "" Then
        Else
            Try
                wFrm.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If

        wFrm.Location = txt_dts.PointToScreen(New Point(0, 20))
        ' Click_day writes the chosen date back as yyyy/MM/dd.
        AddHandler wFrm.Click_day, AddressOf setdate_s
        wFrm.Show()
    End Sub

    Private Sub setdate_s(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click
        ' Same as the start-date calendar, but bound to txt_dte and setdate_e.
        Dim wFrm As New cmn.Frm_Calendar
        If txt_dte.Text = "" Then
        Else
            Try
                wFrm.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If

        wFrm.Location = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler wFrm.Click_day, AddressOf setdate_e
        wFrm.Show()
    End Sub

    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub


End Class
