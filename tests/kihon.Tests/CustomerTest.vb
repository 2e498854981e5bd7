Imports Xunit

''' <summary>お客様登録: the customer search screen the menu opens, and the customer screen it opens for a new customer.</summary>
Public Class CustomerTest

    <Fact>
    Public Sub NewCustomerIsRegisteredWithTheNextNumber()
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_kbn, company_cd) VALUES ('ok', 41, 'ok', '846')")
        Dim messages = Dialogs.CollectMessages()
        Using form = MasterTest.Open(Of kihon.Frm_search_cust)("846")
            Dialogs.OnNextDialog(Sub(cust)
                                     MasterTest.Find(Of Control)(cust, "txt_Customer_tel").Text = "0312345678"
                                     MasterTest.Find(Of Control)(cust, "txt_customer_name").Text = "鈴木一郎"
                                     MasterTest.Find(Of Control)(cust, "txt_Customer_kana").Text = "ｽｽﾞｷｲﾁﾛｳ"
                                     MasterTest.Press(cust, "cb_update")
                                     cust.Close()
                                 End Sub)
            MasterTest.Press(form, "cb_cust_add")
        End Using
        Dim rows = Db.Rows("SELECT Customer_id, Customer_kana, Customer_tel FROM Customer WHERE company_cd = '846' AND Customer_name = N'鈴木一郎'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(42, CInt(rows.Rows(0)("Customer_id")))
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
    Public Sub ListIsWrittenToExcel()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (1, '848', N'出力太郎848', N'ｼｭﾂﾘｮｸ', '0', '1')")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim messages = Dialogs.CollectMessages()
        Dim proposed As List(Of String)
        Using form = SearchAll("848")
            proposed = Dialogs.AnswerFileDialog(file)
            MasterTest.Press(form, "cb_export")
        End Using
        Assert.Equal({"お客様データ"}, proposed)
        Using pkg As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(file))
            Dim sheet = pkg.Workbook.Worksheets(1)
            Assert.Contains(Enumerable.Range(1, sheet.Dimension.Columns), Function(c) CStr(sheet.Cells(2, c).Value) = "出力太郎848")
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub DetailedSearchFindsTheBuyersOfAProduct()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (1, '850', N'購入者', N'ｱ', '0', '1'), (2, '850', N'未購入', N'ｲ', '0', '1')")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('850', 'Z850', N'絞込み柚子', 500)")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, Customer_id, company_cd) VALUES (1, '2024-05-10', 1, '850')")
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, Customer_id, syohin_id1, syohin_name1, Syohin_su1, sort_no, company_cd) VALUES (1, '2024-05-10', 1, 1, 'Z850', N'絞込み柚子', 1, 1, '850')")
        Dim messages = Dialogs.CollectMessages()
        Using form = MasterTest.Open(Of kihon.Frm_search_cust)("850")
            Dialogs.OnNextDialog(Sub(condition)
                                     ' Purchase conditions apply to requesters (依頼主).
                                     MasterTest.Find(Of RadioButton)(condition, "rb_irai").Checked = True
                                     MasterTest.Find(Of RadioButton)(condition, "rb_syohin").Checked = True
                                     Dim products = MasterTest.Find(Of CheckedListBox)(condition, "ckxlb_syohin")
                                     products.SetItemChecked(products.Items.IndexOf("絞込み柚子"), True)
                                     MasterTest.Press(condition, "cb_search")
                                 End Sub)
            Dim detail = DirectCast(form.GetType().GetProperty("toolmenu_detail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ToolStripMenuItem)
            detail.PerformClick()
            Dim sheet = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("購入者", sheet.Cells(0, 1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingIsStoppedWhenTheSaveIsRefused()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (3, '954', N'区分太郎', N'ｸﾌﾞﾝ', '0', '1')")
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using form = SearchAll("954")
            Dim grid = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            grid.ActiveSheet.Cells(0, 10).Value = False
            MasterTest.Type(grid, 0, 1, "区分なし")
            form.Close()
            Assert.Contains("1行目の区分が入力されていません。", messages)
            Assert.False(form.IsDisposed)
        End Using
        Dialogs.CollectMessages()
    End Sub

    <Fact>
    Public Sub DetailedSearchWithAProductKindButNoProductTicked()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (1, '955', N'購入者', N'ｱ', '0', '1')")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, Customer_id, company_cd) VALUES (1, '2024-05-10', 1, '955')")
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, Customer_id, syohin_id1, syohin_name1, Syohin_su1, sort_no, company_cd) VALUES (1, '2024-05-10', 1, 1, 'Z955', N'柚子', 1, 1, '955')")
        Dim messages = Dialogs.CollectMessages()
        Using form = MasterTest.Open(Of kihon.Frm_search_cust)("955")
            Dialogs.OnNextDialog(Sub(condition)
                                     MasterTest.Find(Of RadioButton)(condition, "rb_irai").Checked = True
                                     MasterTest.Find(Of RadioButton)(condition, "rb_uke_dt").Checked = True
                                     MasterTest.Find(Of Control)(condition, "txt_dts").Text = "2024/05/01"
                                     MasterTest.Find(Of Control)(condition, "txt_dte").Text = "2024/05/31"
                                     MasterTest.Find(Of RadioButton)(condition, "rb_syohin").Checked = True
                                     MasterTest.Press(condition, "cb_search")
                                 End Sub)
            Dim detail = DirectCast(form.GetType().GetProperty("toolmenu_detail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ToolStripMenuItem)
            detail.PerformClick()
            Dim sheet = MasterTest.Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("購入者", sheet.Cells(0, 1).Value)
        End Using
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
