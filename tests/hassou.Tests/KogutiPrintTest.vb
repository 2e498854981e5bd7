Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>小口伝票印刷: frm_koguti_print as 037's menu opens it; the ticked lines' small-parcel labels are queued and printed.</summary>
Public Class KogutiPrintTest

    <Fact>
    Public Sub TickedLinesSmallParcelLabelsArePrinted()
        SlipPrintTest.Order("326", 32601, "101", "KOGUTI LABEL")
        Db.Exec("UPDATE User_DenType SET dentype_koguti = '108' WHERE company_cd = '326'")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '326', '108', N'ラベル', '1', 0, 0, 'PDF', 'A4')")
        Db.Exec("UPDATE Buy_detail SET print_su_koguti = 2 WHERE company_cd = '326'")
        Db.Exec("DELETE FROM PrintKoguti WHERE username = SYSTEM_USER")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form As New hassou.frm_koguti_print
            form.SetValue(Ui.Glovals("326"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Assert.Equal(1, Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Dialogs.OnNextDialog(Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.OnShown("Frm_Preview_Free", Sub(preview)
                                               For i = 1 To 20
                                                   Application.DoEvents()
                                                   Threading.Thread.Sleep(50)
                                               Next
                                               Ui.OnShown("Frm_Margin", Sub(margin) Ui.Press(margin, "cb_ok"))
                                               Ui.Press(preview, "cb_print")
                                           End Sub)
            Ui.Press(form, "cb_print")
        End Using
        Dim pdf = Printed.PdfWith(started, "KOGUTI LABEL")
        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Assert.NotNull(pdf)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM PrintKoguti WHERE username = SYSTEM_USER")))
    End Sub

    <Fact>
    Public Sub OrderNumberButtonOpensTheOrder()
        SlipPrintTest.Order("3H2", 32602, "101", "KOGUTI ORDER")
        Db.Exec("UPDATE User_DenType SET dentype_koguti = '108' WHERE company_cd = '3H2'")
        Dim messages = Dialogs.CollectMessages()
        Dim opened As String = Nothing
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Using form As New hassou.frm_koguti_print
            form.SetValue(Ui.Glovals("3H2"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Ui.OnShown("frm_uketuke", Sub(order)
                                          opened = Ui.Find(Of Control)(order, "txt_no").Text
                                          order.Hide()
                                      End Sub)
            Ui.ClickCell(Ui.Find(Of FpSpread)(form, "fp_list"), 0, 1)
        End Using
        Assert.Equal("032602", opened)
    End Sub

End Class
