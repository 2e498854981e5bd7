''' <summary>
''' Finds customers of the configured company who share the values of the ticked columns, and merges
''' each duplicate into the lowest customer id of its group. A search builds a grouped SQL query
''' from the checkboxes, fills Ds_data.Customer and then pre-ticks every grid row that is not its
''' group's target. A merge pairs each ticked row's id with its target id. In one transaction it
''' repoints the referencing columns from the source id to the target id, then deletes the source
''' customer. Every query and merge opens and closes the shared sqlcon field, and the grid is
''' requeried after each merge attempt.
''' </summary>
Public Class Form2
    Dim constr As String = My.Settings.ConnectionString
    ''' <summary>
    ''' The connection that every operation in the form actually opens and closes.
    ''' </summary>
    Dim sqlcon As New System.Data.SqlClient.SqlConnection(constr)
    Dim strSQL As String
    Dim sqlcmd As New SqlClient.SqlCommand()
    Protected Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' With nothing ticked, ue_query would join empty lists into its WHERE and GROUP BY clauses
        ' and produce invalid SQL.
        If (chb_simei.Checked Or chb_kana.Checked Or chb_company.Checked _
            Or chb_ken.Checked Or chb_keitai.Checked Or chb_tel.Checked Or chb_add1.Checked Or chb_add2.Checked Or chk_addjoin.Checked) = False Then
            MessageBox.Show("少なくとも1つはチェックしてください。")
            Exit Sub
        End If
        ue_query()
        ' A failed query shows its own message inside ue_query, so this only reports an empty
        ' result.
        If gvUnify.Rows.Count = 0 Then
            MessageBox.Show("検索結果が0件でした。")
            Exit Sub
        End If
    End Sub

    Protected Sub btnUnify_Click(sender As Object, e As EventArgs) Handles btnUnify.Click
        Dim i As Integer = -1
        Dim strCust_noto() As String = {}
        Dim strCust_saki() As String = {}
        ' ReDim to -1 leaves both arrays empty. i always holds the last filled index, so i = -1
        ' later means nothing was queued, and index j pairs a source (noto) with its target
        ' (saki).
        ReDim strCust_noto(i)
        ReDim strCust_saki(i)

        '伝票用 deleteすべきCustomer_id/更新先Customer_idをストックする
        For Each row As DataGridViewRow In gvUnify.Rows
            If row.Cells("CB1").Value Then
                ' A ticked row without a target stops the whole merge before any SQL runs, and the
                ' offending row is selected.
                If row.Cells(1).Value = "" Then
                    row.Selected = True
                    MessageBox.Show("お客様番号:" + row.Cells(2).Value + "の名寄せ先が指定されていません.")
                    Exit Sub
                End If
                ' The group's target row is never merged into itself or deleted.
                If row.Cells(1).Value = row.Cells(2).Value Then Continue For
                i = i + 1
                ReDim Preserve strCust_noto(i)
                ReDim Preserve strCust_saki(i)
                strCust_noto(i) = row.Cells(2).Value
                strCust_saki(i) = row.Cells(1).Value
            End If
        Next
        Dim sqltrnx As SqlClient.SqlTransaction

        ' Also reached when every ticked row is its own target.
        If i = -1 Then
            MessageBox.Show("1人以上選んでください。")
            Exit Sub
        End If

        Try
            Using New SqlClient.SqlConnection(constr)
                ' All commands in the loop share sqltrnx, so the merges of every pair commit
                ' together or not at all.
                sqlcon.Open()
                'トランザクション開始/////////////////////////////////////////
                sqltrnx = sqlcon.BeginTransaction

                ' For the pair 230→105, each listed column equal to 230 for this company becomes
                ' 105, and then customer 230 is deleted. A fresh command is built for each
                ' statement because ue_setparam adds the parameters again every time.
                For j As Long = 0 To strCust_noto.Length - 1
                    strSQL = "UPDATE Combination SET Irainin_id = @saki WHERE Irainin_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery()
                    strSQL = "UPDATE Combination SET Todoke_id = @saki WHERE Todoke_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery()
                    strSQL = "UPDATE Customer SET setai_cd = @saki WHERE setai_cd = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery()
                    strSQL = "UPDATE t_taiou_naiyo SET Customer_id = @saki WHERE Customer_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery()
                    strSQL = "UPDATE BUY SET customer_id = @saki WHERE Customer_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery() '依頼主 
                    strSQL = "UPDATE BUY SET seikyu_cd = @saki WHERE seikyu_cd = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery() '請求先
                    strSQL = "UPDATE BUY_DETAIL SET customer_id = @saki WHERE Customer_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery() '届け先
                    strSQL = "UPDATE T_SEIKYU SET seikyu_cd = @saki WHERE seikyu_cd = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery() '請求
                    ' The delete runs last, so references are repointed before the row is removed.
                    ' @saki is still added even though this statement does not use it.
                    strSQL = "DELETE Customer WHERE Customer_id = @noto and company_cd = @comp"
                    sqlcmd = New SqlClient.SqlCommand(strSQL, sqlcon, sqltrnx)
                    ue_setparam(sqlcmd, strCust_saki(j), strCust_noto(j))
                    sqlcmd.ExecuteNonQuery()
                Next
                sqltrnx.Commit()
                sqlcon.Close()

            End Using

        Catch ex As Exception
            ' sqltrnx is Nothing if the failure came before BeginTransaction, for example in Open.
            ' Otherwise the rollback undoes every pair processed so far.
            If sqltrnx IsNot Nothing Then
                sqltrnx.Rollback()
            End If
            sqlcon.Close()
            ' strSQL still holds the text of the statement that was being attempted.
            MessageBox.Show("処理に失敗しました。" + Chr(13) + Chr(10) + ex.Message + Chr(13) + Chr(10) + strSQL)
        End Try
        ' Runs after both success and failure, so the grid and its ticks always reflect the
        ' database.
        ue_query()

    End Sub

    Private Sub ue_setparam(cmd As SqlClient.SqlCommand, saki As String, noto As String)
        cmd.Parameters.AddWithValue("@saki", saki)
        cmd.Parameters.AddWithValue("@noto", noto)
        cmd.Parameters.AddWithValue("@comp", My.Settings.compcd)
    End Sub

    Private Sub ue_query()
        Dim f_nam As String() = {"customer_name", "customer_kana", "customer_name2", "customer_add1", "customer_add2", "customer_add3", _
                                "customer_tel", "customer_keitai", "customer_add1 + customer_add2 + customer_add3"}
        ' The entries line up with f_nam by index: chb_ken with customer_add1, chb_add1 with
        ' customer_add2, chb_add2 with customer_add3, and chk_addjoin with the concatenated
        ' address expression.
        Dim f_ck As Boolean() = {chb_simei.Checked, chb_kana.Checked, chb_company.Checked, _
                                 chb_ken.Checked, chb_add1.Checked, chb_add2.Checked, chb_tel.Checked, chb_keitai.Checked, chk_addjoin.Checked}
        Dim hantei As String
        Dim i As Integer = -1
        Dim strHantei() As String = {}
        Dim strGroup() As String = {}
        ReDim strHantei(i)
        ReDim strGroup(i)

        For j As Integer = 0 To UBound(f_nam)
            If f_ck(j) = True Then
                i = i + 1
                ReDim Preserve strHantei(i)
                ' Each ticked column becomes an equality between the inner row and the outer row
                ' O, such as customer_name=O.customer_name.
                strHantei(i) = f_nam(j) + "=O." + f_nam(j)
                ReDim Preserve strGroup(i)
                strGroup(i) = f_nam(j)
            End If
        Next j

        hantei = "SELECT "
        ' The correlated subquery keeps only inner rows that match O on every ticked column, so
        ' GROUP BY yields one group and Min picks its lowest id. If ids 105 and 230 share name and
        ' kana with both ticked, both rows show 105. Under SQL rules, = never matches NULL, so a
        ' NULL in a ticked column keeps a customer out of every group.
        hantei = hantei & " (SELECT Min(customer_id) FROM customer "
        hantei = hantei & " WHERE company_cd = @comp AND"
        hantei = hantei & " " & Join(strHantei, " AND ")
        hantei = hantei & " GROUP BY " & Join(strGroup, ",") & " HAVING COUNT(*)>=2) as 名寄せ先お客様番号,"
        ' These counts show how many BUY and BUY_DETAIL rows point at the customer through
        ' customer_id or seikyu_cd, as a guide to which records a merge will move.
        hantei = hantei & " (SELECT COunt(*) FROM BUY b WHere b.company_cd = O.company_cd AND"
        hantei = hantei & " O.[Customer_id] = b.customer_id ) AS 依頼主注文登録件数, "
        hantei = hantei & " (SELECT COunt(*) FROM BUY_DETAIL b WHere b.company_cd = O.company_cd AND"
        hantei = hantei & " O.[Customer_id] = b.customer_id ) AS 届け先注文登録件数, "
        hantei = hantei & " (SELECT COunt(*) FROM BUY b WHere b.company_cd = O.company_cd AND"
        hantei = hantei & " O.[Customer_id] = b.seikyu_cd ) AS 請求先注文登録件数, "
        hantei = hantei & "O.[Customer_id] AS お客様番号, O.[Customer_name] AS お客様名, " & vbCrLf
        hantei = hantei & "O.[Customer_kana] AS お客様ｶﾅ, O.[Customer_zip] AS 郵便番号, O.[Customer_add1] AS 県, " & vbCrLf
        hantei = hantei & "O.[Customer_add2] AS 住所1, O.[Customer_add3] AS 住所2, O.[Customer_name2] AS 会社様方, " & vbCrLf
        hantei = hantei & "O.[Customer_tel] AS 電話番号, O.[Customer_fax] AS FAX番号, O.[Customer_keitai] AS 携帯番号, " & vbCrLf
        hantei = hantei & "O.[send_flg] AS 依頼主区分, O.[receive_flg] AS 届け先区分, O.[seikyu_flg] AS 請求先区分, " & vbCrLf
        hantei = hantei & "O.[company_cd] AS 会社ＣＤ,dmejectflg as DM拒否, non_search_flg as 検索対象外" & vbCrLf
        hantei = hantei & "FROM customer O "
        ' The EXISTS uses the same grouping, so only customers with at least one match are listed.
        ' Ordering by the ticked columns places each group's rows together.
        hantei = hantei & " WHERE EXISTS "
        hantei = hantei & " (SELECT 1 FROM customer "
        hantei = hantei & " WHERE company_cd = @comp AND"
        hantei = hantei & " " & Join(strHantei, " AND ")
        hantei = hantei & " GROUP BY " & Join(strGroup, ",") & " HAVING COUNT(*)>=2)"
        hantei = hantei & " AND O.company_cd = @comp "
        hantei = hantei & " ORDER BY " & Join(strGroup, ",")
        ' Cleared first so that Fill does not add to the previous search's rows.
        Ds_data.Customer.Clear()
        Dim da As New System.Data.SqlClient.SqlDataAdapter

        Try
            Using New SqlClient.SqlConnection(constr)
                sqlcon.Open()
                da = New SqlClient.SqlDataAdapter(hantei, sqlcon)
                da.SelectCommand.Parameters.AddWithValue("@comp", My.Settings.compcd)
                da.Fill(Ds_data.Customer)
                sqlcon.Close()
            End Using

        Catch ex As Exception
            sqlcon.Close()
            MessageBox.Show("検索処理に失敗しました。" + Chr(13) + Chr(10) + ex.Message + Chr(13) + Chr(10) + hantei)

        End Try
        gvUnify.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        ' Counts the first table of Ds_data, which the code takes to be the one just filled.
        Label1.Text = (Ds_data.Tables(0).Rows.Count).ToString + "件見つかりました。"


        ' Cell 1 is read as the target and cell 2 as the row's own id. In the example, row 105 is
        ' left unticked and row 230 is ticked.
        For Each row As DataGridViewRow In gvUnify.Rows
            If row.Cells(1).Value = row.Cells(2).Value Then
                row.Cells(0).Value = False
            Else
                row.Cells(0).Value = True
            End If
        Next
    End Sub
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Restores the same default ticks that ue_query sets after a search.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For Each row As DataGridViewRow In gvUnify.Rows
            If row.Cells(1).Value = row.Cells(2).Value Then
                row.Cells(0).Value = False
            Else
                row.Cells(0).Value = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unticks every row, so pressing merge next reports that nobody was chosen.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For Each row As DataGridViewRow In gvUnify.Rows
            row.Cells(0).Value = False
        Next
    End Sub
End Class
