' Fills the header row of the order form (Uc_header1, whose Template is a buy) and resets its
' invoice state. ue_heder_load applies the optional columns, binds the dropdown lists inside one
' connection and transaction, and then calls ue_header_new. ue_header_setdata copies a cls.str_buy
' record into the header cells and keeps it in buy_. ue_delete_seikyu reads buy_ to delete the
' invoice and unlink it from Buy, then resets the screen and buy_ to match. Each list loader reads
' Uc_header1.Template, edits its combo cells and assigns the template back.
Imports cmn

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Loads the current company's payment methods and binds the same table to both the nyukin_name
    ''' and siharai_name combos. If the query fails, the method returns quietly and leaves the
    ''' existing lists as they were.
    ''' </summary>
    Private Sub ue_queryNyukinHoho(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        Dim strSQL As String = ""
        '支払方法一覧
        strSQL = " SELECT nyukin_cd, nyukin_name   "
        strSQL = strSQL & " FROM Nyukin "
        strSQL = strSQL & " WHERE ( Nyukin.company_cd = '" & ClsGloval.gs_company & "' ) "

        Dim tmpDS As New DataSet
        ' With no connection it uses MySqlSelect; otherwise it runs on the caller's con and tx, so
        ' it reads inside ue_heder_load's transaction.
        If con Is Nothing Then
            If MySqlSelect(strSQL, tmpDS, True) = False Then
                Exit Sub
            End If
        Else
            If MySqlSelectTransaction(strSQL, tmpDS, con, tx, True) = False Then
                Exit Sub
            End If
        End If

        Try
            Dim mtemp As buy = Uc_header1.Template
            mtemp.nyukin_name.DataSource = tmpDS.Tables(0)
            mtemp.nyukin_name.ListColumns.Clear()
            mtemp.nyukin_name.ListColumns.Add("nyukin_cd")
            mtemp.nyukin_name.ListColumns.Add("nyukin_name")
            mtemp.nyukin_name.ListColumns(0).DataPropertyName = "nyukin_cd"
            mtemp.nyukin_name.ListColumns(1).DataPropertyName = "nyukin_name"
            ' The zero-width code column hides nyukin_cd in the dropdown. The cell's value is the
            ' code (sub item 0) and its text is the name (sub item 1), which is why
            ' ue_header_setdata writes buy.nyukin_cd into this cell.
            mtemp.nyukin_name.ListColumns(0).Width = 0
            mtemp.nyukin_name.ListColumns(1).AutoWidth = True
            mtemp.nyukin_name.ValueSubItemIndex = 0
            mtemp.nyukin_name.TextSubItemIndex = 1

            mtemp.siharai_name.DataSource = tmpDS.Tables(0)
            mtemp.siharai_name.ListColumns.Clear()
            mtemp.siharai_name.ListColumns.Add("nyukin_cd")
            mtemp.siharai_name.ListColumns.Add("nyukin_name")
            mtemp.siharai_name.ListColumns(0).DataPropertyName = "nyukin_cd"
            mtemp.siharai_name.ListColumns(1).DataPropertyName = "nyukin_name"
            mtemp.siharai_name.ListColumns(0).Width = 0
            mtemp.siharai_name.ListColumns(1).AutoWidth = True
            mtemp.siharai_name.ValueSubItemIndex = 0
            mtemp.siharai_name.TextSubItemIndex = 1


            Uc_header1.Template = mtemp

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Billing customers are limited to rows with non_search_flg '0' and seikyu_flg '1', sorted by
    ''' kana, then name, then id.
    ''' </summary>
    Private Sub ue_querySeikyu(Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        Dim strSQL As String = ""

        '請求先一覧
        strSQL = " SELECT Customer_id, Customer_name   "
        strSQL = strSQL & " FROM Customer "
        strSQL = strSQL & "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer.non_search_flg = '0' and seikyu_flg = '1'"
        strSQL = strSQL & " ORDER BY Customer.Customer_kana, Customer.Customer_name, Customer.Customer_id"

        Dim tmpDS As New DataSet
        If con Is Nothing Then
            If MySqlSelect(strSQL, tmpDS, True) = False Then
                Exit Sub
            End If
        Else
            If MySqlSelectTransaction(strSQL, tmpDS, con, tx, True) = False Then
                Exit Sub
            End If
        End If

        Try
            Dim mtemp As buy = Uc_header1.Template
            mtemp.seikyu_cd.DataSource = tmpDS.Tables(0)
            mtemp.seikyu_cd.ListColumns.Clear()
            mtemp.seikyu_cd.ListColumns.Add("Customer_id")
            mtemp.seikyu_cd.ListColumns.Add("Customer_name")
            mtemp.seikyu_cd.ListColumns(0).DataPropertyName = "Customer_id"
            mtemp.seikyu_cd.ListColumns(1).DataPropertyName = "Customer_name"
            mtemp.seikyu_cd.ListColumns(0).AutoWidth = True
            mtemp.seikyu_cd.ListColumns(1).AutoWidth = True
            mtemp.seikyu_cd.ValueSubItemIndex = 0
            ' Value and text both use sub item 0, so the cell shows and stores Customer_id; the
            ' name appears only in the dropdown.
            mtemp.seikyu_cd.TextSubItemIndex = 0

            Uc_header1.Template = mtemp
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The payment-status list is built in memory, so it needs no connection. The integers 0 and 1
    ''' go into String columns and are stored as "0" and "1", the same codes ue_header_setdata
    ''' writes.
    ''' </summary>
    Private Sub ue_queryNyukinJokyo()
        '入金状況一覧
        Dim nyukinTable As New DataTable("LIST")
        nyukinTable.Columns.Add("code", GetType(String))
        nyukinTable.Columns.Add("name", GetType(String))

        nyukinTable.Rows.Add(0, "未入金")
        nyukinTable.Rows.Add(1, "入金済")


        Try
            Dim mtemp2 As buy = Uc_header1.Template
            mtemp2.nyukin_kakutei_flg.DataSource = nyukinTable
            mtemp2.nyukin_kakutei_flg.ListColumns.Clear()
            mtemp2.nyukin_kakutei_flg.ListColumns.Add("code")
            mtemp2.nyukin_kakutei_flg.ListColumns.Add("name")
            mtemp2.nyukin_kakutei_flg.ListColumns(0).DataPropertyName = "code"
            mtemp2.nyukin_kakutei_flg.ListColumns(1).DataPropertyName = "name"
            mtemp2.nyukin_kakutei_flg.ListColumns(0).Width = 0
            mtemp2.nyukin_kakutei_flg.ListColumns(1).Width = 149
            mtemp2.nyukin_kakutei_flg.ValueSubItemIndex = 0
            mtemp2.nyukin_kakutei_flg.TextSubItemIndex = 1
            Uc_header1.Template = mtemp2

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ue_heder_load()
        Dim buttonfont As New System.Drawing.Font("MS ゴシック", 12, FontStyle.Bold)
        Dim textfont As New System.Drawing.Font("MS ゴシック", 12, FontStyle.Regular)
        ' Balloon-tip styling: a bold 12pt caption over a regular 12pt body.
        mytipinfo.Delay = 5000
        mytipinfo.MaxWidth = 250
        mytipinfo.CaptionFont = buttonfont
        mytipinfo.TextFont = textfont
        mytipinfo.AutoClose = True

        '****************************************************************************************************************************************************************************
        '専用オプション　START
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim mtemp As buy = Uc_header1.Template
        '専用オプションが有効　dllの有無で確認
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\takara.dll") = True Then
            '代理依頼登録を使用可
            mtemp.customer_name.Enabled = True
            mtemp.customer_name.Selectable = True
        End If

        ' If dmf.dll sits beside the program, the separate siharai_name column is shown and the
        ' title is relabelled with a smaller 8pt font.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dmf.dll") = True Then
            mtemp.siharai_name.Visible = True
            mtemp.nyukin_title.Value = "入金/支払方法"
            mtemp.nyukin_title.Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 8, FontStyle.Regular)

        End If

        'テンプレート書き戻し
        Uc_header1.Template = mtemp
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '専用オプション　END
        '****************************************************************************************************************************************************************************

        Dim tmpcon As New OleDb.OleDbConnection
        ' If the connection cannot be prepared, the optional-column changes above stay in place,
        ' but no lists are bound and ue_header_new is not called.
        If MSSSqlConnect(tmpcon, True) = False Then
            tmpcon.Dispose()
            Exit Sub
        End If

        Dim tmptran As OleDb.OleDbTransaction
        Try
            tmpcon.Open()

        Catch ex As Exception
            ' After a failed Open, the code closes the connection if it is open and restores the
            ' cursor before showing the message.
            If tmpcon.State = ConnectionState.Open Then
                tmpcon.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            tmpcon.Dispose()
            Exit Sub
        End Try

        ' Every loader that takes a connection shares this one transaction; ue_queryNyukinJokyo
        ' and ue_Irai_keisyo receive none.
        tmptran = tmpcon.BeginTransaction

        Try
            '入金方法一覧
            ue_queryNyukinHoho(tmpcon, tmptran)
            '請求書先一覧
            ue_querySeikyu(tmpcon, tmptran)
            '入金状況一覧
            ue_queryNyukinJokyo()
            '依頼形状
            ue_Irai_keisyo()

            ' ue_header_new runs last, after all the dropdowns are bound, and inside the same
            ' transaction.
            ue_header_new(tmpcon, tmptran)

            tmptran.Commit()

        Catch ex As Exception
            ' Any exception the loaders do not catch themselves ends here: the transaction is
            ' rolled back and the method returns early. The loaders report binding errors with
            ' their own message box.
            tmptran.Rollback()
            MessageBox.Show(ex.Message)
            tmpcon.Dispose()
            Exit Sub

        Finally
            If tmpcon.State = ConnectionState.Open Then
                tmpcon.Close()
            End If
        End Try
        tmpcon.Dispose()
    End Sub

    ''' <summary>
    ''' Removes this order's invoice and resets billing and payment state on screen and in buy_.
    ''' Returns False when the connection or ParmExecuteTranSaction fails or the deletion raises an
    ''' error; the delete and the Buy update share one transaction, so then neither is kept.
    ''' </summary>
    Private Function ue_delete_seikyu() As Boolean
        ' Pushes any pending edit in the header into the cell values, so the seikyu_taisyo_flg
        ' read below is what the user just entered.
        GrapeCity.Win.MultiRow.EditingActions.CommitRow.Execute(Uc_header1)
        ' With no invoice number there is nothing to delete in the database, so only the screen
        ' and buy_ are reset.
        If IsNothing(buy_.seikyu_no) OrElse buy_.seikyu_no = "" Then
            ' If seikyu_taisyo_flg is "0", the order is marked paid ("1") today with the default
            ' method ClsGloval.gs_nyukin, and the print status is blanked. Any other value marks
            ' it 未印刷 and unpaid, and clears the payment date and method.
            If Uc_header1.GetValue(0, "seikyu_taisyo_flg") = "0" Then
                Uc_header1.SetValue(0, "seikyu_print_flg", "")
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
                buy_.nyukin_kakutei_flg = "1"
                Uc_header1.SetValue(0, "snyukindt", DateTime.Today.Date)
                Uc_header1.SetValue(0, "nyukin_name", ClsGloval.gs_nyukin)
                buy_.nyukin_cd = ClsGloval.gs_nyukin
            Else
                Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
                buy_.nyukin_kakutei_flg = "0"
                Uc_header1.SetValue(0, "snyukindt", Nothing)
                Uc_header1.SetValue(0, "nyukin_name", Nothing)
                buy_.nyukin_cd = Nothing
            End If
        Else
            ' Copies the on-screen flag into buy_ so the Buy update below writes it.
            buy_.seikyu_taisyo_flg = CStr(Uc_header1.GetValue(0, "seikyu_taisyo_flg"))
            Dim SEIKYU_NO As Long
            Dim SEIKYU_REG_DTM As String
            Dim strSQL As String = ""
            Dim con As New OleDb.OleDbConnection
            Dim tx As OleDb.OleDbTransaction
            Try
                ' CLng throws on a non-numeric number, which the Catch turns into False. For
                ' example, "000123" becomes 123 and is sent as "123".
                SEIKYU_NO = CLng(buy_.seikyu_no)
                SEIKYU_REG_DTM = buy_.seikyu_reg_dt
                Dim cols() As String = {"", "", ""}
                Dim data() As String = {"", "", ""}

                cols(0) = "@company_cd"
                data(0) = ClsGloval.gs_company
                cols(1) = "@seikyu_no"
                data(1) = SEIKYU_NO.ToString
                cols(2) = "@seikyu_reg_dt"
                data(2) = SEIKYU_REG_DTM

                ' OleDb binds ? markers by position, so the data array must follow the order of
                ' the WHERE columns; the @ names only label the values.
                strSQL = " Delete From t_seikyu Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
                If MSSSqlConnect(con, True) = False Then
                    Return False
                End If
                con.Open()
                tx = con.BeginTransaction
                ' If the delete fails, the transaction is rolled back and neither table changes.
                If ParmExecuteTranSaction(strSQL, cols, data, con, tx, True) = False Then
                    tx.Rollback()
                    Return False
                End If

                ' The new flag comes first, then company, invoice number and date, in the order of
                ' the ? markers. If() turns a Nothing flag into "".
                Dim updCols() As String = {"@seikyu_taisyo_flg", cols(0), cols(1), cols(2)}
                Dim updData() As String = {If(buy_.seikyu_taisyo_flg, ""), data(0), data(1), data(2)}
                ' The WHERE matches on the invoice key, so every Buy row linked to this invoice is
                ' unlinked and marked unprinted.
                strSQL = "UPDATE Buy SET seikyu_taisyo_flg = ?, seikyu_no = null, seikyu_reg_dt = null, seikyu_print_flg = '0', seikyu_print_dt = null " & vbCrLf
                strSQL = strSQL & "WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ?"
                If ParmExecuteTranSaction(strSQL, updCols, updData, con, tx, True) = False Then
                    tx.Rollback()
                    Return False
                End If
                ' The commit happens only after both statements succeed.
                tx.Commit()

                ' The screen and buy_ change only after the commit, so a failed deletion leaves
                ' the displayed state untouched.
                Uc_header1.SetValue(0, "seikyu_no", "")
                buy_.seikyu_no = Nothing
                buy_.seikyu_reg_dt = Nothing
                buy_.seikyu_print_flg = "0"
                buy_.seikyu_print_dt = Nothing

                ' This repeats the reset in the no-invoice branch, reading the flag committed at
                ' the start of the method.
                If Uc_header1.GetValue(0, "seikyu_taisyo_flg") = "0" Then
                    Uc_header1.SetValue(0, "seikyu_print_flg", "")
                    Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
                    buy_.nyukin_kakutei_flg = "1"
                    Uc_header1.SetValue(0, "snyukindt", DateTime.Today.Date)
                    Uc_header1.SetValue(0, "nyukin_name", ClsGloval.gs_nyukin)
                    buy_.nyukin_cd = ClsGloval.gs_nyukin
                Else
                    Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
                    Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
                    buy_.nyukin_kakutei_flg = "0"
                    Uc_header1.SetValue(0, "snyukindt", Nothing)
                    Uc_header1.SetValue(0, "nyukin_name", Nothing)
                    buy_.nyukin_cd = Nothing
                End If
                ' Refreshes which billing controls are enabled to match the cleared invoice.
                ue_seikyu_enableset()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return False
            Finally
                ' Disposes the connection on every path, including the early Return False exits
                ' inside the Try.
                con.Dispose()
            End Try

        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies a purchase record into the header cells, formatting codes and mapping flags to
    ''' display values. If con and tx are given, the customer lookups run in the caller's
    ''' transaction. The record is stored in buy_ only at the end.
    ''' </summary>
    Private Sub ue_header_setdata(ByVal buy As cls.str_buy, Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        'データセット
        If buy.Customer_id = Nothing Then
            Uc_header1.SetValue(0, "customer_id", Nothing)
        Else
            ' Pads to six digits: "42" becomes "000042", and longer ids stay unchanged.
            Uc_header1.SetValue(0, "customer_id", buy.Customer_id.PadLeft(6, "0"c))
        End If

        Uc_header1.SetValue(0, "customer_name", buy.Customer_name)
        Uc_header1.SetValue(0, "keisyo", buy.keisyo)
        Uc_header1.SetValue(0, "customer_name2", buy.Customer_name2)
        ' Strips full- and half-width long-vowel marks used as hyphens, so "123ー4567" becomes
        ' "1234567"; a Nothing zip becomes "".
        Uc_header1.SetValue(0, "customer_zip", If(buy.Customer_zip, "").Replace("ー", "").Replace("ｰ", ""))
        Uc_header1.SetValue(0, "customer_add1", buy.Customer_add1)
        Uc_header1.SetValue(0, "customer_add2", buy.Customer_add2)
        Uc_header1.SetValue(0, "customer_add3", buy.Customer_add3)
        Uc_header1.SetValue(0, "customer_fax", buy.Customer_fax)
        Uc_header1.SetValue(0, "customer_keitai", buy.Customer_keitai)
        Uc_header1.SetValue(0, "customer_tel", buy.Customer_tel)
        Uc_header1.SetValue(0, "biko", buy.biko)
        ' Only "0" clears the checkbox; any other value, including Nothing, checks it.
        If buy.tyui_flg = "0" Then
            Uc_header1.SetValue(0, "tyui_flg", False)
        Else
            Uc_header1.SetValue(0, "tyui_flg", True)
        End If

        ' For VB strings, <> Nothing also treats "" as Nothing, so an empty id skips the lookup.
        If buy.Customer_id <> Nothing Then
            Dim cls_cust As New cls.Cls_customer
            '取得データ表示
            If con Is Nothing Then
                ' The balloon is shown only when the customer is found.
                If cls_cust.SearchKeyCustomer(CLng(buy.Customer_id), ClsGloval.gs_company) = True Then
                    '注意事項がある場合はバルーン表示
                    header_showballoontip(cls_cust)
                End If
            Else
                If cls_cust.SearchKeyCustomer(CLng(buy.Customer_id), ClsGloval.gs_company, con, tx) = True Then
                    '注意事項がある場合はバルーン表示
                    header_showballoontip(cls_cust)
                End If
            End If
            cls_cust.Dispose()
        End If

        ' This branch tests Customer_id, not seikyu_cd. Convert.ToInt64 strips the padding, so
        ' "000042" is passed to ue_seikyu_querycust as "42".
        If buy.Customer_id = Nothing Then
            Uc_header1.SetValue(0, "seikyu_cd", Nothing)
        Else
            Uc_header1.SetValue(0, "seikyu_cd", buy.seikyu_cd.PadLeft(6, "0"c))
            If con Is Nothing Then
                ue_seikyu_querycust(CStr(System.Convert.ToInt64(buy.seikyu_cd)))
            Else
                ue_seikyu_querycust(CStr(System.Convert.ToInt64(buy.seikyu_cd)), con, tx)
            End If
        End If
        Uc_header1.SetValue(0, "seikyu_taisyo_flg", buy.seikyu_taisyo_flg)

        ' The cell is set only when a number exists; a Nothing number leaves the cell's current
        ' value.
        If buy.seikyu_no Is Nothing Then
        Else
            Uc_header1.SetValue(0, "seikyu_no", buy.seikyu_no.PadLeft(6, "0"c))
        End If

        ' The print-flag codes map to labels: 0 unprinted, 1 printed from order entry, 2 printed
        ' from invoice printing, and anything else blank.
        Select Case buy.seikyu_print_flg
            Case "0"
                Uc_header1.SetValue(0, "seikyu_print_flg", "未印刷")
            Case "1"
                Uc_header1.SetValue(0, "seikyu_print_flg", "注文受付登録より印刷")
            Case "2"
                Uc_header1.SetValue(0, "seikyu_print_flg", "請求書印刷より印刷")
            Case Else
                Uc_header1.SetValue(0, "seikyu_print_flg", "")
        End Select

        ' Overrides the label above, so the print status is blank whenever seikyu_taisyo_flg is
        ' "0".
        If buy.seikyu_taisyo_flg = "0" Then
            Uc_header1.SetValue(0, "seikyu_print_flg", "")
        End If


        ' Only "0" and "1" are passed through, matching the codes in the list ue_queryNyukinJokyo
        ' builds; anything else clears the cell.
        Select Case buy.nyukin_kakutei_flg
            Case "0"
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "0")
            Case "1"
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", "1")
            Case Else
                Uc_header1.SetValue(0, "nyukin_kakutei_flg", Nothing)
        End Select

        If buy.snyukindt <> "" Then
            Uc_header1.SetValue(0, "snyukindt", buy.snyukindt)
        Else
            Uc_header1.SetValue(0, "snyukindt", Nothing)
        End If

        ' The cell takes the code, and its combo displays the matching name.
        If buy.nyukin_cd <> "" Then
            Uc_header1.SetValue(0, "nyukin_name", buy.nyukin_cd)
        Else
            Uc_header1.SetValue(0, "nyukin_name", Nothing)
        End If

        ' ue_delete_seikyu later reads buy_, so this assignment comes after the cells are filled
        ' and before the enable logic below.
        buy_ = buy
        Call uc_header1_seikyucheck(CLng(buy_.seikyu_taisyo_flg), buy_.seikyu_print_flg, buy_.nyukin_kakutei_flg)
        ue_seikyu_enableset()
    End Sub

End Class
