Partial Public Class Frm_orenraku

    ''' <summary>
    ''' Shows ticked/total of the print column (3), as Frm_create_tyumon does.
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim il_cnt As Integer = 0
        For ll_row As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(ll_row, 3).Value Then
                il_cnt = il_cnt + 1
            End If
        Next
        lbl_kensu.Text = il_cnt.ToString + "/" + fps_list.RowCount.ToString
    End Sub

    ''' <summary>
    ''' The sent mail is kept as a contact record of the customer (t_taiou_naiyo), in the caller's
    ''' transaction.
    ''' </summary>
    Private Sub InsertTaiou(ByVal custid As String, ByVal kenmei As String, ByVal honbun As String, ByVal kbn As String, ByVal con As System.Data.OleDb.OleDbConnection, ByVal tx As System.Data.OleDb.OleDbTransaction)
        Dim sql As String = "INSERT INTO t_taiou_naiyo ( Customer_id, taiou_dt, taiou_naiyo, company_cd ) VALUES ( ?, ?, ?, ? )"
        ParmExecuteTranSaction(sql, {"@Customer_id", "@taiou_dt", "@taiou_naiyo", "@company_cd"},
                               {custid, Date.Today.ToString("yyyy/MM/dd"), kbn & ":" & kenmei & vbCrLf & honbun, ClsGloval.gs_company}, con, tx, True)
    End Sub

    ''' <summary>
    ''' リスト印刷: the ticked customers (column 3) go to w_cust_print and FrmPreview prints them.
    ''' </summary>
    Private Sub ue_list_print()
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("抽出データはありません。")
            Exit Sub
        End If
        Dim cn As New System.Data.OleDb.OleDbConnection
        If Not MSSSqlConnect(cn, True) Then Exit Sub
        cn.Open()
        Dim tx As System.Data.OleDb.OleDbTransaction = cn.BeginTransaction
        Try
            If Not ParmExecuteTranSaction("DELETE FROM w_cust_print WHERE sysuser = SYSTEM_USER and company_cd = ?", {"@com"}, {ClsGloval.gs_company}, cn, tx, True) Then
                tx.Rollback()
                Exit Sub
            End If
            Dim autoid As Long = 1
            For row As Integer = 0 To fps_list.RowCount - 1
                If fps_list.Cells(row, 3).Value = True Then
                    If Not ParmExecuteTranSaction("INSERT INTO w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) VALUES ( SYSTEM_USER, ?, ?, '1', ? )",
                                                  {"@Customer_id", "@company_cd", "@autoid"},
                                                  {fps_list.Cells(row, 24).Value.ToString, ClsGloval.gs_company, autoid.ToString}, cn, tx, True) Then
                        tx.Rollback()
                        Exit Sub
                    End If
                    autoid += 1
                End If
            Next
            tx.Commit()
        Finally
            cn.Close()
        End Try

        Dim preview As New FrmPreview
        preview.w_title = "抽出者リスト印刷"
        preview.list_name = "SelectedList"
        preview.ShowDialog()
        preview.Dispose()
    End Sub

End Class
