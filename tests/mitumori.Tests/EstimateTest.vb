Imports Xunit

''' <summary>Estimates and orders as the 見積り作成 menu opens their screens, on rows of one company each.</summary>
Public Class EstimateTest

    Friend Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Friend Shared Sub Company(com As String)
        ProgramSettings.PointAtTestDatabase("mitumori", "TAKUHAI2008ConnectionString")
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", com, "見積商会" & com)
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES (@p0, 1, @p1)", com, "山田太郎")
    End Sub

    Friend Shared Sub Estimate(com As String, no As Integer, regdt As Date, ParamArray amounts() As Integer)
        Db.Exec("INSERT INTO t_mitumori_h (company_cd, mitumori_no, reg_dt, Customer_id, kenmei, sakusei_dt, tax, tax_kbn, tax_rate, t_hasusyori) VALUES (@p0, @p1, @p2, 1, @p3, @p2, 0, '1', 0.1, '0')",
                com, no, regdt, "件名" & no)
        For i = 0 To amounts.Length - 1
            Db.Exec("INSERT INTO t_mitumori_d (company_cd, mitumori_no, reg_dt, row_no, sort_no, syohin_name, suryo, tanka, amount) VALUES (@p0, @p1, @p2, @p3, @p3, @p4, 1, @p5, @p5)",
                    com, no, regdt, i + 1, "品" & (i + 1), amounts(i))
        Next
    End Sub

    Friend Shared Sub Order(com As String, no As Integer, regdt As Date, paid As String, amount As Integer)
        Db.Exec("INSERT INTO t_jutyu_h (company_cd, jutyu_no, jutyu_reg_dt, Customer_id, kenmei, jutyu_dt, seikyu_dt, tax, seikyu_print_flg, nyukin_kakutei_flg) " &
                "VALUES (@p0, @p1, @p2, 1, @p3, @p2, @p2, 0, '0', @p4)", com, no, regdt, "受注" & no, paid)
        Db.Exec("INSERT INTO t_jutyu_d (company_cd, jutyu_no, jutyu_reg_dt, row_no, sort_no, syohin_name, suryo, tanka, amount) VALUES (@p0, @p1, @p2, 1, 1, '品', 1, @p3, @p3)",
                com, no, regdt, amount)
    End Sub

    Friend Shared Function Preview(Of T As {mitumori.Frm_Preview, New})(com As String, list As String) As T
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = com}
        Dim frm As New T
        frm.SetValue(glovals)
        frm.list_name = list
        frm.w_title = list
        Return frm
    End Function

    <Fact>
    Public Sub EstimateIsPrinted()
        Company("851")
        Dim regdt = New Date(2024, 5, 1, 10, 0, 0)
        Estimate("851", 1, regdt, 1000, 2500)
        Dim started = Date.Now
        Using frm = Preview(Of mitumori.Frm_Preview)("851", "Mitumorisyo")
            frm.il_denno = 1
            frm.idt_regdt = regdt
            frm.Show()
            Application.DoEvents()
            Assert.Equal(2, frm.ds.Mitumorisyo.Rows.Count)
            Assert.Equal("山田太郎", frm.ds.Mitumorisyo(0).Customer_name)
            Find(Of Button)(frm, "cb_print").PerformClick()
        End Using
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        Dim found As String = Nothing
        For i = 1 To 300
            found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= started)
            If found IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(found)
    End Sub

    <Fact>
    Public Sub EstimateListPrintsTheChosenEstimate()
        Company("871")
        Estimate("871", 3, New Date(2024, 4, 3, 9, 0, 0), 700)
        Estimate("871", 5, New Date(2024, 4, 5, 9, 0, 0), 900)
        Dim messages = Dialogs.CollectMessages()
        Dim rows As Integer = -1
        Dim started As Date
        Using frm = EntryTest.Open(Of mitumori.Frm_mitumori_itiran)("871")
            Dim grid = Find(Of DataGridView)(frm, "dgv_list")
            Assert.Equal(2, grid.Rows.Count)
            grid.CurrentCell = grid.Rows(1).Cells(0)
            EntryTest.WhenShown("Frm_Preview", Sub(preview)
                                                   rows = DirectCast(preview, mitumori.Frm_Preview).ds.Mitumorisyo.Rows.Count
                                                   EntryTest.Press(preview, "cb_print")
                                                   preview.Close()
                                               End Sub)
            started = Date.Now
            EntryTest.Press(frm, "cb_print")
        End Using
        Assert.Equal(1, rows)
        ' The chosen estimate is number 3, of 700.
        Dim text = PdfWith(started, "見積書")
        Assert.NotNull(text)
        Assert.Contains("700", text)
        Assert.DoesNotContain("900", text)
        Assert.Empty(messages)
    End Sub

    ''' <summary>The text of the PDF printed since the moment given that holds the expected text (other programs print at the same time).</summary>
    Friend Shared Function PdfWith(started As Date, expected As String) As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 60
            For Each f In IO.Directory.GetFiles(dir, "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= started)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If text.Contains(expected) Then Return text
            Next
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub SearchHandsBackTheChosenEstimate()
        Company("852")
        Estimate("852", 7, New Date(2024, 5, 2, 9, 0, 0), 100)
        Estimate("852", 8, New Date(2024, 5, 3, 9, 0, 0), 200)
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "852"}
        ' The menu hands the company over through a screen's SetValue; the picker reads the same holder.
        Using menuScreen As New mitumori.Frm_mitumori_itiran
            menuScreen.SetValue(glovals)
        End Using
        Using frm As New mitumori.Frm_search_mitumori
            frm.Show()
            Application.DoEvents()
            Dim grid = Find(Of DataGridView)(frm, "dgv_list")
            Assert.Equal(2, grid.Rows.Count)
            grid.CurrentCell = grid.Rows(1).Cells(0)
            Find(Of CheckBox)(frm, "ckb_copy").Checked = True
            Find(Of Button)(frm, "cb_ok").PerformClick()
            Assert.Equal(7L, frm.il_denno)
            Assert.Equal(New Date(2024, 5, 2, 9, 0, 0), frm.idt_regdt)
            Assert.True(frm.ibl_copy)
        End Using
    End Sub

    <Fact>
    Public Sub UnpaidListLeavesOutSettledOrders()
        Company("853")
        Order("853", 1, New Date(2024, 6, 1, 9, 0, 0), "0", 3000)
        Order("853", 2, New Date(2024, 6, 2, 9, 0, 0), "1", 5000)
        Using frm = Preview(Of mitumori.Frm_nyukin_list_jutyu)("853", "MinyukinList")
            frm.Show()
            Application.DoEvents()
            Assert.Equal(1, frm.ds.MinyukinList.Rows.Count)
            Assert.Equal(3000D, CDec(frm.ds.MinyukinList.Rows(0)("seikyu_amount")))
        End Using
    End Sub

    <Fact>
    Public Sub MonthlyOrderListHoldsTheOrdersCustomer()
        Company("854")
        Order("854", 1, New Date(2024, 7, 10, 9, 0, 0), "0", 4000)
        Using frm = Preview(Of mitumori.Frm_Preview)("854", "TukiJutyuItiran")
            frm.idt_s = New Date(2024, 7, 1)
            frm.Show()
            Application.DoEvents()
            Assert.Contains(frm.ds.TukiJutyuItiran.Rows.Cast(Of DataRow), Function(r) r("Customer_name").ToString = "山田太郎")
        End Using
    End Sub

End Class
