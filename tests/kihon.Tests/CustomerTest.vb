Imports Xunit

''' <summary>お客様登録: the customer search screen the menu opens, and the customer screen it opens for a new customer.</summary>
Public Class CustomerTest

    <Fact>
    Public Sub NewCustomerIsRegisteredWithTheNextNumber()
        Dim messages = Dialogs.CollectMessages()
        Using form = MasterTest.Open(Of kihon.Frm_search_cust)("001")
            Dialogs.OnNextDialog(Sub(cust)
                                     MasterTest.Find(Of Control)(cust, "txt_Customer_tel").Text = "0312345678"
                                     MasterTest.Find(Of Control)(cust, "txt_customer_name").Text = "鈴木一郎"
                                     MasterTest.Find(Of Control)(cust, "txt_Customer_kana").Text = "ｽｽﾞｷｲﾁﾛｳ"
                                     MasterTest.Press(cust, "cb_update")
                                     cust.Close()
                                 End Sub)
            MasterTest.Press(form, "cb_cust_add")
        End Using
        Dim rows = Db.Rows("SELECT Customer_id, Customer_kana, Customer_tel FROM Customer WHERE company_cd = '001' AND Customer_name = N'鈴木一郎'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("0312345678", rows.Rows(0)("Customer_tel"))
    End Sub

    <Fact>
    Public Sub CustomerIsFoundByKana()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES (11, '828', N'田中花子', N'ﾀﾅｶﾊﾅｺ', '0451112222', '0', '1'), (12, '828', N'高橋', N'ﾀｶﾊｼ', '0453334444', '0', '1')")
        Dim messages = Dialogs.CollectMessages()
        Using form = MasterTest.Open(Of kihon.Frm_search_cust)("828")
            MasterTest.Find(Of RadioButton)(form, "rb_kana").Checked = True
            MasterTest.Find(Of Control)(form, "txt_con").Text = "ﾀﾅｶ"
            MasterTest.Find(Of GrapeCity.Win.Buttons.GcSplitButton)(form, "cb_search").PerformButtonClick()
            Dim sheet = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            MasterTest.Find(Of RadioButton)(form, "rb_tel").Checked = True
            MasterTest.Find(Of Control)(form, "txt_con").Text = "0453334444"
            MasterTest.Find(Of GrapeCity.Win.Buttons.GcSplitButton)(form, "cb_search").PerformButtonClick()
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("高橋", sheet.Cells(0, 1).Value)
        End Using
    End Sub

    Private Shared Function SearchAll(company As String) As kihon.Frm_search_cust
        Dim form = MasterTest.Open(Of kihon.Frm_search_cust)(company)
        MasterTest.Find(Of RadioButton)(form, "rb_all").Checked = True
        MasterTest.Find(Of GrapeCity.Win.Buttons.GcSplitButton)(form, "cb_search").PerformButtonClick()
        Return form
    End Function

    <Fact>
    Public Sub CustomerIsEditedInTheList()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (3, '836', N'旧姓', N'ｷｭｳｾｲ', '0', '1')")
        Dim messages = Dialogs.CollectMessages()
        Using form = SearchAll("836")
            Dim grid = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Assert.Equal(1, grid.ActiveSheet.RowCount)
            MasterTest.Type(grid, 0, 1, "新姓")
            MasterTest.Press(form, "cb_update")
        End Using
        Assert.Equal("新姓", Db.Scalar("SELECT Customer_name FROM Customer WHERE company_cd = '836' AND Customer_id = 3"))
    End Sub

    <Fact>
    Public Sub CustomerWithPurchasesIsOnlyHiddenOnDelete()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (1, '837', N'購入者', N'ｱ', '0', '1'), (2, '837', N'未購入', N'ｲ', '0', '1')")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, Customer_id, company_cd) VALUES (1, '2024-01-01', 1, '837')")
        Dim messages = Dialogs.CollectMessages()
        Using form = SearchAll("837")
            Dim grid = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            For Each row In {1, 0}
                grid.ActiveSheet.SetActiveCell(row, 1)
                MasterTest.Press(form, "cb_detail_delete")
            Next
            Assert.Equal(0, grid.ActiveSheet.RowCount)
        End Using
        Dim rows = Db.Rows("SELECT Customer_id, non_search_flg, dmejectflg FROM Customer WHERE company_cd = '837'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(1, CInt(rows.Rows(0)("Customer_id")))
        Assert.Equal("1", rows.Rows(0)("non_search_flg").ToString)
        Assert.Equal("1", rows.Rows(0)("dmejectflg").ToString)
    End Sub

    <Fact>
    Public Sub BarcodeLabelsArePrinted()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_zip, Customer_add1, non_search_flg, send_flg) VALUES (1, '838', N'ラベル太郎', N'ﾗﾍﾞﾙ', '1000001', N'東京都千代田区', '0', '1')")
        Dim messages = Dialogs.CollectMessages()
        Using form = SearchAll("838")
            Dim started = Date.Now
            Printed.PrintFromPreview()
            MasterTest.Press(form, "cb_print")
            Assert.NotNull(Printed.NewestPdf(started))
        End Using
    End Sub

End Class
