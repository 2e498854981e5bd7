Imports Xunit

''' <summary>請求一覧照会 (Frm_seikyu_syokai) as the menu opens it: the list, its prints, its CSV and a reprint.</summary>
Public Class ListTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return InvoiceTest.Find(Of T)(form, name)
    End Function

    Private Shared Sub PressGridButton(grid As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        grid.ActiveSheet.SetActiveCell(row, col)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
    End Sub

    Private Shared Function Preview(name As String, press As Action) As DataTable
        Dim shown As DataTable = Nothing
        InvoiceTest.OnShown(name, Sub(p)
                                      Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(p, "CrystalReportViewer1")
                                      shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
                                      p.Close()
                                  End Sub)
        press()
        Return shown
    End Function

    Private Shared Function Opened(company As String) As seikyu.Frm_seikyu_syokai
        Dim form As New seikyu.Frm_seikyu_syokai
        form.SetValue(CObj(InvoiceTest.Gloval(company)))
        form.Show()
        Find(Of RadioButton)(form, "rb_dt2").Checked = True
        Find(Of RadioButton)(form, "rb_seikyudt").Checked = True
        Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
        Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
        Find(Of Button)(form, "cb_search").PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub TheListShowsTheInvoicesAndPrintsAndExportsThem()
        InvoiceTest.Company("881")
        InvoiceTest.Invoice("881", 1, 1001, 1000, 500, "0", False)
        InvoiceTest.Invoice("881", 2, 1002, 2000, 0, "0", True, "002")
        Dim messages = Dialogs.CollectMessages()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "itiran-" & Guid.NewGuid().ToString("N") & ".csv")
        Using form = Opened("881")
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim sheet = grid.ActiveSheet
            Assert.True(sheet.RowCount = 3, String.Join(" | ", messages))
            Dim first = Enumerable.Range(0, 2).First(Function(r) CLng(sheet.Cells(r, 14).Value) = 1)
            Assert.Equal(1650D, CDec(sheet.Cells(first, 6).Value))
            Assert.Equal(2000D, CDec(sheet.Cells(1 - first, 8).Value))

            Dim list = Preview("Frm_Preview", Sub() Find(Of Button)(form, "cb_print").PerformClick())
            Assert.True(list IsNot Nothing, String.Join(" | ", messages))
            Assert.Equal(2, list.Rows.Count)
            Assert.Equal(3850D, list.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("seikyu_amount"))))

            Dim lines = Preview("Frm_Preview", Sub() PressGridButton(grid, first, 1))
            Assert.True(lines IsNot Nothing AndAlso lines.Rows.Count = 1, String.Join(" | ", messages))
            Assert.Equal("山田太郎", lines.Rows(0)("seikyu_name"))
            Assert.Equal(1000D, CDec(lines.Rows(0)("syohin_amount")))

            Dialogs.AnswerFileDialog(file)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {New KeyEventArgs(Keys.Control Or Keys.E)})
        End Using
        Dim csv = IO.File.ReadAllText(file, Text.Encoding.GetEncoding("shift_jis"))
        Assert.Contains("山田太郎", csv)
        Assert.Contains("鈴木花子", csv)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub AnInvoiceIsReprintedFromTheList()
        InvoiceTest.Company("882")
        InvoiceTest.Invoice("882", 1, 1001, 1000, 500, "0", False)
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        Using form = Opened("882")
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Assert.True(grid.ActiveSheet.RowCount = 2, String.Join(" | ", messages))
            InvoiceTest.OnShown("Frm_seikyu_meisai", Sub(meisai)
                                                         InvoiceTest.OnShown("Print", Sub(d) d.AcceptButton.PerformClick())
                                                         Find(Of Button)(meisai, "cb_print").PerformClick()
                                                         meisai.Close()
                                                     End Sub)
            PressGridButton(grid, 0, 2)
        End Using
        Assert.True(InvoiceTest.PdfSince(started) IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM temp_seikyu")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '882'")))
    End Sub

    <Theory>
    <InlineData("0", 1650)>
    <InlineData("1", 1500)>
    Public Sub TaxIsAddedOnlyToOutTaxInvoices(taxKbn As String, total As Integer)
        InvoiceTest.Company("889")
        InvoiceTest.Invoice("889", 1, 1001, 1000, 500, "0", False)
        Db.Exec("UPDATE t_seikyu SET tax_kbn = @p0 WHERE company_cd = '889'", taxKbn)
        Dim messages = Dialogs.CollectMessages()
        Using form = Opened("889")
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.True(sheet.RowCount = 2, String.Join(" | ", messages))
            Assert.Equal(CDec(total), CDec(sheet.Cells(0, 6).Value))
        End Using
    End Sub
End Class
