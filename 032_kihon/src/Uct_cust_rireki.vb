''' <summary>
''' 購入履歴: the customer's purchases between two dates; 履歴印刷 asks the form to print them.
''' </summary>
Public Class Uct_cust_rireki
    Private il_custid As Long

    Public Event RirekiPrint()

    Private Sub Uct_cust_rireki_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fps_list.ColumnCount = 7
        Dim caption() As String = {"受付日", "伝票番号", "商品名", "数量", "単価", "金額", "送料"}
        For i As Integer = 0 To caption.Length - 1
            fps_list.ColumnHeader.Cells(0, i).Text = caption(i)
            fps_list.Columns(i).Locked = True
        Next
    End Sub

    Public Sub ue_new()
        il_custid = 0
        txt_dts.Text = Today.AddMonths(-1).ToString("yyyy/MM/dd")
        txt_dte.Text = Today.ToString("yyyy/MM/dd")
        fps_list.RowCount = 0
    End Sub

    Public Function ue_query(ByVal id As Long) As Boolean
        il_custid = id
        fps_list.RowCount = 0

        Dim wdt_s As Date
        Dim wdt_e As Date
        If Not Date.TryParse(txt_dts.Text, wdt_s) OrElse Not Date.TryParse(txt_dte.Text, wdt_e) Then Return True

        Dim ds As New DataSet
        Dim ls_sql As String
        ls_sql = "SELECT v_syohin_detail.den_toroku_dt, v_syohin_detail.Denno, v_syohin_detail.syohin_name1, v_syohin_detail.Syohin_su1, " & vbCrLf
        ls_sql += "v_syohin_detail.Syohin_tanka1, v_syohin_detail.Syohin_amount1, v_syohin_detail.Soryo " & vbCrLf
        ls_sql += "FROM v_syohin_detail INNER JOIN Buy ON v_syohin_detail.Denno = Buy.Denno AND v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
        ls_sql += "AND v_syohin_detail.company_cd = Buy.company_cd " & vbCrLf
        ls_sql += "WHERE Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND Buy.Customer_id = " & il_custid.ToString & vbCrLf
        ls_sql += "AND Buy.den_toroku_dt BETWEEN '" & wdt_s.ToString("yyyy/MM/dd") & "' AND '" & wdt_e.ToString("yyyy/MM/dd") & "' " & vbCrLf
        ls_sql += "ORDER BY v_syohin_detail.den_toroku_dt, v_syohin_detail.Denno, v_syohin_detail.sort_no, v_syohin_detail.kbn"

        If Not cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) Then Return False

        Dim row As Integer = 0
        For Each dr As DataRow In ds.Tables(0).Rows
            fps_list.AddRows(row, 1)
            fps_list.Cells(row, 0).Value = CDate(dr("den_toroku_dt")).ToString("yyyy/MM/dd")
            fps_list.Cells(row, 1).Value = cmn.cmnModule.BlankCheckValue(dr("Denno"), cmn.cmnModule.TypeS.Str)
            fps_list.Cells(row, 2).Value = cmn.cmnModule.BlankCheckValue(dr("syohin_name1"), cmn.cmnModule.TypeS.Str)
            fps_list.Cells(row, 3).Value = dr("Syohin_su1")
            fps_list.Cells(row, 4).Value = dr("Syohin_tanka1")
            fps_list.Cells(row, 5).Value = dr("Syohin_amount1")
            fps_list.Cells(row, 6).Value = dr("Soryo")
            row += 1
        Next
        Return True
    End Function

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        Call ue_query(il_custid)
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        RaiseEvent RirekiPrint()
    End Sub
End Class
