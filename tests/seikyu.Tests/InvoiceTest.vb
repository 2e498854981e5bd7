Imports Xunit

''' <summary>The billing screens of 040_seikyu, each as the menu (or an order screen) opens it.</summary>
Public Class InvoiceTest

    Friend Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Friend Shared Function Gloval(company As String) As cls.Cls_GlovalValiable
        Dim g As New cls.Cls_GlovalValiable With {.gs_company = company, .gde_tax = 0.1D}
        g.ClsUnit.Premium = True
        g.ClsUnit.Seikyu = True
        Return g
    End Function

    ''' <summary>A company (out-tax 10 %, rounding rule given) with two customers.</summary>
    Friend Shared Sub Company(company As String, Optional rounding As String = "0", Optional taxKbn As String = "0")
        For Each t In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status", "Customer", "m_company", "t_seikyu", "t_nyukin", "temp_seikyu", "Nyukin", "M_Syohin"}
            Db.Exec("DELETE FROM " & t & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, tax_rates, hasusyori_kbn, tax_kbn) VALUES (@p0, N'宅配商事', 0.1, @p1, @p2)", company, rounding, taxKbn)
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, keisyo, Customer_zip, Customer_tel, hasusyori_kbn) VALUES (1001, @p0, N'山田太郎', N'ヤマダ', '001', '1234567', '03-1111-1111', @p1)", company, rounding)
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, keisyo, Customer_zip, Customer_tel, hasusyori_kbn) VALUES (1002, @p0, N'鈴木花子', N'スズキ', '001', '7654321', '06-2222-2222', @p1)", company, rounding)
        Db.Exec("INSERT INTO M_Syohin (syohin_cd, company_cd, syohin_name, tanka) VALUES ('A1', @p0, N'りんご', 100)", company)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('001', @p0, N'現金'), ('002', @p0, N'振込')", company)
    End Sub

    ''' <summary>One un-invoiced order line of a customer, received on 2024/05/10.</summary>
    Friend Shared Sub Order(company As String, denno As Integer, cust As Integer, qty As Integer, tanka As Integer, soryo As Integer)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, seikyu_cd, seikyu_print_flg, seikyu_taisyo_flg) VALUES (@p0, '2024-05-10', @p1, @p2, '0', '1')", denno, company, cust)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, Customer_id, Customer_name, syohin_id1, syohin_name1, Syohin_su1, Syohin_tanka1, Syohin_amount1, Syohin_su2, Syohin_su3, Soryo, hasou_dt, dentype) " &
                "VALUES (@p0, '2024-05-10', 1, @p1, @p2, N'届け先', 'A1', N'りんご', @p3, @p4, @p5, 0, 0, @p6, '2024-05-11', '1')", denno, company, cust, qty, tanka, qty * tanka, soryo)
    End Sub

    ''' <summary>Opens 請求書検索, searches May 2024 by received date and issues the invoices of every customer found.</summary>
    Friend Shared Sub IssueAll(company As String, Optional onMeisai As Action(Of Form) = Nothing)
        Using form As New seikyu.Frm_search_seikyu
            form.SetValue(CObj(Gloval(company)))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_ukedt").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            Assert.Equal(2, Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Find(Of Button)(form, "cb_on").PerformClick()
            OnShown("Frm_seikyu_meisai", Sub(meisai)
                                     If onMeisai IsNot Nothing Then onMeisai(meisai)
                                     meisai.Close()
                                 End Sub)
            Find(Of Button)(form, "cb_ikkatu_print").PerformClick()
        End Using
    End Sub

    ''' <summary>Runs the action once a window of the named form is shown (on the UI thread).</summary>
    Friend Shared Sub OnShown(name As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) (x.Name = name OrElse x.Text = name) AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The newest PDF the cups-pdf printer wrote since the moment given.</summary>
    Friend Shared Function PdfSince(started As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                Where(Function(f) IO.File.GetLastWriteTime(f) >= started).OrderByDescending(Function(f) IO.File.GetLastWriteTime(f)).FirstOrDefault()
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>An issued invoice of a customer: its order line (sales and carriage) and the t_seikyu row, paid or not.</summary>
    Friend Shared Sub Invoice(company As String, no As Integer, cust As Integer, amount As Integer, soryo As Integer, rounding As String, paid As Boolean, Optional nyukinCd As String = "001")
        ' Given as text with milliseconds, as 注文受付登録's invoice (Cls_tyumon.CreateSeikyu) gives it.
        Dim regdt = New Date(2024, 5, 20, 10, 0, no).AddMilliseconds(402).ToString("yyyy/MM/dd HH:mm:ss.fff")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, seikyu_cd, seikyu_print_flg, seikyu_taisyo_flg, seikyu_no, seikyu_reg_dt) VALUES (@p0, '2024-05-10', @p1, @p2, '2', '1', @p0, @p3)", no, company, cust, regdt)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, Customer_id, syohin_id1, Syohin_su1, Syohin_tanka1, Syohin_amount1, Syohin_su2, Syohin_su3, Soryo, dentype) " &
                "VALUES (@p0, '2024-05-10', 1, @p1, @p2, 'A1', 1, @p3, @p3, 0, 0, @p4, '1')", no, company, cust, amount, soryo)
        Db.Exec("INSERT INTO t_seikyu (company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, seikyu_print_flg, nebiki_amount, tax_kbn, hasusyori_kbn, tax_rates, nyukin_kakutei_flg, nyukin_cd, nyukin_dt, nyukin_amount) " &
                "VALUES (@p0, @p1, @p2, @p3, '2024-05-20', '2', 0, '0', @p4, 0.1, @p5, @p6, @p7, @p8)",
                company, no, regdt, cust, rounding, If(paid, "1", "0"), If(paid, CObj(nyukinCd), DBNull.Value), If(paid, CObj(#2024-05-25#), DBNull.Value), If(paid, CObj(amount + soryo), DBNull.Value))
    End Sub

    ''' <summary>Opens the menu's list screen, asks for May 2024 and returns the rows its preview shows.</summary>
    Private Shared Function MenuList(company As String, listName As String, title As String) As DataTable
        Dim shown As DataTable = Nothing
        Using form As New seikyu.Frm_nyukin_list
            form.SetValue(CObj(Gloval(company)))
            form.w_title = title
            form.list_name = listName
            form.Show()
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            OnShown("Frm_Preview", Sub(preview)
                                       Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(preview, "CrystalReportViewer1")
                                       shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
                                       preview.Close()
                                   End Sub)
            Dim failure As Exception = Nothing
            Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, a) failure = a.Exception
            AddHandler Application.ThreadException, onError
            Find(Of Button)(form, "cb_print").PerformClick()
            RemoveHandler Application.ThreadException, onError
            If failure IsNot Nothing Then Throw failure
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub UnpaidListShowsTheOpenInvoicesWithTheirTax()
        Company("872")
        Invoice("872", 1, 1001, 1000, 500, "0", False)
        Invoice("872", 2, 1002, 2000, 0, "0", True)
        Dim messages = Dialogs.CollectMessages()
        Dim rows = MenuList("872", "MinyukinList", "未入金一覧表")
        Assert.True(rows IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("山田太郎", rows.Rows(0)("Customer_name"))
        Assert.Equal(1000D, CDec(rows.Rows(0)("uriage_amount")))
        Assert.Equal(500D, CDec(rows.Rows(0)("soryo")))
        Assert.Equal(150D, CDec(rows.Rows(0)("tax")))
    End Sub

    <Fact>
    Public Sub PaymentsAreTotalledByMethodAndByMonth()
        Company("873")
        Invoice("873", 1, 1001, 1000, 0, "0", True, "001")
        Invoice("873", 2, 1002, 2000, 0, "0", True, "001")
        Invoice("873", 3, 1001, 3000, 0, "0", True, "002")
        Invoice("873", 4, 1002, 4000, 0, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Dim rows = MenuList("873", "NyukinGokei", "入金方法別合計表")
        Assert.True(rows IsNot Nothing, String.Join(" | ", messages))
        Dim byMethod = rows.Rows.Cast(Of DataRow).ToDictionary(Function(r) r("nyukin_cd").ToString, Function(r) CDec(r("nyukin_amount")))
        Assert.Equal(2, byMethod.Count)
        Assert.Equal(3000D, byMethod("001"))
        Assert.Equal(3000D, byMethod("002"))
        Dim monthly = MenuList("873", "NyukinGokeiMonth", "月別入金方法別合計表")
        Assert.Equal(2, monthly.Rows.Count)
        Assert.Equal(#2024-05-01#, CDate(monthly.Rows(0)("tuki")))
    End Sub

    <Theory>
    <InlineData("0", 101)>
    <InlineData("1", 100)>
    <InlineData("2", 101)>
    Public Sub TaxIsRoundedByTheInvoiceRule(rounding As String, tax As Integer)
        Company("874", rounding)
        Invoice("874", 1, 1001, 1005, 0, rounding, False)
        Dim messages = Dialogs.CollectMessages()
        Dim rows = MenuList("874", "MinyukinList", "未入金一覧表")
        Assert.True(rows IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal(CDec(tax), CDec(rows.Rows(0)("tax")))
    End Sub

    <Fact>
    Public Sub InvoicesAreIssuedForEveryTickedCustomer()
        Company("875")
        Order("875", 875001, 1001, 2, 100, 500)
        Order("875", 875002, 1002, 3, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        Dim amounts As DataTable = Nothing
        IssueAll("875", Sub(meisai)
                            amounts = Db.Rows("SELECT seikyu_cd, seikyu_amount FROM temp_seikyu WHERE company_cd = '875' ORDER BY seikyu_cd")
                            OnShown("Print", Sub(d) d.AcceptButton.PerformClick())
                            Find(Of Button)(meisai, "cb_print").PerformClick()
                        End Sub)
        Assert.NotNull(PdfSince(started))
        Assert.True(amounts.Rows.Count = 2, String.Join(" | ", messages))
        Assert.Equal(700D, CDec(amounts.Rows(0)("seikyu_amount")))
        Assert.Equal(3000D, CDec(amounts.Rows(1)("seikyu_amount")))
        Dim rows = Db.Rows("SELECT seikyu_cd, seikyu_no, seikyu_print_flg FROM t_seikyu WHERE company_cd = '875' ORDER BY seikyu_no")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal(CLng(rows.Rows(0)("seikyu_no")) + 1, CLng(rows.Rows(1)("seikyu_no")))
        For Each r As DataRow In rows.Rows
            Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '875' AND seikyu_print_flg = '2' AND seikyu_no = @p0 AND seikyu_cd = @p1", r("seikyu_no"), r("seikyu_cd"))))
        Next
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM temp_seikyu")))
    End Sub

    <Fact>
    Public Sub AnInvoiceIsIssuedForOneCustomerByItsRowButton()
        Company("876")
        Order("876", 876001, 1001, 1, 100, 0)
        Order("876", 876002, 1002, 1, 200, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        Using form As New seikyu.Frm_search_seikyu
            form.SetValue(CObj(Gloval("876")))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_ukedt").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim row = Enumerable.Range(0, grid.ActiveSheet.RowCount).First(Function(r) CLng(grid.ActiveSheet.Cells(r, 11).Value) = 1002)
            OnShown("Frm_seikyu_meisai", Sub(meisai)
                                             OnShown("Print", Sub(d) d.AcceptButton.PerformClick())
                                             Find(Of Button)(meisai, "cb_print").PerformClick()
                                             meisai.Close()
                                         End Sub)
            grid.ActiveSheet.SetActiveCell(row, 1)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
        Assert.NotNull(PdfSince(started))
        Dim rows = Db.Rows("SELECT seikyu_cd FROM t_seikyu WHERE company_cd = '876'")
        Assert.True(rows.Rows.Count = 1, String.Join(" | ", messages))
        Assert.Equal(1002L, CLng(rows.Rows(0)("seikyu_cd")))
        Assert.Equal("0", Db.Scalar("SELECT seikyu_print_flg FROM Buy WHERE company_cd = '876' AND Denno = 876001"))
        Assert.Equal("2", Db.Scalar("SELECT seikyu_print_flg FROM Buy WHERE company_cd = '876' AND Denno = 876002"))
    End Sub

    <Fact>
    Public Sub ADeletedInvoiceFreesItsOrders()
        Company("877")
        Invoice("877", 1, 1001, 1000, 0, "0", False)
        Invoice("877", 2, 1002, 2000, 0, "0", False)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                   Dim text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
                                   seen.Add(text)
                                   Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)
                                   If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Using form As New seikyu.Frm_delete_seikyu
                form.SetValue(CObj(Gloval("877")))
                form.Show()
                Find(Of RadioButton)(form, "rb_dt2").Checked = True
                Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
                Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
                Find(Of Button)(form, "cb_search").PerformClick()
                Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                Assert.True(sheet.RowCount = 2, String.Join(" | ", seen))
                Dim row = Enumerable.Range(0, sheet.RowCount).First(Function(r) CLng(sheet.Cells(r, 12).Value) = 1)
                sheet.Cells(row, 0).Value = True
                Find(Of Button)(form, "cb_delete").PerformClick()
            End Using
        Finally
            t.Stop()
        End Try
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '877'")))
        Assert.Equal(2, CInt(Db.Scalar("SELECT seikyu_no FROM t_seikyu WHERE company_cd = '877'")))
        Dim freed = Db.Rows("SELECT seikyu_no, seikyu_print_flg FROM Buy WHERE company_cd = '877' AND Denno = 1").Rows(0)
        Assert.True(IsDBNull(freed("seikyu_no")), String.Join(" | ", seen))
        Assert.Equal("0", freed("seikyu_print_flg"))
    End Sub

    <Fact>
    Public Sub APaymentEnteredMarksTheInvoicePaid()
        Company("878")
        Invoice("878", 1, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Dim g = Gloval("878")
        g.gs_nyukin = "002"
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(g))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            Find(Of RadioButton)(form, "rb_minyukin").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim row = Enumerable.Range(0, grid.ActiveSheet.RowCount).First(Function(r) CStr(grid.ActiveSheet.Cells(r, 14).Value) = "1")
            Assert.Equal(1650D, CDec(grid.ActiveSheet.Cells(row, 4).Value))
            grid.ActiveSheet.SetActiveCell(row, 5)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
            Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Dim paid = Db.Rows("SELECT nyukin_kakutei_flg, nyukin_cd, nyukin_amount, nyukin_dt FROM t_seikyu WHERE company_cd = '878'").Rows(0)
        Assert.True("1" = CStr(paid("nyukin_kakutei_flg")), String.Join(" | ", messages))
        Assert.Equal("002", paid("nyukin_cd"))
        Assert.Equal(1650D, CDec(paid("nyukin_amount")))
        Assert.False(IsDBNull(paid("nyukin_dt")))
    End Sub

    <Fact>
    Public Sub AReceiptIsPreviewedForATickedInvoice()
        Company("879")
        Invoice("879", 1, 1001, 1000, 500, "0", True)
        Dim messages = Dialogs.CollectMessages()
        Dim shown As DataTable = Nothing
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(Gloval("879")))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            Find(Of RadioButton)(form, "rb_nyukinzumi").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Dim row = Enumerable.Range(0, sheet.RowCount).First(Function(r) CStr(sheet.Cells(r, 14).Value) = "1")
            sheet.Cells(row, 0).Value = True
            OnShown("Frm_Preview", Sub(preview)
                                       Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(preview, "CrystalReportViewer1")
                                       shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
                                       preview.Close()
                                   End Sub)
            Find(Of Button)(form, "cb_print_ryosyu").PerformClick()
        End Using
        Assert.True(shown IsNot Nothing AndAlso shown.Rows.Count > 0, String.Join(" | ", messages))
        Assert.Equal("山田太郎", shown.Rows(0)("Customer_name"))
        Assert.Equal(1500D, shown.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("amount"))))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM temp_seikyu")))
    End Sub

    <Fact>
    Public Sub TheBankFileEntersThePaymentsItNames()
        Company("880")
        Invoice("880", 1, 1001, 1000, 0, "0", False)
        Invoice("880", 2, 1002, 2000, 0, "0", False)
        ' One record of the collection agency's file: 9 invoice number, 13 amount, 14 date, 17 customer, 21 status, 23 channel.
        Dim fields = Enumerable.Repeat("0", 24).ToArray()
        fields(9) = "000002" : fields(13) = "2200" : fields(14) = "20240527093000" : fields(17) = "0001002" : fields(21) = "02" : fields(23) = "9900"
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "bank-" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllText(file, String.Join(",", fields) & vbCrLf)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(Gloval("880")))
            form.Show()
            ' The import button shows only where the customer's add-on DLL sits beside the program.
            Find(Of Button)(form, "Button1").Visible = True
            Dialogs.AnswerFileDialog(file)
            Find(Of Button)(form, "Button1").PerformClick()
        End Using
        Dim rows = Db.Rows("SELECT seikyu_no, nyukin_kakutei_flg, nyukin_cd, nyukin_amount, nyukin_dt FROM t_seikyu WHERE company_cd = '880' ORDER BY seikyu_no")
        Assert.True(IsDBNull(rows.Rows(0)("nyukin_dt")), String.Join(" | ", messages))
        Assert.True("1" = CStr(rows.Rows(1)("nyukin_kakutei_flg")), String.Join(" | ", messages))
        Assert.Equal("010", rows.Rows(1)("nyukin_cd"))
        Assert.Equal(2200D, CDec(rows.Rows(1)("nyukin_amount")))
        Assert.Equal(#2024-05-27#, CDate(rows.Rows(1)("nyukin_dt")))
    End Sub

    ''' <summary>Searches 請求削除 by month (the given year, start and end month) and returns its list.</summary>
    Private Shared Function DeleteList(company As String, year As String, startMonth As String, endMonth As String) As FarPoint.Win.Spread.SheetView
        Using form As New seikyu.Frm_delete_seikyu
            form.SetValue(CObj(Gloval(company)))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt1").Checked = True
            Find(Of TextBox)(form, "mtb_y").Text = year
            Find(Of TextBox)(form, "mtb_ms").Text = startMonth
            Find(Of TextBox)(form, "mtb_me").Text = endMonth
            Find(Of Button)(form, "cb_search").PerformClick()
            Return Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
        End Using
    End Function

    <Fact>
    Public Sub TheDeleteListTakesAnEndMonthBeforeTheStartFromTheNextYear()
        Company("971")
        Invoice("971", 1, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        ' A season starting in October 2023, searched up to May (the default when today is before the season month).
        Dim sheet = DeleteList("971", "2023", "10", "05")
        Assert.True(sheet.RowCount = 1, String.Join(" | ", messages))
    End Sub

    <Fact>
    Public Sub TheDeleteListShowsTheGoodsOfAnInvoiceWithoutCarriage()
        Company("974")
        Invoice("974", 1, 1001, 1000, 0, "0", False)
        Db.Exec("UPDATE Buy_detail SET Soryo = NULL WHERE company_cd = '974'")
        Dim messages = Dialogs.CollectMessages()
        Dim sheet = DeleteList("974", "2024", "05", "05")
        Assert.True(sheet.RowCount = 1, String.Join(" | ", messages))
        Assert.Equal(1000D, CDec(sheet.Cells(0, 6).Value))
        Assert.Equal(1100D, CDec(sheet.Cells(0, 8).Value))
    End Sub
End Class
