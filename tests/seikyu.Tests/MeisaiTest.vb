Imports Xunit

''' <summary>請求書印刷 (Frm_seikyu_meisai) jobs other than the invoice print: the Yamato CSV, the discount, the postal slip.</summary>
Public Class MeisaiTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return InvoiceTest.Find(Of T)(form, name)
    End Function

    ''' <summary>Issues the invoice of customer 1001 alone through its row button and runs the action on the invoice screen.</summary>
    Private Shared Sub IssueOne(company As String, onMeisai As Action(Of Form))
        Using form As New seikyu.Frm_search_seikyu
            form.SetValue(CObj(InvoiceTest.Gloval(company)))
            form.Show()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of RadioButton)(form, "rb_ukedt").Checked = True
            Find(Of TextBox)(form, "txt_dts").Text = "2024/05/01"
            Find(Of TextBox)(form, "txt_dte").Text = "2024/05/31"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Dim row = Enumerable.Range(0, grid.ActiveSheet.RowCount).First(Function(r) CLng(grid.ActiveSheet.Cells(r, 11).Value) = 1001)
            InvoiceTest.OnShown("Frm_seikyu_meisai", Sub(meisai)
                                                         onMeisai(meisai)
                                                         meisai.Close()
                                                     End Sub)
            grid.ActiveSheet.SetActiveCell(row, 1)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
    End Sub

    ''' <summary>Whether a PDF printed since the moment given holds the customer and the text (other programs print at the same time).</summary>
    Private Shared Function PdfWith(started As Date, expected As String) As Boolean
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 60
            For Each f In IO.Directory.GetFiles(dir, "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= started)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If text.Contains("山田太郎") AndAlso text.Contains(expected) Then Return True
            Next
            Threading.Thread.Sleep(500)
        Next
        Return False
    End Function

    <Fact>
    Public Sub TheCollectionCsvHoldsEveryInvoiceAndIssuesThem()
        InvoiceTest.Company("883")
        InvoiceTest.Order("883", 883001, 1001, 2, 100, 500)
        InvoiceTest.Order("883", 883002, 1002, 3, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "yamato-" & Guid.NewGuid().ToString("N") & ".csv")
            InvoiceTest.IssueAll("883", Sub(meisai)
                                            InvoiceTest.OnShown("ヤマト収納代行出力指定", Sub(d)
                                                                                     Find(Of TextBox)(d, "txt_filename").Text = file
                                                                                     Find(Of RadioButton)(d, "rb_rep").Checked = True
                                                                                     Find(Of TextBox)(d, "txt_hinmei").Text = "会費"
                                                                                     Find(Of Button)(d, "cb_ok").PerformClick()
                                                                                 End Sub)
                                            Find(Of Button)(meisai, "cb_galdenex_cvs").PerformClick()
                                        End Sub)
        Assert.True(IO.File.Exists(file), String.Join(" | ", messages))
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding("shift_jis"))
        IO.File.Delete(file)
        Assert.Equal(3, lines.Length)
        Dim head = lines(0).Split(","c).ToList()
        Dim amount = head.IndexOf("収納代行請求金額")
        Dim name = head.IndexOf("収納代行請求先名")
        Dim yamada = lines.Skip(1).Select(Function(l) l.Split(","c)).Single(Function(f) f(name) = "山田太郎")
        Assert.Equal(700D, CDec(yamada(amount)))
        Assert.Equal("会費", yamada(head.IndexOf("収納代行品名")))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '883'")))
    End Sub

    <Fact>
    Public Sub TheCollectionCsvKeepsAnAddressWithACommaInOneField()
        InvoiceTest.Company("897")
        InvoiceTest.Order("897", 897001, 1001, 2, 100, 500)
        InvoiceTest.Order("897", 897002, 1002, 3, 1000, 0)
        Db.Exec("UPDATE Customer SET Customer_add1 = N'港区1-2-3, 港ビル' WHERE company_cd = '897' AND Customer_id = 1001")
        Dim messages = Dialogs.CollectMessages()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "yamato-" & Guid.NewGuid().ToString("N") & ".csv")
        InvoiceTest.IssueAll("897", Sub(meisai)
                                        InvoiceTest.OnShown("ヤマト収納代行出力指定", Sub(d)
                                                                                 Find(Of TextBox)(d, "txt_filename").Text = file
                                                                                 Find(Of RadioButton)(d, "rb_rep").Checked = True
                                                                                 Find(Of Button)(d, "cb_ok").PerformClick()
                                                                             End Sub)
                                        Find(Of Button)(meisai, "cb_galdenex_cvs").PerformClick()
                                    End Sub)
        Assert.True(IO.File.Exists(file), String.Join(" | ", messages))
        Dim records As New List(Of String())
        Using parser As New FileIO.TextFieldParser(file, Text.Encoding.GetEncoding("shift_jis")) With {.Delimiters = {","}, .HasFieldsEnclosedInQuotes = True}
            While Not parser.EndOfData
                records.Add(parser.ReadFields())
            End While
        End Using
        IO.File.Delete(file)
        Dim head = records(0).ToList()
        Assert.All(records, Sub(r) Assert.Equal(head.Count, r.Length))
        Dim yamada = records.Single(Function(r) r(head.IndexOf("収納代行請求先名")) = "山田太郎")
        Assert.Equal("港区1-2-3, 港ビル", yamada(head.IndexOf("収納代行請求先住所")))
    End Sub

    <Fact>
    Public Sub TheDiscountBringsTheTotalToTheAmountAsked()
        InvoiceTest.Company("884")
        InvoiceTest.Order("884", 884001, 1001, 1, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        Dim staged As Object = Nothing
        IssueOne("884", Sub(meisai)
                            Find(Of ComboBox)(meisai, "cbo_seikyu_type").SelectedValue = "15"
                            InvoiceTest.OnShown("Frm_nebiki", Sub(d)
                                                                  Find(Of TextBox)(d, "txt_nebiki").Text = "1000"
                                                                  Find(Of Button)(d, "cb_nebiki").PerformClick()
                                                              End Sub)
                            Find(Of Button)(meisai, "cb_nebiki").PerformClick()
                            staged = Db.Scalar("SELECT nebiki_amount FROM temp_seikyu WHERE company_cd = '884'")
                            InvoiceTest.OnShown("Print", Sub(d) d.AcceptButton.PerformClick())
                            Find(Of Button)(meisai, "cb_print").PerformClick()
                        End Sub)
        Assert.True(staged IsNot Nothing, String.Join(" | ", messages))
        Assert.Equal(91D, CDec(staged))
        Assert.NotNull(InvoiceTest.PdfSince(started))
        Assert.Equal(91D, CDec(Db.Scalar("SELECT nebiki_amount FROM t_seikyu WHERE company_cd = '884'")))
    End Sub

    <Fact>
    Public Sub TheRoundingGapIsTakenOutOfTheDiscount()
        ' Fractions cut off: 1010 asked gives 918 before tax (82 off 1000), whose taxed total 1009 falls 1 short.
        InvoiceTest.Company("978", "1")
        InvoiceTest.Order("978", 898001, 1001, 1, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim staged As Object = Nothing
        IssueOne("978", Sub(meisai)
                            InvoiceTest.OnShown("Frm_nebiki", Sub(d)
                                                                  Find(Of TextBox)(d, "txt_nebiki").Text = "1010"
                                                                  Find(Of Button)(d, "cb_nebiki").PerformClick()
                                                              End Sub)
                            Find(Of Button)(meisai, "cb_nebiki").PerformClick()
                            staged = Db.Scalar("SELECT nebiki_amount FROM temp_seikyu WHERE company_cd = '978'")
                        End Sub)
        Assert.True(staged IsNot Nothing, String.Join(" | ", messages))
        ' 919 before tax is 1010.9, cut to the 1010 asked.
        Assert.Equal(81D, CDec(staged))
    End Sub

    <Fact>
    Public Sub ThePrintedInvoiceShowsItsAmounts()
        InvoiceTest.Company("889")
        InvoiceTest.Order("889", 889001, 1001, 3, 1234, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        IssueOne("889", Sub(meisai)
                            InvoiceTest.OnShown("Print", Sub(d) d.AcceptButton.PerformClick())
                            Find(Of Button)(meisai, "cb_print").PerformClick()
                        End Sub)
        Assert.True(PdfWith(started, "3702"), String.Join(" | ", messages))
    End Sub

    <Fact>
    Public Sub ThePostalSlipIsPrintedForTheInvoice()
        InvoiceTest.Company("885")
        InvoiceTest.Order("885", 885001, 1001, 2, 100, 500)
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '885'")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '885', '51', N'郵便取扱票', '1', '1', 0, 0, 'PDF', 'A4')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        IssueOne("885", Sub(meisai)
                            InvoiceTest.OnShown("Frm_con_yubintoriatukai", Sub(d) Find(Of Button)(d, "cb_ok").PerformClick())
                            Find(Of Button)(meisai, "cb_yubin_print").PerformClick()
                        End Sub)
        Assert.True(PdfWith(started, "単価: 700"), String.Join(" | ", messages))
        Assert.True(1 = CInt(Db.Scalar("SELECT COUNT(*) FROM t_seikyu WHERE company_cd = '885'")), String.Join(" | ", messages))
    End Sub

    <Fact>
    Public Sub AnIssuedInvoiceLineIsEdited()
        InvoiceTest.Company("886")
        InvoiceTest.Order("886", 886001, 1001, 2, 100, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim yes As New Timer With {.Interval = 100}
        AddHandler yes.Tick, Sub()
                                 For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                     Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)
                                     If b IsNot Nothing Then b.PerformClick()
                                 Next
                             End Sub
        yes.Start()
        Dim before = 0
        Try
            IssueOne("886", Sub(meisai)
                                InvoiceTest.OnShown("Frm_modify_seikyu", Sub(m)
                                                                             Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(m, "fp_list").ActiveSheet
                                                                             before = sheet.RowCount
                                                                             sheet.Cells(0, 8).Value = 5
                                                                             sheet.Cells(0, 24).Value = 1
                                                                             Find(Of TextBox)(m, "txt_nebiki").Text = "50"
                                                                             Find(Of Button)(m, "cb_update").PerformClick()
                                                                             m.Close()
                                                                         End Sub)
                                Find(Of Button)(meisai, "cb_modify_seikyu").PerformClick()
                            End Sub)
        Finally
            yes.Stop()
        End Try
        Assert.True(before = 1, String.Join(" | ", messages))
        Assert.Equal(5D, CDec(Db.Scalar("SELECT Syohin_su1 FROM Buy_detail WHERE company_cd = '886' AND Denno = 886001")))
        Assert.Equal(50D, CDec(Db.Scalar("SELECT nebiki_amount FROM t_seikyu WHERE company_cd = '886'")))
    End Sub

    <Fact>
    Public Sub TheLineEditorTaxesByTheInvoiceRoundingNotTheCustomers()
        ' The invoice keeps the company's rule (rounded off); the customer's own rule is cut off.
        InvoiceTest.Company("891")
        Db.Exec("UPDATE Customer SET hasusyori_kbn = '1' WHERE company_cd = '891'")
        InvoiceTest.Order("891", 891001, 1001, 2, 1234, 0)
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Dim tax = ""
        IssueOne("891", Sub(meisai)
                            InvoiceTest.OnShown("Frm_modify_seikyu", Sub(m)
                                                                         tax = Find(Of Label)(m, "lbl_tax").Text
                                                                         m.Close()
                                                                     End Sub)
                            Find(Of Button)(meisai, "cb_modify_seikyu").PerformClick()
                        End Sub)
        ' 2468 at 10 % is 246.8 in tax, rounded off to 247.
        Assert.True(tax = "\247", tax & " | " & String.Join(" | ", messages))
    End Sub

    <Fact>
    Public Sub ADiscountThatIsNoNumberIsAskedForAgain()
        InvoiceTest.Company("894")
        InvoiceTest.Order("894", 894001, 1001, 1, 1000, 0)
        Dim messages = Dialogs.CollectMessages()
        Dim failure As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, a) failure = a.Exception
        Dim staged As Object = Nothing
        AddHandler Application.ThreadException, onError
        Try
            IssueOne("894", Sub(meisai)
                                Try
                                    Dim box = Find(Of TextBox)(meisai, "txt_nebiki")
                                    Dim other = Find(Of TextBox)(meisai, "txt_seikyu_dt")
                                    box.Focus()
                                    box.Text = "abc"
                                    other.Focus()
                                    box.Focus()
                                    box.Text = "100"
                                    other.Focus()
                                    staged = Db.Scalar("SELECT nebiki_amount FROM temp_seikyu WHERE company_cd = '894'")
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.True(failure Is Nothing, If(failure Is Nothing, "", failure.ToString()))
        Assert.Contains(messages, Function(m) m.StartsWith("値引額の入力に誤りがあります。"))
        Assert.Equal(100D, CDec(staged))
    End Sub

    <Fact>
    Public Sub APostcardIsPrintedForTheInvoicedCustomer()
        InvoiceTest.Company("892")
        InvoiceTest.Order("892", 892001, 1001, 2, 100, 500)
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '892'")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '892', '52', N'はがき', '1', '1', 0, 0, 'PDF', 'A4')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now
        IssueOne("892", Sub(meisai)
                            InvoiceTest.OnShown("Frm_con_hagaki", Sub(d) Find(Of Button)(d, "cb_ok").PerformClick())
                            Find(Of Button)(meisai, "cb_label_print").PerformClick()
                        End Sub)
        Assert.True(PdfWith(started, "送り状 52"), String.Join(" | ", messages))
    End Sub
    <Fact>
    Public Sub TheShippingRosterListsTheInvoicedSlipsBehindItsContractCheck()
        InvoiceTest.Company("887")
        ProgramSettings.PointAtTestDatabase("seikyu", "TAKUHAIConnectionString")
        InvoiceTest.Order("887", 887001, 1001, 2, 100, 500)
        Db.Exec("INSERT INTO Print_status (Denno, den_toroku_dt, row_no, company_cd, Den_toiawase, print_dt) VALUES (887001, '2024-05-10', 1, '887', '887000000017', '2024-05-11')")
        Dim messages = Dialogs.CollectMessages()
        Dim shown As DataTable = Nothing
        IssueOne("887", Sub(meisai)
                            ' 発送名簿 shows where dordeno.dll (its contract) stands beside the program: the form as that check leaves it.
                            Dim roster = Find(Of Button)(meisai, "cb_hassou")
                            roster.Visible = True
                            Dim grab As Action(Of Form) = Nothing
                            grab = Sub(p)
                                       Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(p, "CrystalReportViewer1")
                                       If viewer.ReportSource Is Nothing Then InvoiceTest.OnShown("発送名簿", grab) : Return
                                       shown = CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
                                       p.BeginInvoke(New Action(AddressOf p.Close))
                                   End Sub
                            InvoiceTest.OnShown("発送名簿", grab)
                            roster.PerformClick()
                        End Sub)
        Assert.True(shown IsNot Nothing, String.Join(" | ", messages))
        Assert.Contains("887000000017", shown.Rows.Cast(Of DataRow).Select(Function(r) r("Den_toiawase").ToString))
        Assert.All(shown.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("届け先", r("todoke_name")))
    End Sub
End Class
