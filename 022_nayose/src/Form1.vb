' Finds customers of the configured company who share the same values in every ticked column,
' lists them in the grid, and deletes the rows the user ticks. Both buttons run ue_query, which
' builds the duplicate query from the checkboxes and refills Ds_data.Customer. After a delete, the
' search runs again so the grid shows the records that remain.
Imports System.Data.SqlClient

Public Class Form1

    Dim constr As String = My.Settings.ConnectionString
    Dim sqlcon As SqlConnection = New SqlConnection(constr)
    ''' <summary>
    ''' Kept at class level so the delete handler's error message can show the statement that
    ''' failed.
    ''' </summary>
    Dim strSQL As String
    Dim sqlcmd As New SqlCommand

    ''' <summary>
    ''' With no column ticked, ue_query would join empty lists after AND and GROUP BY, which gives
    ''' invalid SQL.
    ''' </summary>
    Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        '検索項目チェック
        If chb_simei.Checked = False And _
                chb_kana.Checked = False And _
                chb_company.Checked = False And _
                chb_ken.Checked = False And _
                chb_keitai.Checked = False And _
                chb_tel.Checked = False And _
                chb_add1.Checked = False And _
                chb_add2.Checked = False Then
            MessageBox.Show("少なくとも1つはチェックしてください。")
            Exit Sub
        End If

        '検索
        ue_query()

        '検索結果が0件は、エラーメッセージ
        If gvUnify.Rows.Count = 0 Then
            MessageBox.Show("検索結果が0件でした。")
            Exit Sub
        End If

    End Sub

    Protected Sub btnUnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnify.Click
        '選択されたIDを取得する。
        Dim i As Integer = -1
        Dim c_id() As String
        ' An upper bound of -1 makes an empty array, and it grows by one slot for each ticked row.
        ' If nothing is ticked, i stays -1.
        ReDim c_id(i)
        For Each dr As DataGridViewRow In gvUnify.Rows
            If CBool(dr.Cells("CB1").Value) Then
                i += 1
                ReDim Preserve c_id(i)
                ' Cell 1 is read as the customer ID, so that grid column must stay in that
                ' position.
                c_id(i) = CStr(dr.Cells(1).Value)
            End If
        Next

        'SQL文を生成する
        If i = -1 Then
            MessageBox.Show("1人以上選んでください。")
            Exit Sub
        End If

        Dim strParams(i) As String
        For k As Integer = 0 To i
            ' For example, three ticked rows give @id0, @id1 and @id2, and the clause IN
            ' (@id0,@id1,@id2).
            strParams(k) = "@id" & k
        Next

        '削除する
        Try
            Using sqlcon As New SqlConnection(constr)
                sqlcon.Open()
                ' The company_cd condition limits the delete to the configured company's rows.
                strSQL = "DELETE Customer WHERE Customer_id IN (" & Join(strParams, ",") _
                         & ") and company_cd = @compcd"
                sqlcmd = New System.Data.SqlClient.SqlCommand(strSQL, sqlcon)
                For k As Integer = 0 To i
                    sqlcmd.Parameters.AddWithValue(strParams(k), c_id(k))
                Next
                sqlcmd.Parameters.AddWithValue("@compcd", My.Settings.compcd)
                sqlcmd.ExecuteNonQuery()
                sqlcon.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("処理に失敗しました。" & vbCrLf & ex.Message & vbCrLf & strSQL)
        End Try

        '再検索
        If chb_simei.Checked Or chb_kana.Checked Or chb_company.Checked Or chb_ken.Checked Or _
                chb_keitai.Checked Or chb_tel.Checked Or chb_add1.Checked Or chb_add2.Checked Then
            ue_query()
        End If

    End Sub

    Private Sub ue_query()

        'チェックボックスの表示
        Dim strQuerys() As String = {"customer_name", "customer_kana", "customer_name2", "customer_add1", "customer_add2", "customer_add3", "customer_tel", "customer_keitai"}
        ' This array must match strQuerys position by position: chb_ken selects customer_add1,
        ' chb_add1 selects customer_add2, and chb_add2 selects customer_add3.
        Dim bSelect() As Boolean = {chb_simei.Checked, chb_kana.Checked, chb_company.Checked, chb_ken.Checked, chb_add1.Checked, chb_add2.Checked, chb_tel.Checked, chb_keitai.Checked}

        'WHERE句の設定
        Dim i As Integer = -1
        Dim strWhere() As String
        ReDim strWhere(i)
        Dim strWhereGroup() As String
        ReDim strWhereGroup(i)
        For j As Integer = 0 To UBound(strQuerys, 1)
            If bSelect(j) Then
                i += 1
                ReDim Preserve strWhere(i)
                ' Each chosen column is compared with the outer row O, so a NULL value in that
                ' column never finds a match.
                strWhere(i) = strQuerys(j) & "=O." & strQuerys(j)
                ReDim Preserve strWhereGroup(i)
                strWhereGroup(i) = strQuerys(j)
            End If
        Next

        'クエリー
        'STRCustomer2(2重取得)サブクエリー作成
        Dim STRCustomer2 As String
        STRCustomer2 = "SELECT O.[Customer_id] AS お客様番号, O.[Customer_name] AS お客様名, " & vbCrLf
        STRCustomer2 &= "O.[Customer_kana] AS お客様ｶﾅ, O.[Customer_zip] AS 郵便番号, O.[Customer_add1] AS 県, " & vbCrLf
        STRCustomer2 &= "O.[Customer_add2] AS 住所1, O.[Customer_add3] AS 住所2, O.[Customer_name2] AS 会社様方, " & vbCrLf
        STRCustomer2 &= "O.[Customer_tel] AS 電話番号, O.[Customer_fax] AS FAX番号, O.[Customer_keitai] AS 携帯番号, " & vbCrLf
        STRCustomer2 &= "O.[send_flg] AS 依頼主区分, O.[receive_flg] AS 届け先区分, O.[seikyu_flg] AS 請求先区分, " & vbCrLf
        STRCustomer2 &= "O.[company_cd] AS 会社ＣＤ" & vbCrLf
        STRCustomer2 &= "FROM customer O "

        ''サブクエリー2重取得
        STRCustomer2 &= " WHERE EXISTS "
        STRCustomer2 &= " (SELECT 1 FROM customer "
        STRCustomer2 &= " WHERE company_cd = @compcd AND"
        STRCustomer2 &= " " & Join(strWhere, " AND ")

        ' An outer row is kept when two or more rows in the company share its values. For example,
        ' with name and phone ticked, two rows with the same name and phone both appear, but a row
        ' with the same name and a different phone does not.
        STRCustomer2 &= " GROUP BY " & Join(strWhereGroup, ",") & " HAVING COUNT(*)>=2)"
        STRCustomer2 &= " AND O.company_cd = @compcd "
        ' Sorting by the same columns places each duplicate group together.
        STRCustomer2 &= " ORDER BY " & Join(strWhereGroup, ",")

        'データセットクリア
        Ds_data.Customer.Clear()

        Dim da As New SqlDataAdapter

        '2重取得レコードを抽出
        Try
            Using sqlcon As New SqlConnection(constr)
                sqlcon.Open()
                da = New SqlDataAdapter(STRCustomer2, sqlcon)
                da.SelectCommand.Parameters.AddWithValue("@compcd", My.Settings.compcd)
                da.Fill(Ds_data.Customer)
                sqlcon.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("検索処理に失敗しました。" & vbCrLf & ex.Message & vbCrLf & STRCustomer2)
        End Try

        gvUnify.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Label1.Text = Ds_data.Tables(0).Rows.Count.ToString & "件見つかりました。"

    End Sub

End Class
