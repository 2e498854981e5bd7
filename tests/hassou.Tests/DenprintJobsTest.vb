Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷's side jobs: DM用伝票作成 (Button1) and the count list's double-click.</summary>
Public Class DenprintJobsTest

    <Fact>
    Public Sub DmSlipCarriesTheDmTitles()
        SlipPrintTest.Order("322", 32201, "101", "DM TODOKE")
        Dim messages = Dialogs.CollectMessages()
        Using form = SlipPrintTest.Open("322", "0")
            Ui.Press(form, "cb_search_mi")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            sheet.Cells(0, 0).Value = True
            Dim started = Date.Now.AddSeconds(-1)
            Ui.OnShown("DMSyohin", Sub(dm)
                                       Ui.Find(Of Control)(dm, "ExTextBox1").Text = "DM TITLE ONE"
                                       Ui.Press(dm, "Button5")
                                   End Sub)
            Ui.OnShown("frm_PrintJoken", Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.Press(form, "Button1")
            Assert.NotNull(Printed.PdfWith(started, "DM TITLE ONE"))
        End Using
        Assert.Empty(messages)
        Assert.Equal("1", Db.Scalar("SELECT print_flg FROM Buy_detail WHERE company_cd = '322' AND Denno = 32201"))
    End Sub

    <Fact>
    Public Sub DmPrintWithNoSlipTypeListedDoesNotFail()
        SlipPrintTest.Order("369", 36901, "101", "DM NONE")
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '369'")
        Dim failure As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, a) failure = a.Exception
        AddHandler Application.ThreadException, onError
        Dim messages = Dialogs.CollectMessages()
        Using form = SlipPrintTest.Open("369", "0")
            Ui.OnShown("DMSyohin", Sub(dm)
                                       Try
                                           Ui.Press(dm, "Button5")
                                       Finally
                                           dm.Close()
                                       End Try
                                   End Sub)
            Ui.Press(form, "Button1")
        End Using
        RemoveHandler Application.ThreadException, onError
        If failure IsNot Nothing Then Throw failure
    End Sub

    <Fact>
    Public Sub CountDoubleClickListsTheSlipsOfThatWishDate()
        SlipPrintTest.Order("321", 32101, "101", "KIBO A")
        Dim kibo = Date.Today.AddDays(3)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti, haitatsu_kibo_dt) " &
                "VALUES ('321', 32101, @p0, 2, 2, 101, 3, N'KIBO B', '0', 1, 0, @p1)", Date.Today, kibo)
        Dim messages = Dialogs.CollectMessages()
        Using form = SlipPrintTest.Open("321", "0")
            Dim list = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(2, list.RowCount)
            Dim kensu = Ui.Find(Of FpSpread)(form, "fp_printKensu")
            Dim row = Enumerable.Range(0, kensu.ActiveSheet.RowCount).First(Function(r) CStr(kensu.ActiveSheet.Cells(r, 0).Value) = kibo.ToString("yyyy/MM/dd"))
            Ui.DoubleClickCell(kensu, row, 0)
            Assert.Equal(1, list.RowCount)
            Assert.Contains(Enumerable.Range(0, list.ColumnCount), Function(c) CStr(list.Cells(0, c).Value) = "KIBO B")
        End Using
        Assert.Empty(messages)
    End Sub

End Class
