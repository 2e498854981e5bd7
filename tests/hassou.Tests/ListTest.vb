Imports Xunit

''' <summary>発送時リスト and 依頼主一覧表: the list previews 037's menu opens.</summary>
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

End Class
