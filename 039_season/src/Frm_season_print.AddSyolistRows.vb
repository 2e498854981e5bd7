Imports System.Data.OleDb

''' <summary>
''' The members the other pieces of the screen call and do not hold: the product lists of the
''' order forms, the saved target list, the distribution-club list and the unwired events.
''' </summary>
Partial Public Class Frm_season_print

    ''' <summary>The 印刷 check column of fps_list.</summary>
    Private Enum dc_check
        IndexNo = 3
    End Enum

    ''' <summary>注文書の商品欄（依頼主から届け先への購入履歴）を作成</summary>
    Private Function CreateSyolistData(ByVal irai_id As String, ByVal todoke_id As String, ByRef ds_syolist As DataSet, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing) As Boolean
        Return AddSyolistRows("( Buy.Customer_id = ? )", irai_id, todoke_id, ds_syolist, con, tx)
    End Function

    ''' <summary>家族単位：世帯の誰かから届け先への購入履歴で商品欄を作成</summary>
    Private Function CreateSyolistDataSetai(ByVal setai_id As String, ByVal todoke_id As String, ByRef ds_syolist As DataSet, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal tx As OleDbTransaction = Nothing) As Boolean
        Return AddSyolistRows("( Buy.Customer_id IN ( SELECT Customer_id FROM Customer WHERE company_cd = Buy.company_cd AND ( setai_cd = ? OR Customer_id = ? ) ) )", setai_id, todoke_id, ds_syolist, con, tx, True)
    End Function

    Private Function AddSyolistRows(ByVal iraiWhere As String, ByVal irai_id As String, ByVal todoke_id As String, ByRef ds_syolist As DataSet, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction, Optional ByVal setai As Boolean = False) As Boolean
        If ds_syolist.Tables.Count <= 0 Then
            Dim dt_table As New DataTable
            For Each clm As DataColumn In New Ds_season.tyumonsyo_syolistDataTable().Columns
                dt_table.Columns.Add(clm.ColumnName, clm.DataType)
            Next
            ds_syolist.Tables.Add(dt_table)
        End If
        Dim list As DataTable = ds_syolist.Tables(0)

        If SyoKbn = EnumSyoKbn.Kotei Then
            For Each name As String In New String() {is_syohin1, is_syohin2, is_syohin3}
                list.Rows.Add(name, DBNull.Value, DBNull.Value, CDec(irai_id), CDec(todoke_id))
            Next
            Return True
        End If

        Dim sql As String
        sql = "SELECT v_syohin_detail.syohin_name1, v_syohin_detail.hasou_dt, SUM(v_syohin_detail.Syohin_su1) AS Suryo " & vbCrLf
        sql &= "FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.company_cd = m_syohin.company_cd AND " & vbCrLf
        sql &= "v_syohin_detail.syohin_id1 = m_syohin.syohin_cd, Buy " & vbCrLf
        sql &= "WHERE ( v_syohin_detail.Denno = Buy.Denno ) and ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and " & vbCrLf
        sql &= "( Buy.company_cd = v_syohin_detail.company_cd ) and ( Buy.company_cd = ? ) and " & iraiWhere & " and " & vbCrLf
        sql &= "( v_syohin_detail.Customer_id = ? ) " & is_syo_addwhere & vbCrLf
        sql &= "GROUP BY v_syohin_detail.hasou_dt, v_syohin_detail.syohin_name1 " & vbCrLf
        sql &= "ORDER BY v_syohin_detail.hasou_dt DESC, v_syohin_detail.syohin_name1"

        Dim own As Boolean = con Is Nothing
        If own Then
            con = New OleDbConnection
            If Not MSSSqlConnect(con, True) Then Return False
        End If
        Try
            Using cmd As New OleDbCommand(sql, con, tx)
                cmd.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)
                cmd.Parameters.AddWithValue("@irai_id", CDec(irai_id))
                If setai Then cmd.Parameters.AddWithValue("@irai_id2", CDec(irai_id))
                cmd.Parameters.AddWithValue("@todoke_id", CDec(todoke_id))
                If own Then con.Open()
                Using rd As OleDbDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        list.Rows.Add(rd("syohin_name1"), rd("hasou_dt"), rd("Suryo"), CDec(irai_id), CDec(todoke_id))
                    End While
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If own Then con.Close()
        End Try
        Return True
    End Function

    ''' <summary>保存された印刷対象者（m_print_taisyo）を一覧に呼び出す</summary>
    Private Sub PrintTaisyoQuery(ByVal id As Long)
        is_addwhere = "and ( Customer.Customer_id in ( SELECT m_print_taisyo.Customer_id FROM m_print_taisyo " &
                      "WHERE m_print_taisyo.company_cd = Customer.company_cd and m_print_taisyo.id = " & id.ToString & " ) ) "
        ue_query()
    End Sub

    ''' <summary>頒布会の会員（m_hanpukai のその名簿の会員）を一覧に呼び出す</summary>
    Private Sub ue_query_hanpu()
        is_addwhere = "and ( Customer.Customer_id in ( SELECT m_hanpukai.Customer_id FROM m_hanpukai " &
                      "WHERE m_hanpukai.company_cd = Customer.company_cd and m_hanpukai.meibo_id = " & CDec(meiboid).ToString & " ) ) "
        ue_query()
        hanpu_flg = True
    End Sub

    ''' <summary>頒布会会員データ呼び出し: the roster is chosen in yoyaku's roster lookup (yoyaku.dll beside season.dll).</summary>
    Private Sub cb_hanpu_Click(sender As Object, e As EventArgs) Handles cb_hanpu.Click
        Dim asm As Reflection.Assembly = Reflection.Assembly.LoadFrom(IO.Path.Combine(My.Application.Info.DirectoryPath, "yoyaku.dll"))
        Dim frm As Object = Activator.CreateInstance(asm.GetType("yoyaku.Frm_lookup_meibo"), New Object() {ClsGloval})
        frm.ShowDialog()
        If frm.ib_rt Then
            meiboid = frm.meiboid
            meiboname = frm.meibo_name
            hanpu_mode = True
            ue_query_hanpu()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>個別印刷: one customer's order form, built and printed as 印刷 does, with only that customer's row ticked.</summary>
    Friend Sub ue_print_kobetu(ByVal customer_id As Long)
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, dc_check.IndexNo).Value = (CLng(fps_list.Cells(i, 22).Value) = customer_id)
        Next
        ue_print()
    End Sub

    Private Sub CSVデータ出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVデータ出力ToolStripMenuItem.Click
        cb_export.Text = CSVデータ出力ToolStripMenuItem.Text
    End Sub

    Private Sub EXCELデータ抽出ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EXCELデータ抽出ToolStripMenuItem.Click
        cb_export.Text = EXCELデータ抽出ToolStripMenuItem.Text
    End Sub

    Private Sub cb_denprint_Click(sender As Object, e As EventArgs) Handles cb_denprint.Click
        cm_dentype.Show(cb_export, New Point(0, cb_export.Height))
    End Sub

    Private Sub dm_eject_CheckedChanged(sender As Object, e As EventArgs) Handles dm_eject.CheckedChanged
        ue_query()
    End Sub

End Class
