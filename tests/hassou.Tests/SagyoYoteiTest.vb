Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>作業予定入力: Frm_SagyoYotei as the order screen's calendar button and 045's 作業予定 open it.</summary>
Public Class SagyoYoteiTest

    Private Shared Sub TypeCell(spread As FpSpread, row As Integer, col As Integer, text As String)
        spread.ActiveSheet.SetActiveCell(row, col)
        spread.EditMode = True
        spread.EditingControl.Text = text
        spread.EditMode = False
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub TypedTaskIsSavedAndAChangedOneUpdated()
        Db.Exec("DELETE FROM t_task WHERE company_cd = '383'")
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'前任', N'検品', '0', '383')", Date.Today)
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.Frm_SagyoYotei
            form.SetValue(Ui.Glovals("383"))
            form.Show()
            Application.DoEvents()
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list")
            Assert.Equal(2, spread.ActiveSheet.RowCount)
            Ui.Find(Of Control)(form, "txt_dts").Text = Date.Today.AddDays(-7).ToString("yyyy/MM/dd")
            TypeCell(spread, 0, 3, "検品済")
            TypeCell(spread, 1, 0, Date.Today.ToString("yyyy/MM/dd"))
            TypeCell(spread, 1, 2, "担当A")
            TypeCell(spread, 1, 3, "箱詰め")
            Ui.Press(form, "cb_update")
            Assert.Equal(3, spread.ActiveSheet.RowCount)
            Assert.Empty(messages)
        End Using
        Dim rows = Db.Rows("SELECT tanto, comment, hiduke FROM t_task WHERE company_cd = '383' ORDER BY id")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("検品済", rows.Rows(0)("comment"))
        Assert.Equal("担当A", rows.Rows(1)("tanto"))
        Assert.Equal("箱詰め", rows.Rows(1)("comment"))
        Assert.Equal(Date.Today, CDate(rows.Rows(1)("hiduke")).Date)
    End Sub

    <Fact>
    Public Sub ATaskMovedToAnotherDayIsSavedOnThatDay()
        Db.Exec("DELETE FROM t_task WHERE company_cd = '393'")
        Db.Exec("INSERT INTO t_task (hiduke, tanto, comment, kanryo_flg, company_cd) VALUES (@p0, N'担当', N'発送', '0', '393')", Date.Today)
        Using form As New hassou.Frm_SagyoYotei
            form.SetValue(Ui.Glovals("393"))
            form.Show()
            Application.DoEvents()
            TypeCell(Ui.Find(Of FpSpread)(form, "fp_list"), 0, 0, Date.Today.AddDays(1).ToString("yyyy/MM/dd"))
            Ui.Press(form, "cb_update")
        End Using
        Assert.Equal(Date.Today.AddDays(1), CDate(Db.Scalar("SELECT hiduke FROM t_task WHERE company_cd = '393'")).Date)
        Db.Exec("DELETE FROM t_task WHERE company_cd = '393'")
    End Sub

End Class
