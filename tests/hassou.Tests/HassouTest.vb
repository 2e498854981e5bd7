Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>発送完了登録: frm_hassou as 037's menu opens it; ship dates set by hand or by scanning the slips' tracking numbers.</summary>
Public Class HassouTest

    Private Shared Function Open(company As String) As hassou.frm_hassou
        Dim form As New hassou.frm_hassou
        form.SetValue(Ui.Glovals(company))
        form.WindowState = FormWindowState.Maximized
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub TickedLinesAreSavedShippedToday()
        SlipPrintTest.Order("324", 32401, "101", "HASSOU TODOKE")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("324")
            Assert.Equal(1, Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Ui.Press(form, "cb_on")
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT kibo_hi FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT Syohin_su1 FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub ScannedTrackingNumbersSetTheShipDateOnce()
        SlipPrintTest.Order("325", 32501, "101", "SCAN TODOKE")
        Db.Exec("INSERT INTO Print_status (Denno, Den_toiawase, den_toroku_dt, row_no, company_cd) VALUES (32501, '325000000011', @p0, 1, '325')", Date.Today)
        Dim day = Date.Today.AddDays(2)
        Dim results As New List(Of String)
        Using form = Open("325")
            Ui.Find(Of TabControl)(form, "TabControl1").SelectedIndex = 1
            Application.DoEvents()
            Ui.Find(Of Control)(form, "dtp_hassou").Text = day.ToString("yyyy/MM/dd")
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list2")
            Dim sheet = spread.ActiveSheet
            For Each scanned In {"325000000011", "325000000011", "999999999999"}
                Dim row = sheet.RowCount - 1
                sheet.Cells(row, 0).Value = scanned
                sheet.SetActiveCell(row, 0)
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {New KeyEventArgs(Keys.Enter)})
                results.Add(CStr(sheet.Cells(row, 1).Value))
            Next
            Assert.Equal(4, sheet.RowCount)
        End Using
        Assert.Equal({"OK    届け先名:SCAN TODOKE", "発送日設定済み    届け先名:SCAN TODOKE", "該当データ無し"}, results)
        Assert.Equal(day, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '325'")))
    End Sub

End Class
