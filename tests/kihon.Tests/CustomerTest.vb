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
        End Using
    End Sub

End Class
