' Manages detail edits for a billing record shown in the fps_list grid. It deletes one row, copies
' remarks, discount and billing date through a temp table into t_seikyu, creates order records for
' rows that lack one, and writes edited rows back to buy_detail or buy_detail_utiwake. Grid
' columns act as the shared row model: columns 4 and 6–10 hold product and amount data, 18–23 the
' order key and 15 the shipped flag. The helper functions take the caller's open connection and
' transaction and return False on failure, so the caller decides whether to roll back. The
' form-level values gs_company, gb_svr, seikyuno, seikyuregdt, seikyu_cd and dtkbn choose the
' company, temp table, bill and date column.
Imports season
Imports cls
Imports cmn
Imports cmn.cmnModule
Imports Mod_variable

Partial Public Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    '削除
    Private Sub cb_row_del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_row_del.Click
        ' An active row index below zero means no row is selected, so there is nothing to delete.
        If fps_list.ActiveRowIndex < 0 Then Exit Sub
        Dim RC As Long = fps_list.ActiveRowIndex

        ' A "1" in column 15 marks the row as shipped. Such rows are refused before the prompt or
        ' any database work.
        If fps_list.Cells(RC, 15).Value = "1" Then
            MessageBox.Show("この行は発送済みのため削除できません。")
            Exit Sub
        End If
        ' The default button is No (Button2), so pressing Enter cancels the delete.
        If (MessageBox.Show("現在の行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Pending edits go through ue_update first. If it reports failure, the delete stops before
        ' a connection is opened.
        If ue_update(False) = False Then Exit Sub

        Dim con As New OleDb.OleDbConnection
        ' MSSSqlConnect only prepares con. It is opened in the next step so that an open failure
        ' gets its own message.
        If MSSSqlConnect(con, True) = False Then Exit Sub
        Dim tx As OleDb.OleDbTransaction
        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then con.Close()
            Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        ' The delete runs inside one transaction, so the statements issued by ue_delete_row commit
        ' or roll back together.
        tx = con.BeginTransaction
        Try


            Dim Denno As String = ""
            Dim den_toroku_dt As String = ""
            Dim row_no As String = ""
            Dim company_cd As String = ""
            Dim Kbn As String = ""
            Dim seq As String = ""
            Dim Jyutyu_bi As String = ""
            ' The row key comes from columns 18–23. An empty key cell makes Value.ToString throw,
            ' which lands in the Catch below that rolls back and shows the exception message.
            Denno = fps_list.Cells(RC, 18).Value.ToString
            den_toroku_dt = fps_list.Cells(RC, 19).Value.ToString
            row_no = fps_list.Cells(RC, 20).Value.ToString
            company_cd = gs_company
            ' Kbn is trimmed here, as in ue_detail_Update, which also compares against
            ' rtrim(ltrim(kbn)) in SQL.
            Kbn = fps_list.Cells(RC, 22).Value.ToString.Trim
            seq = fps_list.Cells(RC, 23).Value.ToString()
            Jyutyu_bi = fps_list.Cells(RC, 21).Value.ToString()
            ' When ue_delete_row fails, the transaction is rolled back and the Finally block
            ' closes the connection.
            If ue_delete_row(company_cd, Denno, den_toroku_dt, row_no, seq, Jyutyu_bi, Kbn, con, tx) = False Then
                tx.Rollback()
                If con.State = ConnectionState.Open Then con.Close()
                Exit Sub
            End If
            tx.Commit()
        Catch oExcept As Exception
            tx.Rollback()
            MessageBox.Show(oExcept.Message)
            Exit Sub
        Finally
            If con.State = ConnectionState.Open Then con.Close()
        End Try
        con.Dispose()
        ' The grid is reloaded through ue_query only after a successful commit, because every
        ' failure path exits earlier.
        Call ue_query()
    End Sub


    '請求テーブル更新
    Private Function UpdSeikyu(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        ' Adds columns 10 and 9 of every grid row into one total, which becomes seikyu_amount. A
        ' cell that cannot convert to Int64 counts as 0. For example, rows (3000, 500) and (1200,
        ' empty) give 3000 + 500 + 1200 + 0 = 4700.
        Dim wk_nebikigaku As Long = 0
        Dim wk_syohin_gaku As Long
        Dim wk_soryo As Long
        For i As Long = 0 To fps_list.RowCount - 1
            wk_syohin_gaku = 0
            wk_soryo = 0
            Try
                wk_syohin_gaku = Convert.ToInt64(fps_list.Cells(i, 10).Value)
            Catch oExcept As Exception
                wk_syohin_gaku = 0
            End Try
            Try
                wk_soryo = Convert.ToInt64(fps_list.Cells(i, 9).Value)
            Catch oExcept As Exception
                wk_soryo = 0
            End Try
            wk_nebikigaku = wk_nebikigaku + wk_soryo + wk_syohin_gaku
        Next

        Dim wk_allSql As String = ""
        Dim wk_param() As String = {"", ""}
        Dim wk_value() As String = {"", ""}
        wk_allSql = ""
        ' Copies nebiki_amount, seikyu_dt and biko1–4 from temp_seikyu into the matching t_seikyu
        ' row (same seikyu_no, seikyu_reg_dt and company_cd). Values the UpdTemp functions write
        ' to temp_seikyu reach t_seikyu only if those functions ran earlier in the same
        ' transaction. koshin_dt takes the server clock.
        wk_allSql = wk_allSql & "UPDATE t_seikyu SET nebiki_amount = temp_seikyu.nebiki_amount, seikyu_dt = temp_seikyu.seikyu_dt, " & vbCrLf
        wk_allSql = wk_allSql & " biko1 = temp_seikyu.biko1, biko2 = temp_seikyu.biko2, " & vbCrLf
        wk_allSql = wk_allSql & "biko3 = temp_seikyu.biko3, biko4 = temp_seikyu.biko4, seikyu_amount = ?, koshin_dt = getdate() From temp_seikyu " & vbCrLf

        wk_allSql = wk_allSql & "WHERE ( t_seikyu.seikyu_no = temp_seikyu.seikyu_no ) AND " & vbCrLf
        wk_allSql = wk_allSql & "( t_seikyu.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt ) AND " & vbCrLf
        wk_allSql = wk_allSql & "( t_seikyu.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
        wk_allSql = wk_allSql & "( t_seikyu.company_cd = ? )"

        ' OleDb ? markers are positional, so the values must follow marker order: the total first
        ' and the company code second. The names only label them.
        wk_param(0) = "@seikyu_amount"
        wk_value(0) = wk_nebikigaku.ToString
        wk_param(1) = "@company_cd"
        wk_value(1) = gs_company
        If ParmExecuteTranSaction(wk_allSql, wk_param, wk_value, con, tx, True) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    '請求日 備考1 ~ 備考4の更新
    Private Function UpdTempBiko(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        ' Writes the four remark text boxes as typed into every temp row of the current company.
        Dim wk_allSql As String = ""
        Dim wk_param() As String = {"", "", "", "", ""}
        Dim wk_value() As String = {"", "", "", "", ""}

        ' With gb_svr False, the shared temp_seikyu is updated. Otherwise temp_seikyu_user is
        ' updated, narrowed to the current login through SQL Server's SYSTEM_USER, so each login
        ' changes only its own temp rows.
        If gb_svr = False Then
            wk_allSql = "UPDATE temp_seikyu SET biko1 = ?, biko2 = ?, biko3 = ?, biko4 = ? WHERE company_cd = ?"
        Else
            wk_allSql = "UPDATE temp_seikyu_user SET biko1 = ?, biko2 = ?, biko3 = ?, biko4 = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        wk_param(0) = "@biko1"
        wk_value(0) = txt_biko1.Text
        wk_param(1) = "@biko2"
        wk_value(1) = txt_biko2.Text
        wk_param(2) = "@biko3"
        wk_value(2) = txt_biko3.Text
        wk_param(3) = "@biko4"
        wk_value(3) = txt_biko4.Text
        wk_param(4) = "@company_cd"
        wk_value(4) = gs_company
        If ParmExecuteTranSaction(wk_allSql, wk_param, wk_value, con, tx, True) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    '値引額 更新
    Private Function UpdTempNebiki(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        Dim wk_allSql As String = ""
        Dim wk_param() As String = {"", ""}
        Dim wk_value() As String = {"", ""}
        ' A blank discount is written back into the text box as "0", so a value is always sent.
        If txt_nebiki.Text = "" Then txt_nebiki.Text = "0"
        ' The table is chosen by gb_svr in the same way as in UpdTempBiko.
        If gb_svr = False Then
            wk_allSql = "UPDATE temp_seikyu SET nebiki_amount = ? WHERE company_cd = ?"
        Else
            wk_allSql = "UPDATE temp_seikyu_user SET nebiki_amount = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        wk_param(0) = "@nebiki_amount"
        ' Thousands separators are removed; for example, "12,500" is sent as "12500".
        wk_value(0) = txt_nebiki.Text.Replace(",", "")
        wk_param(1) = "@company_cd"
        wk_value(1) = gs_company
        If ParmExecuteTranSaction(wk_allSql, wk_param, wk_value, con, tx, True) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    '請求日 更新
    Private Function UpdTempSeikyuDt(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean


        Dim wk_allSql As String = ""
        Dim wk_param() As String = {"", ""}
        Dim wk_value() As String = {"", ""}

        Dim wk_date As String
        Dim wk_dt As Date
        Dim wk_cmn As New ExTextBoxs.Cls_Cmn
        ' The text is normalised by RestoreFormatText and parsed with CDate. A parse failure shows
        ' a message, focuses the box and returns False before any SQL runs, so the caller can roll
        ' back.
        If txt_seikyu_dt.Text <> "" Then
            Try
                wk_dt = CDate(wk_cmn.RestoreFormatText(txt_seikyu_dt.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                MessageBox.Show("請求日の入力に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_seikyu_dt.Select()
                Return False
            End Try
            ' The date is reformatted so the stored string is always yyyy/MM/dd, whatever
            ' separators were typed.
            wk_date = wk_dt.ToString("yyyy/MM/dd")
        Else
            ' An empty box passes Nothing as the parameter value.
            wk_date = Nothing
        End If


        If gb_svr = False Then
            wk_allSql = "UPDATE temp_seikyu SET seikyu_dt = ? WHERE company_cd = ?"
        Else
            wk_allSql = "UPDATE temp_seikyu_user SET seikyu_dt = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        wk_param(0) = "@seikyu_dt"
        wk_value(0) = wk_date
        wk_param(1) = "@company_cd"
        wk_value(1) = gs_company
        If ParmExecuteTranSaction(wk_allSql, wk_param, wk_value, con, tx, True) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Creates order data for a grid row that has none yet. Header fields come from the billing
    ''' customer seikyu_cd, and the detail's delivery fields come from the customer code in column
    ''' 25; if either lookup fails, it returns False. When seikyuflg is already True, only a detail
    ''' is added, so buy must already carry the header keys, such as those Tyumon_seikyu_Check
    ''' fills. Otherwise, a header dated today is created and linked to this bill.
    ''' </summary>
    Private Function ue_tyumon_create(ByVal buy As str_buy, ByVal row As Long, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction, ByRef seikyuflg As Boolean) As Boolean
        Dim Cls_buy As New Cls_Tyumon
        Dim cls_cust As New cls_customer
        buy.biko = "請求データ作成より自動生成。修正・削除される可能性があります"
        If Not cls_cust.SearchKeyCustomer(seikyu_cd, gs_company, con, tx) Then
            Return False
        End If
        buy.Customer_add1 = cls_cust.Cadd1
        buy.Customer_add2 = cls_cust.Cadd2
        buy.Customer_add3 = cls_cust.Cadd3
        buy.Customer_email = cls_cust.Cemail
        buy.Customer_fax = cls_cust.Cfax
        buy.Customer_id = seikyu_cd
        buy.Customer_kana = cls_cust.Ckana
        buy.Customer_keitai = cls_cust.Ckeitai
        buy.Customer_name = cls_cust.Cname
        buy.Customer_name2 = cls_cust.Cname2
        buy.Customer_tel = cls_cust.Ctel
        buy.Customer_zip = cls_cust.Czip
        buy.Customer_tel2 = cls_cust.Ctel2
        buy.keisyo = cls_cust.Ckeisyo
        cls_cust.Dispose()
        buy.seikyu_cd = seikyu_cd
        buy.seikyu_taisyo_flg = "1"
        buy.tyui_flg = "0"
        Dim strbuydetail As New str_buydetail
        '送り先
        cls_cust = New cls_customer
        ' Column 25 holds the delivery customer code. The same code is stored as the detail's
        ' Customer_id below.
        If Not cls_cust.SearchKeyCustomer(BlankCheckValue(fps_list.Cells(row, 25).Value, TypeS.Str).ToString, gs_company, con, tx) Then
            Return False
        End If
        strbuydetail.Customer_add1 = cls_cust.Cadd1
        strbuydetail.Customer_add2 = cls_cust.Cadd2
        strbuydetail.Customer_add3 = cls_cust.Cadd3
        strbuydetail.Customer_email = cls_cust.Cemail
        strbuydetail.Customer_fax = cls_cust.Cfax
        strbuydetail.Customer_id = BlankCheckValue(fps_list.Cells(row, 25).Value, TypeS.Str).ToString
        strbuydetail.Customer_kana = cls_cust.Ckana
        strbuydetail.Customer_keitai = cls_cust.Ckeitai
        strbuydetail.Customer_name = cls_cust.Cname
        strbuydetail.Customer_name2 = cls_cust.Cname2
        strbuydetail.Customer_tel = cls_cust.Ctel
        strbuydetail.Customer_zip = cls_cust.Czip
        strbuydetail.Customer_tel2 = cls_cust.Ctel2
        strbuydetail.keisyo = cls_cust.Ckeisyo
        cls_cust.Dispose()
        ' Generated details get fixed values: dentype "999", print counts 0, print flag "1" and
        ' today's print date.
        strbuydetail.dentype = "999"
        strbuydetail.print_su = "0"
        strbuydetail.print_su_koguti = "0"
        strbuydetail.print_flg = "1"
        strbuydetail.print_dt = Date.Today.ToString("yyyy/MM/dd")
        If BlankCheckValue(fps_list.Cells(row, 10).Value, TypeS.Str).ToString = "" Then
            strbuydetail.Soryo = "0"
        Else
            strbuydetail.Soryo = BlankCheckValue(fps_list.Cells(row, 10).Value, TypeS.Str).ToString
        End If
        strbuydetail.Soryo = BlankCheckValue(fps_list.Cells(row, 10).Value, TypeS.Str).ToString   '値引きは送料にブレンドしているため
        strbuydetail.syo_flg1 = BlankCheckValue(fps_list.Cells(row, 26).Value, TypeS.Str).ToString
        ' The column mapping matches ue_detail_Update: 4 product id, 6 name, 7 unit price, 8
        ' quantity, 9 amount and 26 syo_flg1. Only product slot 1 is filled; the ids of slots 2
        ' and 3 are blanked.
        strbuydetail.Syohin_amount1 = BlankCheckValue(fps_list.Cells(row, 9).Value, TypeS.Str).ToString
        strbuydetail.syohin_id1 = BlankCheckValue(fps_list.Cells(row, 4).Value, TypeS.Str).ToString
        strbuydetail.syohin_name1 = BlankCheckValue(fps_list.Cells(row, 6).Value, TypeS.Str).ToString
        strbuydetail.Syohin_su1 = BlankCheckValue(fps_list.Cells(row, 8).Value, TypeS.Str).ToString
        strbuydetail.Syohin_tanka1 = BlankCheckValue(fps_list.Cells(row, 7).Value, TypeS.Str).ToString
        strbuydetail.syohin_id2 = ""
        strbuydetail.syohin_id3 = ""
        strbuydetail.coolsoryo = "0"

        If seikyuflg Then  '請求済みがある場合はヘッダーは作成しない
            If Cls_buy.CreateTyumonDetail(buy, strbuydetail, con, tx, Nothing) = False Then Return False
        Else
            buy.den_toroku_dt = Date.Today.ToString("yyyy/MM/dd")
            buy.company_cd = gs_company
            If Cls_buy.CreateTyumonHeader(buy, con, tx, Nothing) = False Then Return False
            If Cls_buy.CreateTyumonDetail(buy, strbuydetail, con, tx, Nothing) = False Then Return False
            'seikyunoセット
            'seikyu_origin_kbn = 0 →1
            Dim wk_allSql As String = ""
            Dim wk_param() As String = {"", "", "", "", ""}
            Dim wk_value() As String = {"", "", "", "", ""}
            wk_allSql = ""
            ' Marks the new order as bill-originated (seikyu_origin_kbn '1'), which is the filter
            ' Tyumon_seikyu_Check uses to find it again. It also ties the order to seikyuno and
            ' seikyuregdt and sets seikyu_print_flg to '2'.
            wk_allSql = " UPDATE  Buy "
            wk_allSql = wk_allSql & " SET seikyu_origin_kbn= '1', seikyu_no = ?,"
            wk_allSql = wk_allSql & "  seikyu_reg_dt = ?,"
            wk_allSql = wk_allSql & " seikyu_print_flg = '2'"
            wk_allSql = wk_allSql & " Where	( Buy.company_cd = ? ) AND  "
            wk_allSql = wk_allSql & " ( buy.denno = ? ) AND"
            wk_allSql = wk_allSql & " ( buy.den_toroku_dt = ? ) "

            wk_param(0) = "@seikyu_no"
            wk_value(0) = seikyuno
            wk_param(1) = "@seikyu_reg_dt"
            wk_value(1) = seikyuregdt
            wk_param(2) = "@company_cd"
            wk_value(2) = gs_company
            wk_param(3) = "@denno"
            wk_value(3) = buy.Denno
            wk_param(4) = "@den_toroku_dt"
            wk_value(4) = buy.den_toroku_dt
            If ParmExecuteTranSaction(wk_allSql, wk_param, wk_value, con, tx, True) = False Then
                Return False
            Else
                ' seikyuflg is ByRef, so the caller's flag changes and later rows in the same pass
                ' add only details to this header.
                seikyuflg = True
            End If
        End If
        Cls_buy.Dispose()

        '注文書番号をセット
        fps_list.Cells(row, 18).Value = buy.Denno
        ' Together with the order number, date and row number stored in columns 18–20, kbn and seq
        ' become "1", so ue_detail_Update later routes this row to the slot-1 buy_detail update.
        ' Column 21 is cleared and column 27 is set to "1".
        fps_list.Cells(row, 22).Value = "1"
        fps_list.Cells(row, 23).Value = "1"
        fps_list.Cells(row, 19).Value = buy.den_toroku_dt
        fps_list.Cells(row, 20).Value = strbuydetail.row_no
        fps_list.Cells(row, 21).Value = ""
        fps_list.Cells(row, 27).Value = "1"
        Return True
    End Function

    ''' <summary>
    ''' Writes one grid row's edits back to its existing order record. seq and Kbn, read from the
    ''' row, decide the table and columns. Markers and values are gathered in parallel lists, so
    ''' optional clauses keep the ? markers and their values in the same positional order.
    ''' </summary>
    Private Function ue_detail_Update(ByVal row As Long, ByVal seikyusortno As String, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean


        Dim Denno As String = ""
        Dim den_toroku_dt As String = ""
        Dim row_no As String = ""
        Dim company_cd As String = ""
        Dim Kbn As String = ""
        Dim seq As String = ""
        Dim Jyutyu_bi As String = ""
        Denno = BlankCheckValue(fps_list.Cells(row, 18).Value, TypeS.Str).ToString
        den_toroku_dt = BlankCheckValue(fps_list.Cells(row, 19).Value, TypeS.Str).ToString
        row_no = BlankCheckValue(fps_list.Cells(row, 20).Value, TypeS.Str).ToString
        company_cd = gs_company
        Kbn = BlankCheckValue(fps_list.Cells(row, 22).Value, TypeS.Str).ToString.Trim
        seq = BlankCheckValue(fps_list.Cells(row, 23).Value, TypeS.Str).ToString
        Jyutyu_bi = BlankCheckValue(fps_list.Cells(row, 21).Value, TypeS.Str).ToString
        Dim wk_syousai_del_Sql As String = ""
        Dim wk_soryo As String = BlankCheckValue(fps_list.Cells(row, 10).Value, TypeS.Str).ToString
        Dim wk_syo_flg1 As String = BlankCheckValue(fps_list.Cells(row, 26).Value, TypeS.Str).ToString
        Dim wk_syogai1 As String = BlankCheckValue(fps_list.Cells(row, 9).Value, TypeS.Str).ToString
        Dim wk_syohin_id1 As String = BlankCheckValue(fps_list.Cells(row, 4).Value, TypeS.Str).ToString
        Dim wk_syohin_name1 As String = BlankCheckValue(fps_list.Cells(row, 6).Value, TypeS.Str).ToString
        Dim wk_syohin_su1 As String = BlankCheckValue(fps_list.Cells(row, 8).Value, TypeS.Str).ToString
        Dim wk_syohin_tanka1 As String = BlankCheckValue(fps_list.Cells(row, 7).Value, TypeS.Str).ToString
        Dim wk_seikyu_o_dt As String = ""
        Dim tmpSyotaika, tmpTanka, tmpSoryo, tmpAmt As Decimal
        Try
            ' The column 0 date is normalised to yyyy/MM/dd. A blank or unparseable cell leaves it
            ' empty, which later writes NULL to the dtkbn column.
            wk_seikyu_o_dt = Convert.ToDateTime(BlankCheckValue(fps_list.Cells(row, 0).Value, TypeS.Str).ToString).ToString("yyyy/MM/dd")
        Catch ex As Exception
            wk_seikyu_o_dt = ""
        End Try
        tmpSyotaika = 0
        tmpTanka = 0
        tmpSoryo = 0
        tmpAmt = 0

        ' Each numeric cell is checked with Convert.ToDecimal. Blank or non-numeric text throws,
        ' so the string sent becomes "0" and the decimal becomes 0, because Nothing for a Decimal
        ' is 0.
        Try
            tmpSyotaika = Convert.ToDecimal(wk_syohin_su1)
            If wk_syohin_su1 = "" Then wk_syohin_su1 = "0"
        Catch ex As Exception
            wk_syohin_su1 = "0"
            tmpSyotaika = Nothing
        End Try
        Try
            tmpAmt = Convert.ToDecimal(wk_syogai1)
            If wk_syogai1 = "" Then wk_syogai1 = "0"
        Catch ex As Exception
            wk_syogai1 = "0"
            tmpAmt = Nothing
        End Try
        Try
            tmpTanka = Convert.ToDecimal(wk_syohin_tanka1)
            If wk_syohin_tanka1 = "" Then wk_syohin_tanka1 = "0"
        Catch ex As Exception
            wk_syohin_tanka1 = "0"
            tmpTanka = Nothing
        End Try
        Try
            tmpSoryo = Convert.ToDecimal(wk_soryo)
            If wk_soryo = "" Then wk_soryo = "0"
        Catch ex As Exception
            wk_soryo = "0"
            tmpSoryo = Nothing
        End Try

        Dim wk_param As New List(Of String)
        Dim wk_value As New List(Of String)
        ' seq "2" rows live in buy_detail_utiwake. Their amount is recomputed as quantity times
        ' unit price rather than taken from column 9; for example, 3 × 1200 = 3600.
        If seq = "2" Then   '2行目
            wk_syousai_del_Sql = "UPDATE [buy_detail_utiwake]" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "   SET [syohin_id] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      ,[Syohin_su] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      ,[Syohin_tanka] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      ,[Syohin_amount] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      ,[syohin_name] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      ,[syo_flg] = ?" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & " WHERE [Denno] = ? and" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      [den_toroku_dt] = ? and" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      [company_cd] = ? and" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "      [row_no] = ? and" & vbCrLf
            wk_syousai_del_Sql = wk_syousai_del_Sql & "    rtrim(ltrim(  [kbn] ) ) = ? and seq = ?"
            wk_param.AddRange({"@syohin_id", "@Syohin_su", "@Syohin_tanka", "@Syohin_amount", "@syohin_name", "@syo_flg", "@Denno", "@den_toroku_dt", "@company_cd", "@row_no", "@kbn", "@seq"})
            wk_value.AddRange({wk_syohin_id1, wk_syohin_su1, wk_syohin_tanka1, (tmpSyotaika * tmpTanka).ToString, wk_syohin_name1, wk_syo_flg1, Denno, den_toroku_dt, company_cd, row_no, Kbn, Jyutyu_bi})
        Else
            ' Kbn "1", "2" or "3" chooses which of the three product slots in buy_detail receives
            ' the row's values. The row is found by order number, registration date, company and
            ' row number.
            Select Case Kbn.Trim
                Case "1"
                    wk_syousai_del_Sql = "UPDATE buy_detail set syohin_id1 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_name1 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_su1 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_tanka1 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_amount1 = ?"
                    ' Only slot 1 also records the sort number passed in, the shipping value from
                    ' column 10 and the date column chosen by dtkbn.
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", seikyu_sort = ?"
                    wk_param.AddRange({"@syohin_id1", "@syohin_name1", "@syohin_su1", "@syohin_tanka1", "@syohin_amount1", "@seikyu_sort"})
                    wk_value.AddRange({wk_syohin_id1, wk_syohin_name1, wk_syohin_su1, wk_syohin_tanka1, wk_syogai1, seikyusortno})
                    ' dtkbn names the date column that receives the column 0 date. An empty date
                    ' writes a literal null and adds no parameter, which keeps markers and values
                    ' aligned.
                    Select Case dtkbn
                        Case "seikyu_o_dt"
                            If wk_seikyu_o_dt <> "" Then
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", seikyu_o_dt = ?"
                                wk_param.Add("@seikyu_o_dt")
                                wk_value.Add(wk_seikyu_o_dt)
                            Else
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", seikyu_o_dt = null"
                            End If
                        Case "hasou_dt"
                            If wk_seikyu_o_dt <> "" Then
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", hasou_dt = ?"
                                wk_param.Add("@hasou_dt")
                                wk_value.Add(wk_seikyu_o_dt)
                            Else
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", hasou_dt = null"
                            End If
                        Case "yotei_dt"
                            If wk_seikyu_o_dt <> "" Then
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", yotei_dt = ?"
                                wk_param.Add("@yotei_dt")
                                wk_value.Add(wk_seikyu_o_dt)
                            Else
                                wk_syousai_del_Sql = wk_syousai_del_Sql & ", yotei_dt = null"
                            End If
                    End Select
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", soryo = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & " WHERE [Denno] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [den_toroku_dt] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [company_cd] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [row_no] = ? "
                    wk_param.AddRange({"@soryo", "@Denno", "@den_toroku_dt", "@company_cd", "@row_no"})
                    wk_value.AddRange({wk_soryo, Denno, den_toroku_dt, company_cd, row_no})
                Case "2"
                    wk_syousai_del_Sql = "UPDATE buy_detail set syohin_id2 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_name2 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_su2 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_tanka2 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_amount2 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & " WHERE [Denno] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [den_toroku_dt] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [company_cd] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [row_no] = ? "
                    wk_param.AddRange({"@syohin_id2", "@syohin_name2", "@syohin_su2", "@syohin_tanka2", "@syohin_amount2", "@Denno", "@den_toroku_dt", "@company_cd", "@row_no"})
                    wk_value.AddRange({wk_syohin_id1, wk_syohin_name1, wk_syohin_su1, wk_syohin_tanka1, wk_syogai1, Denno, den_toroku_dt, company_cd, row_no})
                Case "3"
                    wk_syousai_del_Sql = "UPDATE buy_detail set syohin_id3 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_name3 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_su3 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_tanka3 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & ", syohin_amount3 = ?"
                    wk_syousai_del_Sql = wk_syousai_del_Sql & " WHERE [Denno] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [den_toroku_dt] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [company_cd] = ? and" & vbCrLf
                    wk_syousai_del_Sql = wk_syousai_del_Sql & "      [row_no] = ? "
                    wk_param.AddRange({"@syohin_id3", "@syohin_name3", "@syohin_su3", "@syohin_tanka3", "@syohin_amount3", "@Denno", "@den_toroku_dt", "@company_cd", "@row_no"})
                    wk_value.AddRange({wk_syohin_id1, wk_syohin_name1, wk_syohin_su1, wk_syohin_tanka1, wk_syogai1, Denno, den_toroku_dt, company_cd, row_no})
            End Select
        End If
        If ParmExecuteTranSaction(wk_syousai_del_Sql, wk_param.ToArray, wk_value.ToArray, con, tx, True) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Looks up orders already linked to this bill (seikyuno, seikyuregdt, company and
    ''' seikyu_origin_kbn '1') and copies their key fields into buy. It returns True only when at
    ''' least one row exists. A failed query also returns False, so callers cannot tell a failure
    ''' from no match.
    ''' </summary>
    Private Function Tyumon_seikyu_Check(ByRef buy As str_buy, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim wk_allSql As String = ""
        '注文に存在するかチェック
        wk_allSql = "select denno, den_toroku_dt, company_cd From Buy "
        ' Values are placed into the SQL text with single quotes doubled rather than bound as
        ' parameters.
        wk_allSql = wk_allSql & " Where seikyu_no = '" & Replace(seikyuno, "'", "''") & "' and " & vbCrLf
        wk_allSql = wk_allSql & "seikyu_reg_dt = '" & Replace(seikyuregdt, "'", "''") & "' and company_cd = '" & Replace(gs_company, "'", "''") & "' And seikyu_origin_kbn = '1' "
        Dim ds As New DataSet
        If MySqlSelectTransaction(wk_allSql, ds, con, tx, True) = False Then
            Return False
        Else
            If ds.Tables(0).Rows.Count > 0 Then
                ' When several rows match, each one overwrites buy in turn, so the last row
                ' returned wins.
                For Each r As DataRow In ds.Tables(0).Rows
                    buy.company_cd = r("company_cd").ToString
                    ' den_toroku_dt is formatted as yyyy/MM/dd to match the string form the other
                    ' key comparisons use.
                    buy.den_toroku_dt = DirectCast(r("den_toroku_dt"), Date).ToString("yyyy/MM/dd")
                    buy.Denno = r("denno").ToString
                Next
                Tyumon_seikyu_Check = True
            Else
                Tyumon_seikyu_Check = False
            End If
            ds.Dispose()
        End If

    End Function

End Class
