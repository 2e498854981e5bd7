''' <summary>
''' The caller's screen for an incoming number: the customer whose phone, second phone or mobile
''' matches, or a new customer with the number filled in.
''' </summary>
Public Class Frm_Cti
    Inherits Frm_CTIcust

    Public is_num As String = ""

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim id As String = Nothing
        Dim num As String = is_num.Replace("-", "")
        Dim con As New System.Data.OleDb.OleDbConnection
        If cmn.modMSSSql.MSSSqlConnect(con, True) Then
            Try
                con.Open()
                Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT TOP 1 customer_id FROM customer WHERE company_cd = ? AND (replace(customer_tel, '-', '') = ? OR replace(customer_tel2, '-', '') = ? OR replace(customer_keitai, '-', '') = ?) ORDER BY customer_id", con)
                cmd.Parameters.AddWithValue("company_cd", ClsGloval.gs_company)
                cmd.Parameters.AddWithValue("tel", num)
                cmd.Parameters.AddWithValue("tel2", num)
                cmd.Parameters.AddWithValue("keitai", num)
                Dim ret As Object = cmd.ExecuteScalar()
                If ret IsNot Nothing AndAlso Not IsDBNull(ret) Then id = ret.ToString()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                con.Dispose()
            End Try
        End If

        ParentFrm = EnumParentFrm.menu
        If id Is Nothing Then
            RowStatus = EnumRowStatus.new_row
            MyBase.OnLoad(e)
            Uct_cust_main1.txt_Customer_tel.Text = is_num
        Else
            RowStatus = EnumRowStatus.update_row
            il_custid = id
            MyBase.OnLoad(e)
        End If
    End Sub

End Class
