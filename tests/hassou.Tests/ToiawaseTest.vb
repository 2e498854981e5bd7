Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>問合せ番号登録: frm_toiawase_set as 037's menu opens it; its search and close buttons are wired.</summary>
Public Class ToiawaseTest

    <Fact>
    Public Sub UnregisteredAndRegisteredSlipsAreSearchedApart()
        SlipPrintTest.Order("318", 31801, "101", "TOI TODOKE")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.frm_toiawase_set
            form.SetValue(Ui.Glovals("318"))
            form.Show()
            Application.DoEvents()
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Ui.Press(form, "cb_search_mi")
            Assert.Equal(1, sheet.RowCount)
            Db.Exec("UPDATE Print_status SET Den_toiawase = '123456789012' WHERE company_cd = '318'")
            Ui.Press(form, "cb_search_mi")
            Assert.Equal(0, sheet.RowCount)
            Ui.Press(form, "cb_search_sumi")
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("123456789012", sheet.Cells(0, 4).Value)
            Ui.Press(form, "cb_close")
            Assert.False(form.Visible)
        End Using
        Assert.Empty(messages)
    End Sub

End Class
