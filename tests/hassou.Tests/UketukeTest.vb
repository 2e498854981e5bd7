Imports FarPoint.Win.Spread
Imports GrapeCity.Win.MultiRow
Imports Xunit

''' <summary>注文受付修正: an order found through frm_SelectUketuke opens in frm_uketuke as 037's menu opens it; edit, delete, split.</summary>
Public Class UketukeTest

    ''' <summary>An order entered through the form, with a second recipient line added beside it.</summary>
    Friend Shared Sub TwoLineOrder(company As String, second As String)
        Dialogs.CollectMessages()
        OrderTest.EnterOrder(company)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, Customer_add1, Customer_tel, syohin_id1, syohin_name1, Syohin_su1, Syohin_tanka1, Syohin_amount1, print_flg, print_su, print_su_koguti) " &
                "SELECT company_cd, Denno, den_toroku_dt, 2, 2, dentype, Customer_id, @p1, Customer_add1, Customer_tel, syohin_id1, syohin_name1, 2, 1200, 2400, '0', 1, 0 FROM Buy_detail WHERE company_cd = @p0", company, second)
    End Sub

    ''' <summary>The menu's 注文受付修正: the selector lists the company's newest orders; a double-click opens one in frm_uketuke.</summary>
    Friend Shared Function OpenThroughSelector(company As String) As hassou.frm_uketuke
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Dim g = Ui.Glovals(company)
        g.gs_inidenpyo = "101"
        Dim no As Long, dt As Date
        Using sel As New hassou.frm_SelectUketuke
            sel.SetValue(g)
            sel.Show()
            Application.DoEvents()
            Dim spread = Ui.Find(Of FpSpread)(sel, "fp_list")
            Assert.Equal(1, spread.ActiveSheet.RowCount)
            Ui.DoubleClickCell(spread, 0, 0)
            Assert.True(sel.ib_rt)
            Assert.Equal("no", sel.is_kbn)
            no = sel.il_no
            dt = sel.idt_dt
        End Using
        Assert.Equal(CLng(Db.Scalar("SELECT Denno FROM Buy WHERE company_cd = @p0", company)), no)
        Dim form As New hassou.frm_uketuke(g)
        form.SetValue(g)
        form.ue_query(no, dt, company)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend answering As Timer

    ''' <summary>Message boxes from now on: texts kept, those holding the question answered Yes, the others closed.</summary>
    Friend Function AnswerYes(question As String) As List(Of String)
        Dialogs.CollectMessages()
        GetType(Dialogs).GetField("messageTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing).Stop()
        Dim seen As New List(Of String)
        answering = New Timer With {.Interval = 100}
        AddHandler answering.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                           Dim text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
                                           seen.Add(text)
                                           Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)
                                           If text.Contains(question) AndAlso yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                                       Next
                                   End Sub
        answering.Start()
        Return seen
    End Function

    <Fact>
    Public Sub ChangedQuantityOfAFoundOrderIsSaved()
        Dim messages = Dialogs.CollectMessages()
        OrderTest.EnterOrder("331")
        Using form = OpenThroughSelector("331")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Assert.Equal("届先太郎", detail.GetValue(0, "customer_name"))
            Ui.Type(detail, 0, "syohin_su1", "4")
            Ui.Press(form, "cb_save")
        End Using
        Dim row = Db.Rows("SELECT Syohin_su1, Syohin_amount1 FROM Buy_detail WHERE company_cd = '331'").Rows(0)
        Assert.Equal(4, CInt(row("Syohin_su1")))
        Assert.Equal(4800, CInt(row("Syohin_amount1")))
    End Sub

    <Fact>
    Public Sub DeletedOrderLeavesNoRows()
        TwoLineOrder("332", "SECOND TODOKE")
        Dim messages = AnswerYes("削除します")
        Try
            Using form = OpenThroughSelector("332")
                Ui.Press(form, "cb_delete")
                Assert.Equal("", Ui.Find(Of Control)(form, "txt_no").Text)
            End Using
        Finally
            answering.Stop()
        End Try
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '332'")))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '332'")))
    End Sub

    <Fact>
    Public Sub SplitMovesTheTickedRecipientToANewOrder()
        TwoLineOrder("333", "SECOND TODOKE")
        Dim first = CLng(Db.Scalar("SELECT Denno FROM Buy WHERE company_cd = '333'"))
        Dim messages = Dialogs.CollectMessages()
        Dim listed As Integer = -1
        Using form = OpenThroughSelector("333")
            Ui.OnShown("FrmLookupdiv", Sub(div)
                                           Dim sheet = Ui.Find(Of FpSpread)(div, "fp_list").ActiveSheet
                                           listed = sheet.RowCount
                                           sheet.Cells(1, 0).Value = True
                                           Ui.Press(div, "Button1")
                                       End Sub)
            Ui.Press(form, "cb_div")
            Assert.Equal("届先太郎", Ui.Find(Of GcMultiRow)(form, "Uc_detail1").GetValue(0, "customer_name"))
        End Using
        Assert.Equal(2, listed)
        Dim orders = Db.Rows("SELECT b.Denno, d.Customer_name, d.row_no FROM Buy b JOIN Buy_detail d ON d.company_cd = b.company_cd AND d.Denno = b.Denno AND d.den_toroku_dt = b.den_toroku_dt WHERE b.company_cd = '333' ORDER BY b.Denno")
        Assert.Equal(2, orders.Rows.Count)
        Assert.Equal(first, CLng(orders.Rows(0)("Denno")))
        Assert.Equal("届先太郎", orders.Rows(0)("Customer_name"))
        Assert.NotEqual(first, CLng(orders.Rows(1)("Denno")))
        Assert.Equal("SECOND TODOKE", orders.Rows(1)("Customer_name"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '333'")))
        Assert.Contains(CLng(orders.Rows(1)("Denno")).ToString & "で登録しました。", messages)
    End Sub

    ''' <summary>Opens a found order with its names in the short text looked for in the PDF (the plain report cuts its cells short), presses the print button and answers the dialogs.</summary>
    Private Sub PrintOrder(company As String, todoke As String, button As String, Optional dialog As String = Nothing, Optional answer As Action(Of Form) = Nothing, Optional paid As Boolean = False)
        Dim messages = Dialogs.CollectMessages()
        OrderTest.EnterOrder(company)
        Db.Exec("DELETE FROM m_company WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO m_company (company_cd, company_name, hasusyori_kbn, tax_rates) VALUES (@p0, N'テスト商店', '0', 0.1)", company)
        Db.Exec("UPDATE Buy_detail SET Customer_name = @p1 WHERE company_cd = @p0", company, todoke)
        If paid Then
            Db.Exec("UPDATE Buy SET seikyu_taisyo_flg = '0', seikyu_print_flg = '0', seikyu_no = 3390, seikyu_reg_dt = @p1 WHERE company_cd = @p0", company, Date.Today)
            Db.Exec("DELETE FROM t_seikyu WHERE company_cd = @p0", company)
            Db.Exec("INSERT INTO t_seikyu (company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, nyukin_kakutei_flg, nyukin_dt, seikyu_amount) VALUES (@p0, 3390, @p1, 1, '1', @p1, 1200)", company, Date.Today)
        End If
        Db.Exec("UPDATE Buy SET Customer_name = @p1 WHERE company_cd = @p0", company, todoke & "I")
        Db.Exec("UPDATE Customer SET Customer_name = @p1 WHERE company_cd = @p0 AND Customer_id = (SELECT Customer_id FROM Buy WHERE company_cd = @p0)", company, todoke & "I")
        Dim started = Date.Now.AddSeconds(-1)
        Using form = OpenThroughSelector(company)
            PrintDialogAccepted()
            If dialog IsNot Nothing Then Ui.OnShown(dialog, answer)
            Ui.Press(form, button)
        End Using
        Assert.True(Printed.PdfWith(started, todoke) IsNot Nothing, String.Join(" | ", messages))
    End Sub

    ''' <summary>Presses OK in the print dialog once it is up (Mono's dialog is titled "Print").</summary>
    Private Shared Sub PrintDialogAccepted()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = "Print" AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               f.AcceptButton.PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub ConfirmationListIsPrinted()
        PrintOrder("334", "KK334", "Button2")
    End Sub

    <Fact>
    Public Sub InvoiceOfTheOrderIsPrinted()
        Dim amount As Object = Nothing
        PrintOrder("335", "SK335", "cb_seikyu", "Frm_seikyu_meisai", Sub(meisai)
                                                             amount = Db.Scalar("SELECT seikyu_amount FROM temp_seikyu WHERE company_cd = '335'")
                                                             PrintDialogAccepted()
                                                             Ui.Press(meisai, "cb_print")
                                                             meisai.Close()
                                                         End Sub)
        Assert.Equal(1200, CInt(amount))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '335' AND seikyu_no IS NOT NULL")))
    End Sub

    <Fact>
    Public Sub DeliveryNoteIsPrinted()
        PrintOrder("336", "NH336", "cb_nohin", "Frm_NohinPrintJoken", Sub(joken)
                                                          Ui.OnShown("FrmListPreview", Sub(preview)
                                                                                           PrintDialogAccepted()
                                                                                           Ui.Press(preview, "cb_print")
                                                                                           preview.Close()
                                                                                       End Sub)
                                                          Ui.Press(joken, "cb_ok")
                                                      End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptOfAPaidOrderIsPrinted()
        PrintOrder("339", "RS339", "cb_ryosyu", "FrmListPreview", Sub(preview)
                                                                     PrintDialogAccepted()
                                                                     Ui.Press(preview, "cb_print")
                                                                     preview.Close()
                                                                 End Sub, paid:=True)
    End Sub

    ''' <summary>F12 送り状印刷: after the condition dialog the slips of the order's lines go to the printer and the lines are marked printed; the order shown again keeps them so on the next save.</summary>
    <Fact>
    Public Sub SlipsOfTheOrderArePrintedAndMarked()
        TwoLineOrder("340", "SECOND TODOKE")
        Db.Exec("UPDATE Buy_detail SET Customer_zip = '5300340' WHERE company_cd = '340'")
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1', left_margin = 0, top_margin = 0, default_printer = 'PDF', prtname = 'A4' WHERE company_cd = '340'")
        Db.Exec("DELETE FROM m_company WHERE company_cd = '340'")
        Db.Exec("INSERT INTO m_company (company_cd, company_name, daihyo_name, company_zip, company_add1, company_tel) VALUES ('340', N'テスト商店', N'代表', '1000001', N'東京都千代田区', '03-0000-0000')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = OpenThroughSelector("340")
            Ui.OnShown("frm_PrintJoken", Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.Press(form, "cb_print")
            Ui.Press(form, "cb_save")
        End Using
        Assert.True(Printed.PdfWith(started, "530-0340") IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '340' AND print_flg = '1' AND print_dt IS NOT NULL")))
    End Sub

    ''' <summary>商品別合計数量 (a footer button of the lines): the quantities and amounts of each product over all lines.</summary>
    <Fact>
    Public Sub ProductTotalsSumTheLines()
        TwoLineOrder("343", "SECOND TODOKE")
        Dim messages = Dialogs.CollectMessages()
        Dim shown As New List(Of String)
        Using form = OpenThroughSelector("343")
            Ui.OnShown("Frm_uketuke_Total", Sub(total)
                                                Dim sheet = Ui.Find(Of FpSpread)(total, "fp_list").ActiveSheet
                                                For c = 0 To 4
                                                    shown.Add(CStr(sheet.Cells(0, c).Value))
                                                Next
                                                total.Close()
                                            End Sub)
            Ui.ClickFooter(Ui.Find(Of GcMultiRow)(form, "Uc_detail1"), "cb_gokeisu")
        End Using
        Assert.Equal({"A1", "りんご", "1200", "3", "3600"}, shown)
    End Sub

    ''' <summary>一覧検索 (FrmLookupUketukeEntry) as 037 opens it after the selector, with the company's orders of the season listed.</summary>
    Private Function SearchList(company As String, todoke As String) As hassou.FrmLookupUketukeEntry
        TwoLineOrder(company, todoke)
        Db.Exec("DELETE FROM m_company WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, N'テスト商店')", company)
        Dim form As New hassou.FrmLookupUketukeEntry
        form.SetValue(Ui.Glovals(company))
        form.WindowState = FormWindowState.Maximized
        form.Show()
        Application.DoEvents()
        Ui.Press(form, "cb_search")
        Return form
    End Function

    <Fact>
    Public Sub SearchListsEachLineAndItsButtonOpensTheOrder()
        Dim messages = Dialogs.CollectMessages()
        Dim opened As String = Nothing
        Using form = SearchList("344", "SL344")
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list")
            Assert.Equal(2, spread.ActiveSheet.RowCount)
            Assert.Contains("SL344", Enumerable.Range(0, 2).Select(Function(r) CStr(spread.ActiveSheet.Cells(r, 6).Value)))
            Ui.OnShown("frm_uketuke", Sub(order)
                                          opened = Ui.Find(Of Control)(order, "txt_no").Text
                                          order.Close()
                                      End Sub)
            Ui.ClickCell(spread, 0, 0)
        End Using
        Assert.Equal(CLng(Db.Scalar("SELECT Denno FROM Buy WHERE company_cd = '344'")), CLng(opened))
    End Sub

    <Fact>
    Public Sub SearchedOrdersArePrintedAsAList()
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = SearchList("345", "LT345")
            Ui.OnShown("FrmListPreview", Sub(preview)
                                             PrintDialogAccepted()
                                             Ui.Press(preview, "cb_print")
                                             preview.Close()
                                         End Sub)
            Ui.Press(form, "cb_print")
        End Using
        Assert.True(Printed.PdfWith(started, "LT345") IsNot Nothing, String.Join(" | ", messages))
    End Sub

    <Fact>
    Public Sub SearchedOrdersAreExported()
        Dim messages = Dialogs.CollectMessages()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Using form = SearchList("346", "EX346")
            Ui.OnShown("Frm_exportSelect", Sub(choice) Ui.Press(choice, "cb_ok"))
            Dialogs.AnswerFileDialog(file)
            Ui.Press(form, "cb_export")
        End Using
        Using pkg As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(file))
            Dim sheet = pkg.Workbook.Worksheets(1)
            Dim cells = sheet.Cells(1, 1, sheet.Dimension.Rows, sheet.Dimension.Columns).Select(Function(c) CStr(c.Value))
            Assert.Contains("EX346", cells)
            Assert.Contains("届先太郎", cells)
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>続けて修正モード: a line ticked and then unticked again is not among the orders the sequence opens.</summary>
    <Fact>
    Public Sub UntickedOrderLeavesTheSequence()
        Using form = SearchList("367", "RZ367")
            Dim messages = Dialogs.CollectMessages()
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            DirectCast(form.GetType().GetProperty("続けて修正モードToolStripMenuItem", flags).GetValue(form), ToolStripMenuItem).PerformClick()
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list")
            Ui.ClickCell(spread, 0, 0)
            Ui.ClickCell(spread, 0, 0)
            Assert.Empty(DirectCast(form.GetType().GetField("CheckSortList", flags).GetValue(form), List(Of cls.str_buy)))
            Ui.Press(form, "cb_renzoku")
            Assert.Contains("修正する注文書が一件も選択されていません。", messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExportGivesTheBillingCustomersClass()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Using form = SearchList("368", "EX368")
            Db.Exec("UPDATE Customer SET cust_bunrui = CASE WHEN Customer_id = (SELECT seikyu_cd FROM Buy WHERE company_cd = @p0) THEN N'SEIKYU' ELSE N'TODOKE' END WHERE company_cd = @p0", "368")
            Ui.OnShown("Frm_exportSelect", Sub(choice) Ui.Press(choice, "cb_ok"))
            Dialogs.AnswerFileDialog(file)
            Ui.Press(form, "cb_export")
        End Using
        Using pkg As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(file))
            Dim sheet = pkg.Workbook.Worksheets(1)
            Dim col = Enumerable.Range(1, sheet.Dimension.Columns).First(Function(c) CStr(sheet.Cells(1, c).Value) = "請求先お客様分類")
            Assert.Equal("SEIKYU", CStr(sheet.Cells(2, col).Value))
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>The fee is the prefecture's band for the line's weight (unit weight x quantity); the amount is quantity x unit price; the footer sums amounts and fees.</summary>
    <Fact>
    Public Sub ShippingFeeFollowsTheWeightBandOfThePrefecture()
        Dim company = "337"
        Dim messages = Dialogs.CollectMessages()
        For Each table In {"Buy", "Buy_detail", "Customer", "m_syohin", "User_DenType", "m_ken_soryo"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, juryo, soryo_group, company_cd) VALUES ('A1', N'りんご', 1200, 2, 'G1', @p0)", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, company_cd, sort_no) VALUES (SYSTEM_USER, '101', N'宅急便', '1', '1', @p0, 1)", company)
        Dim ken = Db.Scalar("SELECT ID FROM KEN_DATA WHERE KEN_NAME = N'大阪府'")
        Db.Exec("INSERT INTO m_ken_soryo (company_cd, dentype, juryo, ken_id, soryo_group, soryo, coolsoryo) VALUES (@p0, '101', 2, @p1, 'G1', 800, 200), (@p0, '101', 10, @p1, 'G1', 1500, 300)", company, ken)
        Using form = OrderTest.OpenNew(company)
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Click(head, 0, "cb_new")
            Ui.Type(head, 0, "customer_tel", "03-1111-3370")
            Ui.Type(head, 0, "customer_name", "依頼花子")
            Ui.Click(detail, 0, "cb_new")
            Ui.Type(detail, 0, "customer_tel", "06-3333-3370")
            Ui.Type(detail, 0, "customer_name", "届先太郎")
            Ui.Type(detail, 0, "customer_add1", "大阪府")
            Ui.Type(detail, 0, "syohin_id1", "A1")
            Assert.Equal(800, CInt(detail.GetValue(0, "soryo")))
            Ui.Type(detail, 0, "syohin_su1", "3")
            Assert.Equal(1500, CInt(detail.GetValue(0, "soryo")))
            Assert.Equal(5100, CInt(detail.ColumnFooters(0).Cells("sum_total").Value))
            Ui.Press(form, "cb_save")
        End Using
        Dim row = Db.Rows("SELECT Soryo, Syohin_amount1 FROM Buy_detail WHERE company_cd = @p0", company).Rows(0)
        Assert.Equal(1500, CInt(row("Soryo")))
        Assert.Equal(3600, CInt(row("Syohin_amount1")))
    End Sub

    ''' <summary>↓↓依頼主を追加↓↓ on a new order (barcode entry, the menu's default), the sender typed by his number and the lines never clicked: the sender is the first recipient.</summary>
    <Fact>
    Public Sub KnownSenderIsAddedAsTheRecipient()
        Dim messages = Dialogs.CollectMessages()
        OrderTest.EnterOrder("347")
        Dim sender = Db.Scalar("SELECT Customer_id FROM Buy WHERE company_cd = '347'").ToString
        Using form = OrderTest.OpenNew("347", "bar")
            Dim detail = Ui.Find(Of GcMultiRow)(form, "Uc_detail1")
            Ui.Type(Ui.Find(Of GcMultiRow)(form, "Uc_header1"), 0, "customer_id", sender)
            Ui.Press(form, "cb_iraidou")
            Assert.Equal("依頼花子", detail.GetValue(0, "customer_name"))
            Ui.Type(detail, 0, "syohin_id1", "A1")
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '347' AND Customer_name = N'依頼花子'")))
    End Sub

    ''' <summary>A new sender's phone that a customer already has: frm_CustCopy asks; 表示 loads that customer, コピー copies him as a new one.</summary>
    <Theory>
    <InlineData("cb_select", "1")>
    <InlineData("cb_copy", "")>
    Public Sub KnownPhoneOfANewSenderOffersTheCustomer(button As String, id As String)
        Dim company = "338"
        Dim messages = Dialogs.CollectMessages()
        Db.Exec("DELETE FROM Customer WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_tel, Customer_add1, non_search_flg, send_flg) VALUES (@p0, 1, N'既存花子', '03-7777-8888', N'東京都', '0', '1')", company)
        Dim asked As String = Nothing
        Using form = OrderTest.OpenNew(company)
            Dim head = Ui.Find(Of GcMultiRow)(form, "Uc_header1")
            Ui.Click(head, 0, "cb_new")
            Ui.OnShown("frm_CustCopy", Sub(copy)
                                           asked = Ui.Find(Of Label)(copy, "lbl_name").Text
                                           Ui.Press(copy, button)
                                       End Sub)
            Ui.Type(head, 0, "customer_tel", "03-7777-8888")
            Assert.Equal("既存花子", asked)
            Assert.Equal("既存花子", head.GetValue(0, "customer_name"))
            Assert.Equal(id, If(head.GetValue(0, "customer_id"), "").ToString.TrimStart("0"c))
        End Using
    End Sub

    ''' <summary>注文受付修正's number box: letters typed in and Enter are answered with a message, no order opens.</summary>
    <Fact>
    Public Sub LettersInTheOrderNumberAreRefused()
        Dim messages = Dialogs.CollectMessages()
        Using sel As New hassou.frm_SelectUketuke
            sel.SetValue(Ui.Glovals("377"))
            sel.Show()
            Application.DoEvents()
            Dim box = Ui.Find(Of Control)(sel, "txt_ukeno")
            box.Focus()
            box.Text = "12A"
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyPressEventArgs(ChrW(13))})
            Assert.False(sel.ib_rt)
        End Using
        Assert.Equal({"受付番号を入力してください。"}, messages)
    End Sub

End Class
