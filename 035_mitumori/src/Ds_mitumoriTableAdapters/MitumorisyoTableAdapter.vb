Option Strict Off
Option Explicit On

Namespace Ds_mitumoriTableAdapters

    ''' <summary>Reads one estimate (header, lines, company, payment terms) for the 見積書.</summary>
    Public Class MitumorisyoTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As Ds_mitumori.MitumorisyoDataTable, ByVal com As String, ByVal denno As Decimal, ByVal reg_dt As Date) As Integer
            Dim sql As String = "SELECT m_company.company_name, m_company.daihyo_name, m_company.company_zip, m_company.company_add1, " &
                "m_company.company_add2, m_company.company_tel, m_company.company_fax, t_mitumori_h.mitumori_no, Customer.Customer_name, " &
                "t_mitumori_h.kenmei, t_mitumori_h.teisyutu_dt, t_mitumori_h.biko1, t_mitumori_h.biko2, t_mitumori_h.biko3, t_mitumori_h.tax, " &
                "t_mitumori_d.koumoku, t_mitumori_d.syohin_name, t_mitumori_d.suryo, t_mitumori_d.tani, t_mitumori_d.tanka, t_mitumori_d.amount, " &
                "t_mitumori_h.yukoukigen, t_mitumori_h.ukewatasi, t_mitumori_h.nouki, t_mitumori_h.siharaijouken, t_mitumori_h.tax_kbn, " &
                "t_mitumori_h.tax_rate, Nyukin.nyukin_name, Customer.keisyo, t_mitumori_h.Customer_id AS customer_id " &
                "FROM t_mitumori_h INNER JOIN t_mitumori_d ON t_mitumori_h.company_cd = t_mitumori_d.company_cd " &
                "AND t_mitumori_h.mitumori_no = t_mitumori_d.mitumori_no AND t_mitumori_h.reg_dt = t_mitumori_d.reg_dt " &
                "LEFT OUTER JOIN Customer ON t_mitumori_h.company_cd = Customer.company_cd AND t_mitumori_h.Customer_id = Customer.Customer_id " &
                "LEFT OUTER JOIN Nyukin ON t_mitumori_h.company_cd = Nyukin.company_cd AND t_mitumori_h.siharaijouken = Nyukin.nyukin_cd " &
                "CROSS JOIN m_company " &
                "WHERE m_company.company_cd = @com AND t_mitumori_h.company_cd = @com AND t_mitumori_h.mitumori_no = @denno AND t_mitumori_h.reg_dt = @reg_dt " &
                "ORDER BY t_mitumori_d.sort_no"
            Using con As New Global.System.Data.SqlClient.SqlConnection(Global.mitumori.My.MySettings.Default.TAKUHAI2008ConnectionString),
                  adapter As New Global.System.Data.SqlClient.SqlDataAdapter(sql, con)
                adapter.SelectCommand.Parameters.AddWithValue("@com", com)
                adapter.SelectCommand.Parameters.AddWithValue("@denno", denno)
                adapter.SelectCommand.Parameters.AddWithValue("@reg_dt", reg_dt)
                If ClearBeforeFill Then
                    dataTable.Clear()
                End If
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
