Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The 見積り作成 menu's other jobs: 自社登録, 支払条件登録, the invoice prints and the monthly plans.</summary>
Public Class MenuJobsTest

    Private Shared Function PdfSince(started As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= started)
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub CompanyIsSavedWithItsSeal()
        EstimateTest.Company("863")
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name, nyukin_syoki) VALUES ('001', '863', N'振込', '1')")
        Db.Exec("INSERT INTO DenType (dentype, denname, hyoji_flg, sort_no, company_cd) VALUES ('1', N'宅急便', '1', 1, '863')")
        Dim seal = IO.Path.Combine(IO.Path.GetTempPath(), "seal-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(8, 8)
            bmp.Save(seal, Imaging.ImageFormat.Png)
        End Using
        Dim messages = Dialogs.CollectMessages()
        Dim saved As String
        Using frm = EntryTest.Open(Of mitumori.Frm_company)("863")
            Dim name = EstimateTest.Find(Of Control)(frm, "txt_company_name")
            Assert.Equal("見積商会863", name.Text)
            name.Text = "見積商事"
            Dialogs.AnswerFileDialog(seal)
            EntryTest.Press(frm, "cb_inkan1")
            EntryTest.Press(frm, "cb_update")
        End Using
        Assert.Equal("見積商事", Db.Scalar("SELECT company_name FROM m_company WHERE company_cd = '863'").ToString)
        Using frm = EntryTest.Open(Of mitumori.Frm_company)("863")
            saved = EstimateTest.Find(Of PictureBox)(frm, "inkan1").ImageLocation
        End Using
        Assert.True(IO.File.Exists(saved))
        For Each f In {"inkan1.bmp", "inkan2.bmp", "syaban.bmp"}
            IO.File.Delete(IO.Path.Combine(IO.Path.GetDirectoryName(saved), f))
        Next
        IO.File.Delete(seal)
    End Sub

    <Fact>
    Public Sub PaymentTermIsAdded()
        EstimateTest.Company("864")
        Dim messages = Dialogs.CollectMessages()
        Using frm = EntryTest.Open(Of mitumori.Frm_nyukin)("864")
            Dim grid = EstimateTest.Find(Of FpSpread)(frm, "fp_list")
            Dim row = grid.ActiveSheet.RowCount - 1
            EntryTest.Type(grid, row, 0, "005")
            EntryTest.Type(grid, row, 1, "現金払い")
            grid.ActiveSheet.Cells(row, 2).Value = True
            EntryTest.Press(frm, "cb_update")
        End Using
        Dim rows = Db.Rows("SELECT nyukin_name, nyukin_syoki FROM Nyukin WHERE company_cd = '864' AND nyukin_cd = '005'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("現金払い", rows.Rows(0)("nyukin_name"))
        Assert.Equal("1", rows.Rows(0)("nyukin_syoki").ToString)
    End Sub

    <Fact>
    Public Sub InvoicesOfTheChosenMonthArePrinted()
        EstimateTest.Company("865")
        EstimateTest.Order("865", 1, New Date(2024, 10, 5, 9, 0, 0), "0", 5000)
        EstimateTest.Order("865", 2, New Date(2024, 11, 5, 9, 0, 0), "0", 7000)
        Dim messages = Dialogs.CollectMessages()
        EntryTest.WhenShown("Frm_con_nengetu", Sub(month)
                                                   EstimateTest.Find(Of Control)(month, "txt_dt").Text = "2024/10"
                                                   EntryTest.Press(month, "cb_ok")
                                               End Sub)
        Dim started = Date.Now
        Using frm = EstimateTest.Preview(Of mitumori.Frm_Preview)("865", "SeikyusyoIkkatu")
            frm.Show()
            Application.DoEvents()
            Assert.Equal(1, frm.ds.Seikyusyo.Rows.Count)
            Assert.Equal(5000D, CDec(frm.ds.Seikyusyo.Rows(0)("amount")))
            EntryTest.Press(frm, "cb_print")
        End Using
        Assert.NotNull(PdfSince(started))
    End Sub

    <Fact>
    Public Sub InvoiceOfAnOrderIsPrinted()
        EstimateTest.Company("866")
        EstimateTest.Order("866", 1, New Date(2024, 10, 6, 9, 0, 0), "0", 6000)
        Db.Exec("UPDATE t_jutyu_h SET nouhin_dt = jutyu_dt, seikyu_yotei_dt = jutyu_dt, nyukin_yotei_dt = jutyu_dt, tax_kbn = '1', tax_rate = 0.1, t_hasusyori = '0' WHERE company_cd = '866'")
        Dim messages = Dialogs.CollectMessages()
        Dim started As Date
        Dim rows As Integer = -1
        Using frm = EntryTest.Open(Of mitumori.Frm_jutyu)("866")
            EntryTest.WhenShown("Frm_search_jutyu", Sub(search)
                                                        Dim list = EstimateTest.Find(Of DataGridView)(search, "dgv_list")
                                                        list.CurrentCell = list.Rows(0).Cells(0)
                                                        EntryTest.Press(search, "cb_ok")
                                                    End Sub)
            EntryTest.Press(frm, "cb_query")
            EntryTest.WhenShown("Frm_print_select", Sub(choice)
                                                        EstimateTest.Find(Of RadioButton)(choice, "rb_seikyu").Checked = True
                                                        EntryTest.Press(choice, "cb_ok")
                                                    End Sub)
            EntryTest.WhenShown("Frm_Preview", Sub(preview)
                                                   rows = DirectCast(preview, mitumori.Frm_Preview).ds.Seikyusyo.Rows.Count
                                                   EntryTest.Press(preview, "cb_print")
                                                   preview.Close()
                                               End Sub)
            started = Date.Now
            EntryTest.Press(frm, "cb_print")
        End Using
        Assert.Equal(1, rows)
        Assert.NotNull(PdfSince(started))
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub MonthlyPlansHoldTheOrderInItsMonth()
        EstimateTest.Company("867")
        EstimateTest.Order("867", 1, New Date(2024, 11, 20, 9, 0, 0), "0", 4000)
        Db.Exec("UPDATE t_jutyu_h SET seikyu_yotei_dt = '2024-12-10', nyukin_yotei_dt = '2025-01-31', seikyu_print_flg = '1' WHERE company_cd = '867'")
        For Each list In {("TukiSeikyuYotei", "tuki2"), ("TukiNyukinYotei", "tuki3"), ("TukiJisseki", "tuki1")}
            Using frm = EstimateTest.Preview(Of mitumori.Frm_Preview)("867", list.Item1)
                frm.idt_s = New Date(2024, 11, 1)
                frm.Show()
                Application.DoEvents()
                Dim table = If(list.Item1 = "TukiJisseki", frm.ds.jisseki, frm.ds.Tables(list.Item1))
                Dim row = table.Rows.Cast(Of DataRow).First(Function(r) r("Customer_name").ToString = "山田太郎")
                Assert.Equal(4000D, CDec(row(list.Item2)))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub MonthlyPlansCountAnOrdersTaxOnce()
        EstimateTest.Company("891")
        Dim regdt = New Date(2024, 11, 20, 9, 0, 0)
        EstimateTest.Order("891", 1, regdt, "0", 1000)
        Db.Exec("INSERT INTO t_jutyu_d (company_cd, jutyu_no, jutyu_reg_dt, row_no, sort_no, syohin_name, suryo, tanka, amount) VALUES ('891', 1, @p0, 2, 2, '品', 1, 2000, 2000)", regdt)
        Db.Exec("UPDATE t_jutyu_h SET tax = 300, seikyu_yotei_dt = '2024-12-10', nyukin_yotei_dt = '2025-01-31', seikyu_print_flg = '1' WHERE company_cd = '891'")
        EstimateTest.Estimate("891", 1, regdt, 1000, 2000)
        Db.Exec("UPDATE t_mitumori_h SET tax = 300 WHERE company_cd = '891'")
        For Each list In {("TukiSeikyuYotei", "請求予定", "tuki2"), ("TukiSeikyuYotei", "請求", "tuki1"), ("TukiNyukinYotei", Nothing, "tuki3"),
                          ("TukiJisseki", "請求", "tuki1"), ("TukiJutyuItiran", "見積", "tuki1"), ("TukiJutyuItiran", "受注", "tuki1")}
            Using frm = EstimateTest.Preview(Of mitumori.Frm_Preview)("891", list.Item1)
                frm.idt_s = New Date(2024, 11, 1)
                frm.Show()
                Application.DoEvents()
                Dim table = If(list.Item1 = "TukiJisseki", frm.ds.jisseki, frm.ds.Tables(list.Item1))
                Dim row = table.Rows.Cast(Of DataRow).First(Function(r) r("Customer_name").ToString = "山田太郎" AndAlso (list.Item2 Is Nothing OrElse r("mitu").ToString = list.Item2))
                ' Two lines of 1,000 and 2,000 and the header's tax of 300, counted once.
                Assert.Equal(3300D, CDec(row(list.Item3)))
            End Using
        Next
    End Sub

End Class
