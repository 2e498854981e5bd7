''' <summary>
''' 世帯変更: 家族の中から世帯主を選び直し、世帯の全員の setai_cd をその人のお客様番号にする。
''' </summary>
Public Class Frm_setai_henko

    Public il_custid As Long

    Private ListId As New List(Of Long)

    Private Sub Frm_setai_henko_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ls_sql As String
        Dim ds As New DataSet

        ls_sql = "SELECT Customer_id, Customer_name, setai_cd FROM Customer " & vbCrLf
        ls_sql += "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        ls_sql += "setai_cd IN ( SELECT a.setai_cd FROM Customer a WHERE a.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        ls_sql += "AND a.Customer_id = " & il_custid.ToString & " ) " & vbCrLf
        ls_sql += "ORDER BY Customer_kana, Customer_name, Customer_id"
        If Not cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) Then Exit Sub

        lst_kazoku.Items.Clear()
        ListId.Clear()
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim id As Long = CLng(dr("Customer_id"))
            Dim head As Boolean = dr("setai_cd").ToString = id.ToString
            ListId.Add(id)
            lst_kazoku.Items.Add(id.ToString("000000") & "  " & dr("Customer_name").ToString & If(head, "  (世帯主)", ""))
            If head Then lst_kazoku.SelectedIndex = lst_kazoku.Items.Count - 1
        Next
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        If lst_kazoku.SelectedIndex < 0 Then
            MessageBox.Show("世帯主を選択して下さい。")
            Exit Sub
        End If

        Dim ws As String
        Dim pstr() As String = {"", "", "", ""}
        Dim nstr() As String = {"", "", "", ""}
        ws = "UPDATE Customer set setai_cd = ? " & vbCrLf
        ws += "WHERE company_cd = ? AND setai_cd IN ( SELECT a.setai_cd FROM Customer a WHERE a.company_cd = ? AND a.Customer_id = ? )"
        pstr(0) = "@setai_cd" : nstr(0) = ListId(lst_kazoku.SelectedIndex).ToString
        pstr(1) = "@company_cd" : nstr(1) = ClsGloval.gs_company
        pstr(2) = "@company_cd2" : nstr(2) = ClsGloval.gs_company
        pstr(3) = "@Customer_id" : nstr(3) = il_custid.ToString
        If Not cmn.modMSSSql.ParmExecute(ws, pstr, nstr, True) Then Exit Sub

        Call cmn.cmnModule.sWaitTime(1000, "変更しました")
        Me.Close()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
