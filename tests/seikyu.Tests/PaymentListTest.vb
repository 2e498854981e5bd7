Imports Xunit

''' <summary>The extracted lists of 請求書検索 and 入金入力 and the payment detail list.</summary>
Public Class PaymentListTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return InvoiceTest.Find(Of T)(form, name)
    End Function

    Private Shared Function Preview(press As Action) As DataTable
        Dim shown As DataTable = Nothing
        InvoiceTest.OnShown("Frm_Preview", Sub(p)
                                               Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(p, "CrystalReportViewer1")
                                               shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
                                               p.Close()
                                           End Sub)
        press()
        Return shown
    End Function

    <Fact>
    Public Sub TheSearchListsTheCustomersFound()
        InvoiceTest.Company("887")
        InvoiceTest.Order("887", 887001, 1001, 2, 100, 500)
        InvoiceTest.Order("887", 887002, 1002, 3, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim rows As DataTable
        Using form As New seikyu.Frm_search_seikyu
            form.SetValue(CObj(InvoiceTest.Gloval("887")))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_ukedt").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            rows = Preview(Sub() Find(Of Button)(form, "cb_print").PerformClick())
        End Using
        Assert.True(rows IsNot Nothing AndAlso rows.Rows.Count = 2, String.Join(" | ", messages))
        Dim yamada = rows.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Customer_name")) = "山田太郎")
        Assert.Equal(770D, CDec(yamada("amount")))
        Assert.Equal(500D, CDec(yamada("soryo")))
    End Sub

    <Fact>
    Public Sub PaymentsAreListedAndDetailed()
        ProgramSettings.PointAtTestDatabase("seikyu", "TAKUHAIConnectionString")
        InvoiceTest.Company("888")
        InvoiceTest.Invoice("888", 1, 1001, 1000, 500, "0", True, "002")
        InvoiceTest.Invoice("888", 2, 1002, 2000, 0, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Dim list As DataTable
        Dim detail As DataTable
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(InvoiceTest.Gloval("888")))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            Find(Of RadioButton)(form, "rb_nyukinzumi").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            list = Preview(Sub() Find(Of Button)(form, "cb_print").PerformClick())
            detail = Preview(Sub() Find(Of Button)(form, "cb_meisai_itiran").PerformClick())
        End Using
        Assert.True(list IsNot Nothing AndAlso list.Rows.Count = 1, String.Join(" | ", messages))
        Assert.Equal("山田太郎", list.Rows(0)("Customer_name"))
        Assert.Equal(1500D, CDec(list.Rows(0)("nyukin_amount")))
        Assert.True(detail IsNot Nothing AndAlso detail.Rows.Count > 0, String.Join(" | ", messages))
        Assert.Equal(1500D, detail.Rows.Cast(Of DataRow).Where(Function(r) CLng(r("seikyu_no")) = 1).Select(Function(r) CDec(r("nyukin_amount"))).Distinct().Single())
    End Sub

    <Fact>
    Public Sub AnInvoiceNumberEnteredInTheQuickEntryIsPaid()
        InvoiceTest.Company("890")
        InvoiceTest.Invoice("890", 7, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(InvoiceTest.Gloval("890")))
            form.Show()
            Find(Of TextBox)(form, "dtp_nyukin").Text = "2024/05/28"
            Find(Of ComboBox)(form, "cbo_nyukin").SelectedIndex = 1
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list2")
            Dim sheet = grid.ActiveSheet
            sheet.Cells(sheet.RowCount - 1, 0).Value = "7"
            sheet.SetActiveCell(sheet.RowCount - 1, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Enter)})
        End Using
        Dim paid = Db.Rows("SELECT nyukin_kakutei_flg, nyukin_cd, nyukin_amount, nyukin_dt FROM t_seikyu WHERE company_cd = '890'").Rows(0)
        Assert.True("1" = CStr(paid("nyukin_kakutei_flg")), String.Join(" | ", messages))
        Assert.Equal("002", paid("nyukin_cd"))
        Assert.Equal(1650D, CDec(paid("nyukin_amount")))
        Assert.Equal(#2024-05-28#, CDate(paid("nyukin_dt")))
    End Sub

    <Fact>
    Public Sub ThePaymentDataIsExportedToExcel()
        InvoiceTest.Company("893")
        InvoiceTest.Invoice("893", 1, 1001, 1000, 500, "0", True, "002")
        Dim messages = Dialogs.CollectMessages()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dialogs.AnswerFileDialog(file)
        Using form As New seikyu.Frm_entry_nyukin
            form.SetValue(CObj(InvoiceTest.Gloval("893")))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
            Find(Of RadioButton)(form, "rb_nyukinzumi").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {New KeyEventArgs(Keys.Control Or Keys.E)})
        End Using
        Assert.True(IO.File.Exists(file), String.Join(" | ", messages))
        Dim text As String
        Using zip = IO.Compression.ZipFile.OpenRead(file)
            Using r As New IO.StreamReader(zip.GetEntry("xl/sharedStrings.xml").Open())
                text = r.ReadToEnd()
            End Using
        End Using
        IO.File.Delete(file)
        Assert.Contains("山田太郎", text)
    End Sub
End Class
