''' <summary>
''' 売上伝票(A5): the receipt and its copy, one above the other on one sheet, hooked to a PrintDocument's PrintPage.
''' </summary>
Public Class Cls_uriageDenpyo
    Public total_amount As Long
    Public azukari As Long
    Public oturi As Long
    Public dtPrint As DataTable
    Public denno As String = ""
    Public uriage_dt As String = ""

    Public Sub pd_uriage_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim p As New cmn.c_listdraw
        p.list = e
        p.setmargin(My.Settings.xmagin, My.Settings.ymargin)

        Dim cls_com As New cls.cls_company()
        cls_com.SearchKey(ClsGloval.gs_company)

        '上に領収書、下に控え
        PrintHalf(p, cls_com, "領  収  書", 0.5)
        PrintHalf(p, cls_com, "領  収  書  控", 13.3)

        cls_com.Dispose()
        e.HasMorePages = False
    End Sub

    Private Sub PrintHalf(ByVal p As cmn.c_listdraw, ByVal cls_com As cls.cls_company, ByVal title As String, ByVal top As Decimal)
        Dim y As Decimal

        p.stringLCB(title, 0.5, top, 7, 0.8, 18)
        p.stringRC("レジ№：" & ClsGloval.gs_regno, 0.5, top, 16.5, 0.4, 10)
        p.stringRC(uriage_dt, 0.5, top + 0.5, 16.5, 0.4, 10)
        p.stringLC("　　　　　　　　　　　　　　様", 0.5, top + 1.3, 14, 0, 0)
        p.line(0.5, top + 1.8, 8.2, top + 1.8, 0.3)

        '明細
        y = top + 2.2
        p.stringLC("商品", 0.5, y, 10, 8, 0.5)
        p.stringRC("単価", 8.5, y, 2.1, 0.5, 10)
        p.stringRC("数量", 10.6, y, 3, 0.5, 10)
        p.stringRC("金額", 13.6, y, 3.3, 0.5, 10)
        p.line(0.5, y + 0.5, 16.9, y + 0.5, 0.3)
        y = y + 0.6
        For Each dr As DataRow In dtPrint.Rows
            p.stringLC(dr("syohin_name"), 0.5, y, 10, 8, 0.45)
            p.stringRC(CDec(dr("syohin_tanka")).ToString("#,##0"), 8.5, y, 2.1, 0.45, 10)
            p.stringRC(CDec(dr("syohin_su")).ToString("#,##0"), 10.6, y, 3, 0.45, 10)
            p.stringRC(CDec(dr("syohin_amount")).ToString("#,##0"), 13.6, y, 3.3, 0.45, 10)
            y = y + 0.45
        Next
        p.line(0.5, y + 0.1, 16.9, y + 0.1, 0.3)

        '合計
        y = y + 0.3
        p.stringLCB("合　計", 8.5, y, 5, 0.6, 12)
        p.stringRCB(total_amount.ToString("#,##0"), 13.6, y, 3.3, 0.6, 12)
        y = y + 0.6
        p.stringLC("お預かり", 8.5, y, 10, 5, 0.5)
        p.stringRC(azukari.ToString("#,##0"), 13.6, y, 3.3, 0.5, 10)
        y = y + 0.5
        p.stringLC("釣銭", 8.5, y, 10, 5, 0.5)
        p.stringRC(oturi.ToString("#,##0"), 13.6, y, 3.3, 0.5, 10)

        '取扱店
        y = y + 0.7
        p.stringLC("お問合せ番号:" & denno, 0.5, y, 10, 8, 0.5)
        p.stringRC("取扱店　" & cls_com.company_name, 0.5, y, 16.4, 0.4, 10)
        p.stringRC(cls_com.company_add1 & " " & cls_com.company_add2, 0.5, y + 0.4, 16.4, 0.4, 10)
        p.stringRC("TEL " & cls_com.company_tel, 0.5, y + 0.8, 16.4, 0.4, 10)
    End Sub
End Class
