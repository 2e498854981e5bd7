Namespace DsListTableAdapters

    ''' <summary>
    ''' 頒布会名簿: the members of one roster (m_hanpukai) with their customer data.
    ''' </summary>
    Public Class meibo_listTableAdapter
        Inherits System.ComponentModel.Component

        Public Property Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(My.MySettings.Default.TAKUHAI2008ConnectionString)
        Public Property CommandTimeout As Integer = 30

        Public Function Fill(ByVal dataTable As DsList.meibo_listDataTable, ByVal meibo_id As Object, ByVal com As String) As Integer
            Dim sql As String = "SELECT m.meibo_name, m.meibo_id, m.company_cd, c.Customer_id, c.Customer_name, c.Customer_kana, c.Customer_zip, c.Customer_add1, c.Customer_add2, " &
                "c.Customer_add3, c.Customer_tel, c.Customer_fax, c.Customer_keitai, c.Customer_email, c.Customer_name2, c.send_flg, c.receive_flg, " &
                "c.seikyu_flg, c.keisyo, c.cust_bunrui, c.cust_memo, c.cust_memo2, c.priority_cd, c.priority_comment, c.Customer_tel2, k.create_flg, k.nyukai_dt, k.taikai_dt, k.sort_no " &
                "FROM m_hanpu_meibo m INNER JOIN m_hanpukai k ON m.company_cd = k.company_cd AND m.meibo_id = k.meibo_id " &
                "INNER JOIN Customer c ON k.company_cd = c.company_cd AND k.Customer_id = c.Customer_id " &
                "WHERE m.company_cd = @com AND m.meibo_id = @meibo_id ORDER BY c.Customer_kana, c.Customer_id"
            Using da As New SqlClient.SqlDataAdapter(sql, Connection)
                da.SelectCommand.CommandTimeout = CommandTimeout
                da.SelectCommand.Parameters.AddWithValue("@com", com)
                da.SelectCommand.Parameters.AddWithValue("@meibo_id", meibo_id)
                dataTable.Clear()
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' 抽出者リスト: the customers put in w_cust_print by this user, with their info-mail template.
    ''' </summary>
    Public Class selected_listTableAdapter
        Inherits System.ComponentModel.Component

        Public Property Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(My.MySettings.Default.TAKUHAI2008ConnectionString)
        Public Property CommandTimeout As Integer = 30

        Public Function Fill(ByVal dataTable As DsList.selected_listDataTable, ByVal com As String) As Integer
            Dim sql As String = "SELECT c.Customer_id, c.Customer_name, c.Customer_kana, c.Customer_zip, c.Customer_add1, c.Customer_add2, c.Customer_add3, " &
                "c.Customer_tel, c.Customer_fax, c.Customer_keitai, c.Customer_email, c.Customer_name2, c.send_flg, c.receive_flg, c.seikyu_flg, c.keisyo, " &
                "m_company.company_name, h.hinagata_name, c.ohina_id AS hinagata_id " &
                "FROM w_cust_print w INNER JOIN Customer c ON w.company_cd = c.company_cd AND w.Customer_id = c.Customer_id " &
                "INNER JOIN m_company ON w.company_cd = m_company.company_cd " &
                "LEFT JOIN t_mail_hinagata h ON h.kbn = '5' AND h.id = c.ohina_id " &
                "WHERE w.company_cd = @com AND w.sysuser = SYSTEM_USER ORDER BY c.Customer_kana, c.Customer_id"
            Using da As New SqlClient.SqlDataAdapter(sql, Connection)
                da.SelectCommand.CommandTimeout = CommandTimeout
                da.SelectCommand.Parameters.AddWithValue("@com", com)
                dataTable.Clear()
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
