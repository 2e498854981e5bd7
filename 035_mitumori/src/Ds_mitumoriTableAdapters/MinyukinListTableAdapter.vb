Option Strict Off
Option Explicit On

Namespace Ds_mitumoriTableAdapters

    ''' <summary>Reads the orders of the company whose payment is not settled (未入金一覧表).</summary>
    Public Class MinyukinListTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As Ds_mitumori.MinyukinListDataTable, ByVal com As String) As Integer
            Dim sql As String = "SELECT Customer.Customer_name, t_jutyu_h.jutyu_no AS seikyu_no, t_jutyu_h.seikyu_dt, " &
                "isnull((SELECT SUM(s.amount) FROM t_jutyu_d s WHERE s.company_cd = t_jutyu_h.company_cd AND s.jutyu_no = t_jutyu_h.jutyu_no " &
                "AND s.jutyu_reg_dt = t_jutyu_h.jutyu_reg_dt), 0) + isnull(t_jutyu_h.tax, 0) AS seikyu_amount, " &
                "t_jutyu_h.nyukin_kakutei_flg, Nyukin.nyukin_name, t_jutyu_h.nyukin_dt, t_jutyu_h.nyukin_amount, m_company.company_name " &
                "FROM t_jutyu_h LEFT OUTER JOIN Customer ON t_jutyu_h.company_cd = Customer.company_cd AND t_jutyu_h.Customer_id = Customer.Customer_id " &
                "LEFT OUTER JOIN Nyukin ON t_jutyu_h.company_cd = Nyukin.company_cd AND t_jutyu_h.nyukin_cd = Nyukin.nyukin_cd " &
                "CROSS JOIN m_company " &
                "WHERE m_company.company_cd = @com AND t_jutyu_h.company_cd = @com AND isnull(t_jutyu_h.nyukin_kakutei_flg, '0') <> '1' " &
                "ORDER BY t_jutyu_h.seikyu_dt, t_jutyu_h.jutyu_no"
            Using con As New Global.System.Data.SqlClient.SqlConnection(Global.mitumori.My.MySettings.Default.TAKUHAI2008ConnectionString),
                  adapter As New Global.System.Data.SqlClient.SqlDataAdapter(sql, con)
                adapter.SelectCommand.Parameters.AddWithValue("@com", com)
                If ClearBeforeFill Then
                    dataTable.Clear()
                End If
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
