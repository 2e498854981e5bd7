Imports System.Drawing.Printing

Partial Public Class Cpt_A4_laser_780_ver2_hikae
    ' Pages are drawn by the 780 layout from this class's rows.
    Private layout As New Cpt_A4_laser_780_ver2

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pd.PrintPage
        layout.key = key
        layout.il_page = il_page
        layout.pagePreViewFlg = pagePreViewFlg
        layout.leftmargin = leftmargin
        layout.topmargin = topmargin
        layout.DrawPageOf(ds, fixprintdata, e)
        key = layout.key
        il_page = layout.il_page
        il_totalpage = layout.il_totalpage
        pagePreViewFlg = layout.pagePreViewFlg
    End Sub
End Class
