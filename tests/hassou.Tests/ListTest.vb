Imports Xunit

''' <summary>The list previews: 発送時リスト, 依頼主一覧表, 発送一覧表 and 発送予定一覧表 as 037's menu opens them, the receipt, and the lists the search screens print.</summary>
Public Class ListTest

    <Fact>
    Public Sub ShippingCautionListShowsOnlyFlaggedOrders()
        SlipPrintTest.Order("314", 31401, "101", "CAUTION TODOKE")
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, tyui_flg) VALUES ('314', 31402, @p0, 1, N'PLAIN', '0')", Date.Today)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg) VALUES ('314', 31402, @p0, 1, 1, 101, 2, N'PLAIN TODOKE', '0')", Date.Today)
        Db.Exec("UPDATE Buy SET tyui_flg = '1' WHERE company_cd = '314' AND Denno = 31401")
        Db.Exec("UPDATE Buy_detail SET hasou_dt = @p0 WHERE company_cd = '314'", Date.Today)
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.Frm_HassouTyuiList
            form.w_title = "発送時リスト"
            form.list_name = "HassouTyuiList"
            form.SetValue(Ui.Glovals("314"))
            form.Show()
            Application.DoEvents()
            Dim rows = Ui.Shown(form)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("CAUTION TODOKE", rows.Rows(0)("todoke_name"))
        End Using
    End Sub

    <Fact>
    Public Sub SenderListShowsTheLiveSenders()
        Db.Exec("DELETE FROM Customer WHERE company_cd = '315'")
        Db.Exec("DELETE FROM m_company WHERE company_cd = '315'")
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('315', N'リスト商店')")
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES " &
                "('315', 1, N'依頼一郎', 'ｲﾗｲ', '03-1', '0', '1'), ('315', 2, N'削除済', 'ｻｸｼﾞｮ', '03-2', '1', '1'), ('315', 3, N'届先のみ', 'ﾄﾄﾞｹ', '03-3', '0', '0')")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.Frm_irai_list
            form.SetValue(Ui.Glovals("315"))
            form.Show()
            Application.DoEvents()
            Assert.Equal("依頼主一覧表", form.Text)
            Dim rows = Ui.Shown(form)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("依頼一郎", rows.Rows(0)("Customer_name"))
            Assert.Equal("リスト商店", rows.Rows(0)("company_name"))
        End Using
    End Sub

    ''' <summary>Presses 印刷 and answers the print dialog with OK; the PDF that holds the text.</summary>
    Private Shared Function PrintList(form As Form, expected As String) As String
        Dim started = Date.Now.AddSeconds(-1)
        Dim ok As New Timer With {.Interval = 200}
        AddHandler ok.Tick, Sub()
                                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
                                If f Is Nothing OrElse Not f.GetType().FullName.Contains("DialogForm") Then Return
                                ok.Stop()
                                DirectCast(f.AcceptButton, IButtonControl).PerformClick()
                            End Sub
        ok.Start()
        Ui.Press(form, "cb_print")
        Return Printed.PdfWith(started, expected)
    End Function

    Private Shared Sub ShippedAndWaitingLines(company As String, denno As Integer)
        SlipPrintTest.Order(company, denno, "101", "SHIPPED LINE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg) VALUES (@p0, @p1, @p2, 2, 2, 101, 3, N'WAITING LINE', '0')", company, denno, Date.Today)
        Db.Exec("UPDATE Buy_detail SET hasou_dt = @p1 WHERE company_cd = @p0 AND row_no = 1", company, Date.Today)
    End Sub

    Private Shared Function OpenList(company As String, title As String, listName As String) As hassou.FrmListPreview
        Dim form As New hassou.FrmListPreview
        form.w_title = title
        form.list_name = listName
        form.SetValue(Ui.Glovals(company))
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub ShippingListShowsTheShippedLinesAndPrintsThem()
        ShippedAndWaitingLines("385", 38501)
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenList("385", "発送一覧表", "HassouCheckList")
            Dim rows = Ui.Shown(form)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("SHIPPED LINE", rows.Rows(0)("todoke_name"))
            Assert.NotNull(PrintList(form, "SHIPPED L"))
        End Using
    End Sub

    <Fact>
    Public Sub PlanListShowsTheUnshippedLines()
        ShippedAndWaitingLines("386", 38601)
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenList("386", "発送予定一覧表", "YoteiList")
            Ui.Find(Of RadioButton)(form, "rb_mihassou").Checked = True
            Ui.Press(form, "cb_search")
            Dim rows = Ui.Shown(form)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("WAITING LINE", rows.Rows(0)("todoke_name"))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptShowsTheOrder()
        SlipPrintTest.Order("387", 38701, "101", "RECEIPT TODOKE")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '387'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'APPLE', 1200, '387')")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.FrmListPreview
            form.list_name = "ryosyusyo"
            form.w_title = "領収書印刷"
            form.denno = 38701
            form.dt = Date.Today
            form.SetValue(Ui.Glovals("387"))
            form.Show()
            Application.DoEvents()
            Dim rows = Ui.Shown(form).Rows.Cast(Of DataRow)
            Assert.NotEmpty(rows)
            Assert.All(rows, Sub(r) Assert.Equal(38701, CInt(r("Denno"))))
            Assert.Contains(rows, Function(r) r.ItemArray.Contains("RECEIPT TODOKE"))
        End Using
    End Sub

    <Fact>
    Public Sub LandscapeDeliveryNoteShowsTheSecondAddressLine()
        SlipPrintTest.Order("366", 36601, "101", "YOKO TODOKE")
        Db.Exec("UPDATE Buy_detail SET Customer_add2 = N'梅田ビル5F' WHERE company_cd = '366'")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '366'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'APPLE', 1200, '366')")
        Using form As New hassou.FrmListPreview
            form.list_name = "nohinyoko"
            form.w_title = "納品書印刷"
            form.denno = 36601
            form.dt = Date.Today
            form.SetValue(Ui.Glovals("366"))
            form.Show()
            Application.DoEvents()
            Assert.Contains(Ui.Shown(form).Rows.Cast(Of DataRow), Function(r) r("todoke_add2").Equals("梅田ビル5F"))
        End Using
    End Sub

    ''' <summary>The list the caller's print button opens: its rows, then printed.</summary>
    Friend Shared Function ListOpenedBy(form As Form, expected As String) As DataTable
        Dim rows As DataTable = Nothing
        Dim pdf As String = Nothing
        Ui.OnShown("FrmListPreview", Sub(preview)
                                         Try
                                             rows = Ui.Shown(preview)
                                             pdf = PrintList(preview, expected)
                                         Finally
                                             preview.Close()
                                         End Try
                                     End Sub)
        Ui.Press(form, "cb_print")
        Assert.NotNull(pdf)
        Return rows
    End Function

    <Fact>
    Public Sub OrderSearchListIsPrinted()
        SlipPrintTest.Order("388", 38801, "101", "LISTED TODOKE")
        Db.Exec("UPDATE Buy SET seikyu_taisyo_flg = '1', seikyu_print_flg = '0' WHERE company_cd = '388'")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.FrmLookupUketukeEntry
            form.SetValue(Ui.Glovals("388"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Ui.Press(form, "cb_search")
            Dim rows = ListOpenedBy(form, "LISTED")
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("LISTED TODOKE", rows.Rows(0)("todoke_name"))
        End Using
    End Sub

    <Fact>
    Public Sub ShippingStateListIsPrinted()
        SlipPrintTest.Order("389", 38901, "101", "JOKYO TODOKE")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '389'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('A1', N'APPLE', 1200, '389')")
        Db.Exec("UPDATE Buy_detail SET hasou_dt = @p0 WHERE company_cd = '389'", Date.Today)
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.frm_haso_jokyo
            form.SetValue(Ui.Glovals("389"))
            form.Show()
            Application.DoEvents()
            Ui.Press(form, "Button1")
            Dim rows = ListOpenedBy(form, "APPLE")
            Assert.Contains(rows.Rows.Cast(Of DataRow), Function(r) r.ItemArray.Contains("APPLE"))
        End Using
    End Sub

End Class
