' Splits chosen detail rows off the order on screen into a new order, and holds helpers for
' parameterised commands and the su1_flg column. ue_check_div first saves and checks the invoice
' and payment flags, then lets the user pick rows in FrmLookupdiv. Inside one transaction it
' creates the new header, an invoice when needed and the total, copies the order's mail rows, and
' moves the rows. ue_row_div deletes each chosen row from the old order through ue_div_row,
' inserts it under the new header, and then drops it from the form's lists and grid. ue_exec_param
' binds values by position to ? markers and turns any error into a message and False.
Imports cls
Imports cmn.cmnModule
Imports cmn.calcCommon
Imports cmn.modMSSSql
Imports cmn.ExDB
Imports hassou.ClsGloval
Imports System.Data.OleDb

Partial Public Class frm_uketuke
    ''' <summary>
    ''' Recomputes su1_flg for each detail row of one order on the caller's connection and
    ''' transaction. The query sums syohin_su1 per row from v_syohin_detail, ignoring the 998 and
    ''' 9998 product IDs, and uses 0 when nothing matches. A sum of exactly 1 sets the flag to '1'
    ''' and any other sum sets it to '0'. For example, sums of 1, 2 and 0 give flags 1, 0 and 0.
    ''' </summary>
    Private Function updatesu1flg(ByRef buy As str_buy, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean
        Dim strsql As String = ""
        Dim ds As New DataSet
        strsql = "select buy_detail.denno, buy_detail.den_toroku_dt, buy_detail.row_no, " & vbCrLf
        strsql = strsql & "isnull((select sum(d.syohin_su1) from v_syohin_detail as d " & vbCrLf
        strsql = strsql & "where buy_detail.company_cd = d.company_cd and buy_detail.denno = d.denno and " & vbCrLf
        strsql = strsql & "buy_detail.den_toroku_dt = d.den_toroku_dt and buy_detail.row_no = d.row_no and " & vbCrLf
        strsql = strsql & "d.syohin_id1 not in ('998', '9998')), 0) as suryo " & vbCrLf
        strsql = strsql & "from buy_detail where buy_detail.company_cd = ? and " & vbCrLf
        strsql = strsql & "buy_detail.denno = ? and buy_detail.den_toroku_dt = ? " & vbCrLf
        strsql = strsql & "order by buy_detail.sort_no"

        Try
            Using cmd As New OleDbCommand(strsql, con, tx)
                ' Values are added in the order of the three ? markers. Nothing is sent as DBNull,
                ' which becomes SQL NULL.
                For Each v As Object In New Object() {buy.company_cd, buy.Denno, buy.den_toroku_dt}
                    cmd.Parameters.AddWithValue("?", If(v, DBNull.Value))
                Next
                Using da As New OleDbDataAdapter(cmd)
                    da.Fill(ds)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Dim su1flg As String = "0"
        For Each r As DataRow In ds.Tables(0).Rows
            If Convert.ToDecimal(BlankCheckValue(r("suryo"), TypeS.Num)) = 1 Then
                su1flg = "1"
            Else
                su1flg = "0"
            End If

            ' The flag is written into the SQL text, but here it can only be '0' or '1'. The keys
            ' stay parameters.
            strsql = "update buy_detail set su1_flg = '" & su1flg & "' where company_cd = ? and " & vbCrLf
            strsql = strsql & "denno = ? and den_toroku_dt = ? and " & vbCrLf
            strsql = strsql & "row_no = ?"

            ' The first failed update returns False. Updates already run remain on tx, and the
            ' caller decides whether to commit or roll back.
            If ue_exec_param(strsql, con, tx, buy.company_cd, buy.Denno, buy.den_toroku_dt, r("row_no")) = False Then
                Return False
            End If

        Next

        Return True
    End Function
    ''' <summary>
    ''' Runs one non-query command on the given connection and transaction, which may be Nothing.
    ''' OLE DB parameters are positional, so values must follow the order of the ? markers, and a
    ''' Nothing value is sent as DBNull. Any exception is shown to the user and returned as False,
    ''' so callers only check the result.
    ''' </summary>
    Private Function ue_exec_param(ByVal sql As String, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction, ByVal ParamArray values() As Object) As Boolean
        Try
            Using cmd As New OleDbCommand(sql, con, tx)
                For Each v As Object In values
                    cmd.Parameters.AddWithValue("?", If(v, DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function
    Private Sub cb_div_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_div.Click
        ' The result is discarded here because ue_check_div shows its own messages.
        ue_check_div()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Saves first, then refuses the split if an invoice was printed or a payment was recorded. The
    ''' user picks rows, then one transaction creates the new order with its invoice and total,
    ''' copies the mail and moves the rows. Afterwards it re-queries and saves again.
    ''' </summary>
    Private Function ue_check_div() As Boolean

        ' The split goes ahead only when the save succeeds. The detail totals are read from
        ' gettotal after that save.
        If ue_save() = False Then
            Return False
        End If

        Dim buydetail() As str_buydetail = gettotal()

        
        '更新している場合は抜ける
        '6/12追加 請求印刷されているかのチェック
        If buy_.seikyu_taisyo_flg = "1" And buy_.seikyu_print_flg <> "0" Then
            Dim dret As DialogResult = MessageBox.Show("すでに請求書印刷を行っているため、" & _
                           "注文書を分けることはできません。", "確認")

            Return False
        End If


        '6/12修正
        If buy_.seikyu_taisyo_flg = "0" And buy_.nyukin_kakutei_flg <> "0" Then
            Dim dret As DialogResult = MessageBox.Show("すでに入金処理がされているため、" & _
                           "注文書を分けることはできません。", "確認")

            Return False
        End If

        Dim frmdiv As New FrmLookupdiv()
        frmdiv.is_buy_detail = buydetail
        frmdiv.ShowDialog()

        ' When ib_rtc is False, the dialog is disposed and True is returned with no database work
        ' done.
        If frmdiv.ib_rtc = False Then
            frmdiv.Dispose()
            Return True
        End If


        '画面から取得
        ue_header_getdata()

        '分割用に値設定する
        Dim newbuy As New str_buy
        Dim newbuydetail(0) As str_buydetail


        ' newbuy takes buy_ and then gets a new date, entry_kbn "1" and the current company. Denno
        ' is cleared here, yet later statements use newbuy.Denno as the new order's number, so
        ' CreateTyumonHeader has to fill it.
        newbuy = buy_
        newbuy.den_toroku_dt = idt_dt.ToString("yyyy/MM/dd")
        newbuy.entry_kbn = "1"
        newbuy.Denno = Nothing
        newbuy.company_cd = ClsGloval.gs_company


        Dim cn As New System.Data.OleDb.OleDbConnection
        Dim tx As System.Data.OleDb.OleDbTransaction

        If MSSSqlConnect(cn, True) = False Then
            Return False
        End If

        Try
            cn.Open()

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        'BeginTransaction()メソッドを呼び出してトランザクションを開始する
        tx = cn.BeginTransaction()


        Try

            'データ登録
            Dim cls As New cls_Tyumon
            Dim denh_add As str_buy_add = Nothing

            If cls.CreateTyumonHeader(newbuy, cn, tx, denh_add) = False Then
                cls.Dispose()
                Return False
            End If

            '請求のナンバーがない場合は取得
            Dim seikyuno As Long

            ' An invoice is created only when seikyu_taisyo_flg is not '1' and seikyu_no is blank
            ' or all zeros. Because Replace("0", "") empties "000", that value counts as no
            ' number, while "100" does not.
            If BlankCheckValue(newbuy.seikyu_taisyo_flg, TypeS.Str).ToString <> "1" And _
            BlankCheckValue(newbuy.seikyu_no, TypeS.Str).ToString.Replace("0", "") = "" Then

                ' seikyuno is passed to f_get_denno. Its value then goes to CreateSeikyu and is
                ' stored on newbuy as the invoice number.
                If f_get_denno("se", "se", "請求書番号", seikyuno, newbuy.company_cd, "2", cn, tx) = False Then
                    Return False
                End If

                If cls.CreateSeikyu(seikyuno, newbuy.den_toroku_dt, newbuy.seikyu_cd, newbuy.Customer_nyukin, newbuy.company_cd, cn, tx) = False Then
                    MsgBox("請求データの作成に失敗しました。")
                    Return False
                End If
                newbuy.seikyu_print_flg = "1"
                newbuy.seikyu_reg_dt = newbuy.den_toroku_dt
                newbuy.seikyu_no = seikyuno.ToString

                Dim strsql As String = ""
                ' The print flag is set to 1 while seikyu_print_dt is reset to null. The row is
                ' located by the new order's company, number and date.
                strsql = "update buy set seikyu_taisyo_flg = ?, seikyu_no = ?, seikyu_reg_dt = ?, seikyu_print_flg = ?, seikyu_print_dt = null " & vbCrLf
                strsql = strsql & "where company_cd = ? and denno = ? and den_toroku_dt = ?"

                If ue_exec_param(strsql, cn, tx, newbuy.seikyu_taisyo_flg, newbuy.seikyu_no, newbuy.seikyu_reg_dt, newbuy.seikyu_print_flg, _
                                 newbuy.company_cd, newbuy.Denno, newbuy.den_toroku_dt) = False Then
                    MsgBox("受付ヘッダーの請求更新に失敗しました。")
                    Return False
                End If

            End If


            '請求書分割の時に何も動作しないのを修正（8/24）
            Dim total As Long = BlankCheckValue(Uc_detail1.ColumnFooters.Item(0).Cells("sum_total").Value, TypeS.Num)

            '合計を更新する
            If cls.seikyu_update(newbuy, total, cn, tx) = False Then
                cls.Dispose()
                Return False
            End If

            '20160820mail
            '**メール**
            Dim mailsql As String = "insert into [maildata]" & vbCrLf
            mailsql = mailsql & "([fromadd] ,[replyadd]  ,[toadd]  ,[subject] ,[sendtime]" & vbCrLf
            mailsql = mailsql & ",[body]    ,[mailid]    ,[impflg]  ,[company_cd]   ,[denno]" & vbCrLf
            mailsql = mailsql & ",[den_toroku_dt]  ,[checkflg]  ,[mailfilter]  ,[errmsg]" & vbCrLf
            mailsql = mailsql & ",[importdt]       ,[report_id] ,[hyoji_flg])" & vbCrLf
            mailsql = mailsql & " select [fromadd] ,[replyadd]  ,[toadd]  ,'【" & il_no.ToString & "の注文分割により自動作成】 : ' + [subject] ,[sendtime]" & vbCrLf
            mailsql = mailsql & ",[body]    ,[mailid]    ,[impflg]  ,[company_cd]   ,?" & vbCrLf
            mailsql = mailsql & ",[den_toroku_dt]  ,[checkflg]  ,[mailfilter]  ,[errmsg]" & vbCrLf
            mailsql = mailsql & ",[importdt]       ,[report_id] ,[hyoji_flg] from maildata  " & vbCrLf
            mailsql = mailsql & "where company_cd = ? and " & vbCrLf
            mailsql = mailsql & "denno = ? and " & vbCrLf
            mailsql = mailsql & "den_toroku_dt = ? " & vbCrLf


            ' On failure the transaction is rolled back and the connection closed before False is
            ' returned.
            If ue_exec_param(mailsql, cn, tx, newbuy.Denno, ClsGloval.gs_company, Convert.ToInt64(txt_no.Text), txt_uke_dt.Text) = False Then
                tx.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                Return False
            End If

            '最後にメインを切り出した明細をもとに戻す
            If ue_row_div(frmdiv.il_drow, newbuy, newbuydetail, cn, tx) = False Then
                tx.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                Return False
            End If

            tx.Commit()


            
        Catch ex As Exception
            ' Any exception in the block rolls back every write made under tx and shows the
            ' message.
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            frmdiv.Dispose()
            'リソースを解放する
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

        cn.Dispose()

        '再検索
        ue_query(il_no, CType(txt_uke_dt.Text, DateTime), ClsGloval.gs_company, 0)

        ue_save()

        ' After a split, the registration date and its button are locked.
        txt_uke_dt.Enabled = False
        cb_ukedt.Enabled = False

        MessageBox.Show(newbuy.Denno + "で登録しました。")
        Return True

    End Function

    ''' <summary>
    ''' Moves the rows at the 1-based grid positions in delrow to the order in buy.
    ''' ue_detail_getdata reads each row at position minus one. Each row is then deleted from its
    ''' old order, inserted under buy together with its breakdown, and finally removed from the
    ''' form's lists and grid. The first failed delete or insert returns False, and the caller rolls
    ''' back.
    ''' </summary>
    Public Function ue_row_div(ByVal delrow() As Long, ByVal buy As str_buy, ByRef buydetail() As str_buydetail, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean

        '分割明細より小さい明細を消す

        '行分の配列を作る
        ReDim buydetail(delrow.Length)


        Dim buydetailsave As New List(Of str_buydetail)

        ' Every chosen row is read from the screen before anything is deleted or removed, so the
        ' positions still match the grid while reading.
        For Each delerowtmp As Long In delrow
            Dim btmp As New cls.str_buydetail

            ue_detail_getdata(btmp, delerowtmp - 1)


            buydetailsave.Add(btmp)
        Next


        Dim strrowno As Long = 1


        For Each b As cls.str_buydetail In buydetailsave


            If ue_div_row(b, con, tx) = False Then
                Return False
            End If

            '明細をインサート
            Dim cls As New cls_Tyumon
            Dim buy_add As str_buydetail_add = Nothing

            ' The breakdown b.utiwake is written only after the detail insert succeeded.
            If cls.CreateTyumonDetail(buy, b, con, tx, buy_add) = True Then
                '内訳
                cls.CreateUtiwake(b, b.utiwake, con, tx)
            Else
                cls.Dispose()
                Return False
            End If

            cls.Dispose()

        Next

        '後は消せ

        For Each delrowtmp As Long In delrow
            ' Each list is checked against its own count. For example, position 5 in a list of 3
            ' removes nothing from that list.
            If buydetail_.Count - 1 >= delrowtmp - 1 Then
                buydetail_.RemoveAt(delrowtmp - 1)
            End If
            If utiwakedata1_.Count - 1 >= delrowtmp - 1 Then
                utiwakedata1_.RemoveAt(delrowtmp - 1)
            End If
            If utiwakedata2_.Count - 1 >= delrowtmp - 1 Then
                utiwakedata2_.RemoveAt(delrowtmp - 1)
            End If
            If utiwakedata3_.Count - 1 >= delrowtmp - 1 Then
                utiwakedata3_.RemoveAt(delrowtmp - 1)
            End If
            If Uc_detail1.Rows.Count - 1 >= delrowtmp - 1 Then
                Uc_detail1.Rows.RemoveAt(delrowtmp - 1)
            End If
        Next


        Return True
    End Function
    ''' <summary>
    ''' Deletes one detail row on the caller's transaction. The row is matched by the company, order
    ''' number, date and row number carried in b.
    ''' </summary>
    Public Function ue_div_row(ByVal b As str_buydetail, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean
        Dim sql As String = ""

        sql = "DELETE FROM buy_detail Where company_cd = ? and denno = ? and den_toroku_dt = ? and row_no = ?"

        If ue_exec_param(sql, con, tx, b.company_cd, b.Denno, b.den_toroku_dt, b.row_no) = False Then
            Return False
        End If

        Return True
    End Function


End Class
