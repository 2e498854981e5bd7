''' <summary>受注検索: the same picker over the company's orders.</summary>
Public Class Frm_search_jutyu
    Inherits Frm_search_mitumori

    Public Sub New()
        Me.Text = "受注検索"
        is_sql = "SELECT h.jutyu_no AS 受注番号, h.jutyu_reg_dt, h.jutyu_dt AS 受注日, c.Customer_name AS お客様名, h.kenmei AS 件名, " &
            "isnull((SELECT SUM(d.amount) FROM t_jutyu_d d WHERE d.company_cd = h.company_cd AND d.jutyu_no = h.jutyu_no AND d.jutyu_reg_dt = h.jutyu_reg_dt), 0) + isnull(h.tax, 0) AS 金額 " &
            "FROM t_jutyu_h h LEFT OUTER JOIN Customer c ON h.company_cd = c.company_cd AND h.Customer_id = c.Customer_id " &
            "WHERE h.company_cd = @com AND isnull(c.Customer_name, '') LIKE @name ORDER BY h.jutyu_no DESC"
        ParentFrm = EnumParentFrm.Jutyu
    End Sub
End Class
