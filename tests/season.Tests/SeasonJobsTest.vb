Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The print jobs of 037's season menus: order forms, postal forms, postcards and labels, customer lists.</summary>
Public Class SeasonJobsTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    ''' <summary>A company with its slip types (printer PDF, the first its default), and customers named in plain letters (the PDF keeps those as text).</summary>
    Private Shared Sub Company(company As String, dentypes As String, ParamArray names() As String)
        For Each table In {"m_company", "Customer", "m_print_taisyo"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, company_yubinaccount_no) VALUES (@p0, @p1, @p2)", company, "SEASON " & company, "001234567890")
        For Each d In dentypes.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            Db.Exec("DELETE FROM User_DenType WHERE company_cd = @p0 AND dentype = @p1", company, d)
            Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, sort_no, left_margin, top_margin, default_printer, prtname, syoki_flg) " &
                    "VALUES (SYSTEM_USER, @p0, @p1, @p2, '1', @p3, 0, 0, 'PDF', 'A4', '1')", company, d, "TYPE" & d, CInt(d))
        Next
        For i = 0 To names.Length - 1
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_tel, keisyo, non_search_flg, dmejectflg, send_flg) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, '001', '0', '0', '1')",
                    i + 1, company, names(i), "ｶﾅ" & (i + 1), "100000" & (i + 1), "TOKYO " & (i + 1), "03-1111-000" & (i + 1))
        Next
    End Sub

    Private Shared Function Open(company As String, menu As season.EnumMenuKbn, title As String, Optional etc As Boolean = False) As season.Frm_season_print
        Dim form As New season.Frm_season_print
        Dim glovals As New cls.Cls_GlovalValiable With {.gs_company = company}
        glovals.ClsUnit.Etc = etc
        form.SetValue(glovals)
        form.w_title = title
        form.MenuKbn = menu
        form.Show()
        Application.DoEvents()
        Find(Of RadioButton)(form, "rb_print").Checked = True
        Press(form, "cb_on")
        Return form
    End Function

    ''' <summary>Printed.PdfWith, asked again when it met a file cups-pdf is still writing.</summary>
    Private Shared Function PdfWith(started As Date, expected As String) As String
        For i = 1 To 20
            Try
                Return Printed.PdfWith(started, expected)
            Catch ex As IO.IOException
                Threading.Thread.Sleep(500)
            End Try
        Next
        Return Nothing
    End Function

    ''' <summary>Once a window of the named form class is up, runs the action on it (on the UI thread).</summary>
    Private Shared Sub WhenShown(typeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub OrderFormsForTwoCustomersArePrintedToPdf()
        Company("S11", "998", "SA11", "KA11")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S11", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            Assert.Equal("TYPE998", combo.Text)
            ' 条件 dialog → preview → 印刷 → the print dialog → close the preview.
            WhenShown("Frm_con_tyumonsyo2", Sub(con) Press(con, "cb_ok"))
            WhenShown("Frm_Preview", Sub(pre)
                                         Dialogs.OnNextDialog(Sub(prn)
                                                                  prn.AcceptButton.PerformClick()
                                                              End Sub)
                                         Press(pre, "cb_print")
                                         pre.Close()
                                     End Sub)
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = PdfWith(started, "SA11")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("SA11", text)
        Assert.Contains("KA11", text)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S11'")))
    End Sub

    ''' <summary>Presses OK on the print dialog the preview opens, then closes the preview.</summary>
    Private Shared Sub PrintFromPreview(previewName As String)
        WhenShown(previewName, Sub(pre)
                                   ' The preview draws its pages first (the label preview counts them as it draws).
                                   For i = 1 To 20
                                       Application.DoEvents()
                                       Threading.Thread.Sleep(50)
                                   Next
                                   Dialogs.OnNextDialog(Sub(prn) prn.AcceptButton.PerformClick())
                                   Press(pre, "cb_print")
                                   pre.Close()
                               End Sub)
    End Sub

    <Fact>
    Public Sub PostalFormsArePrintedOnePerTickedCustomer()
        Company("S12", "51", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S12", season.EnumMenuKbn.Toriatukai, "郵便取扱票印刷")
            Assert.Equal("TYPE51", Find(Of ComboBox)(form, "cbo_dentype").Text)
            WhenShown("Frm_con_yubintoriatukai", Sub(con)
                                                     Find(Of Control)(con, "txt_print_amount").Text = "1500"
                                                     Press(con, "cb_ok")
                                                 End Sub)
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Assert.NotNull(PdfWith(started, "1500"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S12'")))
    End Sub

    <Fact>
    Public Sub PostalFormOptionsAreKeptForTheNextTime()
        Dim dlg As New season.Frm_con_yubintoriatukai
        dlg.Show()
        Find(Of CheckBox)(dlg, "chk_hassou").Checked = True
        Find(Of CheckBox)(dlg, "chk_custno").Checked = False
        Find(Of CheckBox)(dlg, "chk_seikyuno").Checked = True
        Press(dlg, "cb_ok")
        Assert.True(dlg.bln_koza)
        Assert.True(dlg.bln_seikyuno)
        Assert.Equal("", dlg.print_amount)
        dlg.Dispose()
        Using again As New season.Frm_con_yubintoriatukai
            again.Show()
            Assert.True(Find(Of CheckBox)(again, "chk_hassou").Checked)
            Assert.False(Find(Of CheckBox)(again, "chk_custno").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PostcardsArePrintedForTheTickedCustomers()
        Company("S13", "52", "SATO", "KATO")
        Db.Exec("UPDATE Customer SET Customer_tel = '03-1313-0002' WHERE company_cd = 'S13' AND Customer_id = 2")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S13", season.EnumMenuKbn.Hagaki, "はがき・ラベル印刷")
            Assert.Equal("TYPE52", Find(Of ComboBox)(form, "cbo_dentype").Text)
            WhenShown("Frm_con_hagaki", Sub(con) Press(con, "cb_ok"))
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        ' One print job per customer: the second customer's postcard.
        Assert.NotNull(PdfWith(started, "03-1313-0002"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S13'")))
    End Sub

    <Fact>
    Public Sub EnvelopesSetUpIn使用送り状登録ArePrintedForTheTickedCustomers()
        Company("S43", "", "SATO", "KATO")
        Db.Exec("UPDATE Customer SET Customer_tel = '03-1343-0002' WHERE company_cd = 'S43' AND Customer_id = 2")
        Dim messages = Dialogs.CollectMessages()
        Using f As New syoki.Frm_siyodenpyo
            f.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "S43"})
            f.Show()
            Dim grid = Find(Of DataGridView)(f, "dgv_list")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("dentype").Value) = "142")
            row.Cells("use").Value = True
            row.Cells("syoki").Value = True
            grid.CurrentCell = row.Cells("denname")
            Dialogs.AnswerPrinterSet("PDF", "A4")
            Press(f, "cb_printer")
            Press(f, "cb_update")
        End Using
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S43", season.EnumMenuKbn.Hagaki, "はがき・ラベル印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("封筒(角形2号)")
            WhenShown("Frm_con_hagaki", Sub(con) Press(con, "cb_ok"))
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Assert.NotNull(PdfWith(started, "03-1343-0002"))
    End Sub

    <Fact>
    Public Sub LabelsArePrintedOnTheChosenSheet()
        Company("S14", "52", "SA14", "KA14")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S14", season.EnumMenuKbn.Hagaki, "はがき・ラベル印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("A4 12面(2列×6段)")
            PrintFromPreview("Frm_Preview_Free")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = PdfWith(started, "SA14")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("100-0001", text)
        Assert.Contains("SA14", text)
        Assert.Contains("KA14", text)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S14'")))
    End Sub

    <Fact>
    Public Sub CustomerListIsPrinted()
        Company("S15", "998", "SA15", "KA15")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S15", season.EnumMenuKbn.CustMeibo, "お客様名簿印刷")
            Assert.Equal("お客様名簿(改ページあり)", Find(Of ComboBox)(form, "cbo_dentype").Text)
            PrintFromPreview("Frm_Preview")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = PdfWith(started, "SA15")
        Assert.NotNull(pdf)
        Assert.Contains("KA15", Printed.Text(pdf))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S15'")))
    End Sub

    <Fact>
    Public Sub OrderFormsNeedATickedCustomer()
        Company("S16", "998", "SATO")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S16", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            Press(form, "cb_off")
            Press(form, "cb_print")
            Application.DoEvents()
            Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "Frm_con_tyumonsyo2"))
        End Using
        Threading.Thread.Sleep(300)
        Application.DoEvents()
        Assert.Equal({"対象データがありません。"}, messages)
    End Sub

    <Fact>
    Public Sub CsvOutputHoldsEveryListedCustomerTickedOrNot()
        Company("S17", "998", "SATO", "KATO")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        Dim messages = Dialogs.CollectMessages()
        Dim proposed As List(Of String)
        Using form = Open("S17", season.EnumMenuKbn.CustMeibo, "お客様名簿印刷")
            Press(form, "cb_off")
            Assert.Equal("CSVデータ出力", Find(Of Button)(form, "cb_export").Text)
            proposed = Dialogs.AnswerFileDialog(file)
            Press(form, "cb_export")
        End Using
        Assert.Empty(messages)
        Assert.Equal({"お客様データ.csv"}, proposed)
        Dim lines = IO.File.ReadAllLines(file, System.Text.Encoding.GetEncoding("Shift_JIS"))
        IO.File.Delete(file)
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("お客様名,ｶﾅ,", lines(0))
        Assert.Equal({"KATO", "SATO"}, lines.Skip(1).Select(Function(l) l.Split(","c)(0)).OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub DeliverySlipsArePrintedForTheTickedAddresses()
        Company("S18", "52", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Dim form As New season.Frm_todoke_print
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "S18", .gs_inidenpyo = "52", .gs_inidenpyoName = "TYPE52"})
        form.Show()
        Application.DoEvents()
        Dim grid = Find(Of FpSpread)(form, "fp_list")
        Dim sheet = grid.ActiveSheet
        Assert.Equal(2, sheet.RowCount)
        Dim cell = grid.GetCellRectangle(0, 0, 1, 0)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {click})
        Next
        sheet.Cells(1, 2).Value = "APPLE"
        WhenShown("frm_todoke_PrintJoken", Sub(con) Press(con, "btn_next"))
        Press(form, "cb_print")
        form.Close()
        Assert.Empty(messages)
        Assert.NotNull(PdfWith(started, "100-0002"))
    End Sub

    <Fact>
    Public Sub FamilyModeListsHouseholdHeadsAndPrintsTheHouseholdsAddressesOnOneForm()
        ' SATO heads a household with HANAKO; HANAKO sends to MAEDA; KATO is on his own.
        Company("S19", "998", "SATO", "HANAKO", "KATO", "MAEDA")
        Db.Exec("DELETE FROM Combination WHERE company_cd = 'S19'")
        Db.Exec("UPDATE Customer SET setai_cd = 1 WHERE company_cd = 'S19' AND Customer_id IN (1, 2)")
        Db.Exec("UPDATE Customer SET receive_flg = '1' WHERE company_cd = 'S19' AND Customer_id <> 4")
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (1, 1, 'S19'), (2, 4, 'S19'), (3, 3, 'S19')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S19", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            WhenShown("Frm_siborikomi", Sub(dlg)
                                            Find(Of CheckBox)(dlg, "chk_family").Checked = True
                                            Press(dlg, "cb_search")
                                        End Sub)
            Press(form, "cb_search")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal({"KATO", "SATO"}, Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, 5).Text).OrderBy(Function(x) x).ToArray())
            Press(form, "cb_on")
            WhenShown("Frm_con_tyumonsyo2", Sub(con) Press(con, "cb_ok"))
            PrintFromPreview("Frm_Preview")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Assert.Equal({"1:1", "1:4", "3:3"}, Db.Rows("SELECT irai_cd, todoke_cd FROM w_tyumon WHERE company_cd = 'S19' AND sysuser = SYSTEM_USER ORDER BY irai_cd, todoke_cd").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)) & ":" & CInt(r(1))).ToArray())
        Assert.NotNull(PdfWith(started, "HANAKO"))
    End Sub

    <Fact>
    Public Sub FreeLayoutPostcardsAreFilledFromTheChosenWorkbook()
        Company("S20", "52", "SA20", "KA20")
        Dim layout = IO.Path.Combine(IO.Path.GetTempPath(), "hagaki-s20.xlsx")
        Using pkg As New OfficeOpenXml.ExcelPackage()
            Dim ws = pkg.Workbook.Worksheets.Add("レイアウト")
            ws.Cells("A1").Value = "**依頼主郵便番号"
            ws.Cells("A2").Value = "**依頼主氏名"
            pkg.SaveAs(New IO.FileInfo(layout))
        End Using
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S20", season.EnumMenuKbn.Hagaki, "はがき・ラベル印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("はがき・封筒(フリーレイアウト)")
            WhenShown("Frm_con_hagakiFree", Sub(con)
                                                Find(Of TextBox)(con, "txt_filename").Text = layout
                                                Press(con, "cb_ok")
                                            End Sub)
            WhenShown("FrmExcelPreview", Sub(pre)
                                             Dialogs.OnNextDialog(Sub(prn) prn.AcceptButton.PerformClick())
                                             Press(pre, "cb_print")
                                             pre.Close()
                                         End Sub)
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = PdfWith(started, "SA20")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("100-000", text)
        Assert.Contains("SA20", text)
        Assert.Contains("KA20", text)
    End Sub

    <Fact>
    Public Sub SinglePrintListsTheTickedCustomersOnlyForOrderForms()
        Company("S21", "998", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S21", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            sheet.Cells(0, 3).Value = False
            Dim listed As String() = Nothing
            WhenShown("Frm_kobetu_print", Sub(dlg)
                                              Dim grid = Find(Of DataGridView)(dlg, "dg_list")
                                              listed = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Customer_name").Value)).ToArray()
                                              Press(dlg, "cb_close")
                                          End Sub)
            Press(form, "cb_kobetu_print")
            Assert.Equal({sheet.Cells(1, 5).Text}, listed)

            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("注文書縦(窓あき封筒-7明細)")
            Press(form, "cb_on")
            Press(form, "cb_kobetu_print")
        End Using
        Threading.Thread.Sleep(300)
        Application.DoEvents()
        Assert.Equal({"選択された印刷種類は個別印刷は行えません。"}, messages)
    End Sub

    <Fact>
    Public Sub FreeLayoutOrderFormsAreFilledFromTheChosenWorkbook()
        Company("S22", "998", "SA22", "KA22")
        Db.Exec("DELETE FROM Combination WHERE company_cd = 'S22'")
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (1, 1, 'S22'), (2, 2, 'S22')")
        Dim layout = IO.Path.Combine(IO.Path.GetTempPath(), "tyumon-s22.xlsx")
        Using pkg As New OfficeOpenXml.ExcelPackage()
            For Each name In {"1ページ目", "2ページ目以降"}
                Dim ws = pkg.Workbook.Worksheets.Add(name)
                ws.Cells("A1").Value = "**依頼主氏名"
                ws.Cells("A2").Value = "**届け先氏名"
                ws.Cells("A3").Value = "**依頼主郵便番号"
            Next
            pkg.SaveAs(New IO.FileInfo(layout))
        End Using
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S22", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("注文書(フリーレイアウト)")
            Press(form, "cb_on")
            ' One header row, detail rows from row 2, 5 a page, one footer row.
            WhenShown("Frm_con_tyumonsyo2Free", Sub(con)
                                                    For Each field In {"txt_filename:" & layout, "txt_OneRow:5", "txt_twoRow:5", "txt_OneSRow:2", "txt_twoSrow:2", "txt_RowSu:1", "txt_footer:1"}
                                                        Dim parts = field.Split({":"c}, 2)
                                                        Find(Of Control)(con, parts(0)).Text = parts(1)
                                                    Next
                                                    Press(con, "cb_ok")
                                                End Sub)
            ' The preview builds its pages in its Load (pumping messages meanwhile): print once its viewer holds them.
            Dim ready As New Timer With {.Interval = 200}
            AddHandler ready.Tick, Sub()
                                       Dim pre = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.GetType().Name = "FrmExcelPreview")
                                       If pre Is Nothing OrElse CObj(Find(Of Control)(pre, "ViewerControl1")).Document Is Nothing Then Return
                                       ready.Stop()
                                       Dialogs.OnNextDialog(Sub(prn) prn.AcceptButton.PerformClick())
                                       Press(pre, "cb_print")
                                       pre.Close()
                                   End Sub
            ready.Start()
            Press(form, "cb_print")
        End Using
        Assert.Equal({"表示するまでに時間がかかります。よろしいですか？"}, messages)
        Dim pdf = PdfWith(started, "SA22")
        Assert.NotNull(pdf)
        Assert.Contains("KA22", Printed.Text(pdf))
    End Sub

    <Fact>
    Public Sub SinglePrintPrintsEachChosenCustomerAloneWithAHistoryOfItsOwn()
        Company("S23", "998", "KOBA", "KOBB")
        Dim messages = Dialogs.CollectMessages()
        Dim pdfs As New List(Of String)
        Using form = Open("S23", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            WhenShown("Frm_kobetu_print", Sub(dlg)
                                              Dim grid = Find(Of DataGridView)(dlg, "dg_list")
                                              For Each row As DataGridViewRow In grid.Rows
                                                  Dim started = Date.Now.AddSeconds(-1)
                                                  grid.CurrentCell = row.Cells("Customer_name")
                                                  WhenShown("Frm_con_tyumonsyo2", Sub(con) Press(con, "cb_ok"))
                                                  PrintFromPreview("Frm_Preview")
                                                  Press(dlg, "cb_print")
                                                  Assert.Equal("済", CStr(row.Cells("printed").Value))
                                                  pdfs.Add(Printed.Text(PdfWith(started, CStr(row.Cells("Customer_name").Value))))
                                              Next
                                              Press(dlg, "cb_close")
                                          End Sub)
            Press(form, "cb_kobetu_print")
        End Using
        Assert.Empty(messages)
        ' Listed by kana: KOBA (ｶﾅ1) first; each form holds its own customer only.
        Assert.Equal(2, pdfs.Count)
        Assert.Contains("KOBA", pdfs(0))
        Assert.DoesNotContain("KOBB", pdfs(0))
        Assert.Contains("KOBB", pdfs(1))
        Assert.DoesNotContain("KOBA", pdfs(1))
        Assert.Equal({"1:TYPE998を印刷", "2:TYPE998を印刷"}, Db.Rows("SELECT Customer_id, save_name FROM m_print_taisyo WHERE company_cd = 'S23' ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)) & ":" & CStr(r(1))).ToArray())
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM w_kobetu_rireki WHERE company_cd = 'S23'")))
    End Sub

    <Fact>
    Public Sub AnotherCompanysWorkRowLeavesTheSinglePrintHistoryWhole()
        Db.Exec("INSERT INTO w_kobetu_rireki (company_cd, sysuser, Customer_id) VALUES ('S26', SYSTEM_USER, 1)")
        Db.Exec("INSERT INTO w_tyumon (company_cd, sysuser, irai_cd, row_no) VALUES ('S25', SYSTEM_USER, 7, 1)")
        Using season As New cls.Cls_Season
            Assert.True(season.CreateWorkRireki("S25"))
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM w_kobetu_rireki WHERE company_cd = 'S25' AND Customer_id = 7")))
    End Sub

    <Fact>
    Public Sub DistributionClubMembersAreListedFromTheChosenRoster()
        Company("S24", "998", "SATO", "KATO", "MAEDA")
        For Each table In {"m_hanpu_meibo", "m_hanpukai"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = 'S24'")
        Next
        Db.Exec("INSERT INTO m_hanpu_meibo (meibo_id, meibo_name, company_cd) VALUES (924, N'S24 CLUB', 'S24')")
        Db.Exec("INSERT INTO m_hanpukai (Customer_id, meibo_id, company_cd, sort_no) VALUES (1, 924, 'S24', 1), (3, 924, 'S24', 2)")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S24", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷", etc:=True)
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(3, sheet.RowCount)
            WhenShown("Frm_lookup_meibo", Sub(dlg) ClickCell(Find(Of FpSpread)(dlg, "fp_list"), 0, 0))
            Press(form, "cb_hanpu")
            Assert.Equal({"MAEDA", "SATO"}, Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, 5).Text).OrderBy(Function(x) x).ToArray())
        End Using
        Assert.Empty(messages)
    End Sub

    ''' <summary>Clicks a cell of a spread with the mouse (a button cell raises ButtonClicked).</summary>
    Private Shared Sub ClickCell(spread As FpSpread, row As Integer, col As Integer)
        Dim r = spread.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp"}
            GetType(FpSpread).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {e})
        Next
    End Sub

    <Fact>
    Public Sub SelectedCustomersListIsPrinted()
        Company("S25", "998", "SA25", "KA25")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S25", season.EnumMenuKbn.CustMeibo, "お客様名簿印刷")
            PrintFromPreview("Frm_Preview")
            Press(form, "cb_list_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = PdfWith(started, "SA25")
        Assert.NotNull(pdf)
        Assert.Contains("KA25", Printed.Text(pdf))
    End Sub

    <Fact>
    Public Sub PurchaseListIsPrintedForTheTickedCustomersDeliveries()
        Company("S26", "998", "SA26", "KA26")
        Db.Exec("DELETE FROM Combination WHERE company_cd = 'S26'")
        Db.Exec("DELETE FROM Buy_detail WHERE company_cd = 'S26'")
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (1, 2, 'S26')")
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, Customer_id, company_cd) VALUES (2601, GETDATE(), 1, 2, 'S26')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S26", season.EnumMenuKbn.SyohinMeibo, "購入商品名簿印刷")
            PrintFromPreview("Frm_Preview")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        ' SA26 sent to KA26: the list holds both.
        Dim pdf = PdfWith(started, "KA26")
        Assert.NotNull(pdf)
        Assert.Contains("SA26", Printed.Text(pdf))
    End Sub

    <Fact>
    Public Sub ExcelToolDataIsBuiltForTheTickedCustomersOnceTheMenuSwitchesTheButton()
        Company("S27", "998", "SA27", "KA27", "MA27")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S27", season.EnumMenuKbn.Tyumonsyo, "注文書一括印刷")
            Find(Of FpSpread)(form, "fp_list").ActiveSheet.Cells(2, 3).Value = False
            Dim item = DirectCast(form.GetType().GetProperty("EXCELデータ抽出ToolStripMenuItem", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ToolStripMenuItem)
            item.PerformClick()
            Assert.Equal(item.Text, Find(Of Button)(form, "cb_export").Text)
            WhenShown("Frm_con_tyumonsyo2", Sub(con) Press(con, "cb_ok"))
            Press(form, "cb_export")
        End Using
        Assert.Empty(messages)
        Assert.Equal({"KA27", "SA27"}, Db.Rows("SELECT DISTINCT c.Customer_name FROM w_tyumon w JOIN Customer c ON c.company_cd = w.company_cd AND c.Customer_id = w.irai_cd WHERE w.company_cd = 'S27' AND w.sysuser = SYSTEM_USER ORDER BY c.Customer_name").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ''' <summary>No saved column list yet (a new install): the header menu (Ctrl + right-click on a column header) ticks the columns shown.</summary>
    <Fact>
    Public Sub HeaderMenuTicksTheShownColumnsBeforeAnyListIsSaved()
        Company("S28", "998", "SA28")
        DirectCast(GetType(season.Frm_season_print).Assembly.GetType("season.My.MySettings").GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)("tagname") = ""
        Using form = Open("S28", season.EnumMenuKbn.CustMeibo, "お客様名簿印刷")
            Dim sheet = Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Dim items = DirectCast(form.GetType().GetProperty("cms_header", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), ContextMenuStrip).Items.Cast(Of ToolStripMenuItem).ToArray()
            Assert.Equal(Enumerable.Range(5, 16).Select(Function(i) sheet.Columns(i).Visible).ToArray(), items.Select(Function(m) m.Checked).ToArray())
            Assert.Contains(items, Function(m) m.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PostalFormMessageKeepsALineFeedAsALineBreak()
        Dim before As String
        Using dlg As New season.Frm_con_yubintoriatukai
            dlg.Show()
            Dim box = Find(Of Control)(dlg, "txt_tusin")
            before = box.Text
            box.Text = "LINE1" & vbLf & "LINE2"
            Press(dlg, "cb_ok")
        End Using
        Using again As New season.Frm_con_yubintoriatukai
            again.Show()
            Dim box = Find(Of Control)(again, "txt_tusin")
            Assert.Equal("LINE1" & vbCrLf & "LINE2", box.Text)
            box.Text = before
            Press(again, "cb_ok")
        End Using
    End Sub

    ''' <summary>Opens the order forms' condition dialog (the free-layout one when free) for S31, sets a reception date
    ''' range and the given fields (a radio button's name, or name:text; the free one, opened as 981, gets a layout file), presses OK; gives its customer filter.</summary>
    Private Shared Function OrderFilter(free As Boolean, ParamArray fields() As String) As String
        Dim con As Form = If(free, CType(New season.Frm_con_tyumonsyo2Free, Form), New season.Frm_con_tyumonsyo2)
        If free Then
            CObj(con).is_dentype = "981"
            fields = fields.Concat({"txt_filename:" & IO.Path.GetTempFileName()}).ToArray()
        End If
        CObj(con).SetValue(New cls.Cls_GlovalValiable With {.gs_company = "S31"})
        con.Show()
        Application.DoEvents()
        For Each field In {"rb_uke_dt", "txt_dts_t:2020/01/01", "txt_dte_t:2020/12/31"}.Concat(fields)
            Dim parts = field.Split({":"c}, 2)
            If parts.Length = 1 Then Find(Of RadioButton)(con, field).Checked = True Else Find(Of Control)(con, parts(0)).Text = parts(1)
        Next
        Press(con, "cb_ok")
        Dim filter As String = CObj(con).is_addwhere_t
        con.Dispose()
        Return filter
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub OrderFormDateRangeHoldsWithAProductModeButNoProductTicked(free As Boolean)
        Dim messages = Dialogs.CollectMessages()
        Dim filter = OrderFilter(free, "rb_syohin_t")
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = 'S31' " & filter)))
        Assert.Contains("buy_detail.den_toroku_dt between '2020/01/01' and '2020/12/31'", filter)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub OrderFormDateRangeHoldsWithAPurchaseCountOfZero(free As Boolean)
        Dim messages = Dialogs.CollectMessages()
        Dim filter = OrderFilter(free, "txt_buy_su:0", "txt_buy_amount:0")
        Assert.Contains("buy_detail.den_toroku_dt between '2020/01/01' and '2020/12/31'", filter)
    End Sub

    <Fact>
    Public Sub LabelsPrintedTwiceFromOnePreviewKeepTheirHistoryName()
        Company("S32", "52", "SA32")
        Dim messages = Dialogs.CollectMessages()
        Dim label = "A4 12面(2列×6段)"
        Using form = Open("S32", season.EnumMenuKbn.Hagaki, "はがき・ラベル印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf(label)
            WhenShown("Frm_Preview_Free", Sub(pre)
                                              For i = 1 To 20
                                                  Application.DoEvents()
                                                  Threading.Thread.Sleep(50)
                                              Next
                                              For n = 1 To 2
                                                  Dialogs.OnNextDialog(Sub(prn) prn.AcceptButton.PerformClick())
                                                  Press(pre, "cb_print")
                                              Next
                                              pre.Close()
                                          End Sub)
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Assert.Equal({label & "を印刷"}, Db.Rows("SELECT DISTINCT save_name FROM m_print_taisyo WHERE company_cd = 'S32'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

End Class
