Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>注文受付検索 (FrmLookupUketukeEntry): each search condition shows the input its query reads.</summary>
Public Class UketukeConditionTest

    <Fact>
    Public Sub AddressConditionTakesTextAndFindsItsLineWhileDeliveryDateTakesDates()
        UketukeTest.TwoLineOrder("3S4", "SAPPORO TODOKE")
        Db.Exec("UPDATE Buy_detail SET Customer_add1 = N'北海道', Customer_add2 = N'札幌市中央区3-3', Customer_add3 = '' WHERE company_cd = '3S4' AND row_no = 2")
        Db.Exec("DELETE FROM m_company WHERE company_cd = '3S4'")
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('3S4', N'テスト商店')")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.FrmLookupUketukeEntry
            form.SetValue(Ui.Glovals("3S4"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Ui.Find(Of RadioButton)(form, "rb_todoke").Checked = True
            Ui.Find(Of RadioButton)(form, "rb2").Checked = True
            Dim text = Ui.Find(Of Control)(form, "txt_sitei")
            Assert.True(text.Visible)
            text.Text = "札幌"
            Ui.Press(form, "cb_search")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("SAPPORO TODOKE", sheet.Cells(0, 6).Value)

            Ui.Find(Of RadioButton)(form, "rb7").Checked = True
            Assert.False(text.Visible)
            Assert.True(Ui.Find(Of Control)(form, "dtp_hidukes").Visible)
        End Using
        Assert.Empty(messages)
    End Sub

End Class
