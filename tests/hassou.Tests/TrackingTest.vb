Imports Xunit

''' <summary>送り状追跡: frm_SelectToiawase and Frm_tuiseki as 037's menu opens them; a slip looked up by its tracking number.</summary>
Public Class TrackingTest

    <Fact>
    Public Sub TrackingNumberOpensItsSlipOnTheTrackingScreen()
        SlipPrintTest.Order("373", 37301, "101", "TUISEKI TODOKE")
        Db.Exec("INSERT INTO Print_status (Denno, Den_toiawase, den_toroku_dt, row_no, company_cd) VALUES (37301, '373000000013', @p0, 1, '373')", Date.Today)
        Dim messages = Dialogs.CollectMessages()
        Dim sel As New hassou.frm_SelectToiawase
        sel.SetValue(Ui.Glovals("373"))
        sel.Show()
        Application.DoEvents()
        Ui.Find(Of Control)(sel, "txt_toi").Text = "373999999999"
        Ui.Press(sel, "cb_toiawase")
        Assert.False(sel.ib_rt)
        Ui.Find(Of Control)(sel, "txt_toi").Text = "373000000013"
        Ui.Press(sel, "cb_toiawase")
        Assert.True(sel.ib_rt)
        Assert.Equal("etc", sel.ib_mode)
        Using form As New hassou.Frm_tuiseki
            form.SetValue(Ui.Glovals("373"))
            form.il_no = sel.il_denno
            form.idt_uketuke = sel.idt_dt
            form.il_row = sel.il_row
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Assert.Equal("373000000013", Ui.Find(Of Control)(form, "txt_den_toiawase").Text)
            Assert.Equal("037301", Ui.Find(Of Control)(form, "txt_denno").Text)
            Assert.Equal("TUISEKI TODOKE", Ui.Find(Of Control)(form, "txt_todoke_name").Text)
        End Using
        sel.Dispose()
        Assert.Equal({"入力された問い合わせ番号は登録されていません"}, messages)
    End Sub

End Class
