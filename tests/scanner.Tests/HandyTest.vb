Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>Handy: the order wizard Form1 opens (sender, recipient, date and slip, products, print), on company 261.</summary>
Public Class HandyTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared ReadOnly waiting As New List(Of Timer)

    ''' <summary>Runs the action on the window of that class once it is shown (on the UI thread).</summary>
    Private Shared Sub OnForm(typeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        waiting.Add(t)
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Person(form As Control, tel As String, name As String, zip As String, add As String)
        Find(Of TextBox)(form, "txt_Customer_tel").Text = tel
        Find(Of TextBox)(form, "txt_customer_name").Text = name
        Find(Of MaskedTextBox)(form, "txt_Customer_zip").Text = zip
        Find(Of TextBox)(form, "txt_Customer_add1").Text = add
    End Sub

    ''' <summary>Presses the step's 次へ; when the step stays open (its next step refused or failed), goes back out of it.</summary>
    Private Shared Sub NextStep(form As Form)
        Press(form, "btn_next")
        If form.Visible Then Press(form, "btn_close")
    End Sub

    Private Shared Sub Company(company As String)
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status", "Customer", "m_syohin", "m_company"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, 'HANDY SHOP')", company)
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, denflg, syoki_flg, sort_no, left_margin, top_margin, default_printer, prtname) " &
                "VALUES (SYSTEM_USER, @p0, '51', 'TAKUHAI', '1', '1', '1', 1, 0, 0, 'PDF', 'A4')", company)
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, print_flg) VALUES (@p0, 'H1', 'APPLE', 1200, 1)", company)
    End Sub

    ''' <summary>Walks the wizard from the sender to the print, each step as its own dialog, and ends it.</summary>
    Private Shared Function RunWizard(glovals As cls.Cls_GlovalValiable, Optional products As Action(Of Form) = Nothing) As List(Of String)
        Dim messages = Dialogs.CollectMessages()
        Dim irai As New Handy.Frm_irai
        irai.SetValue(glovals)
        irai.Show()
        Application.DoEvents()
        Person(irai, "03-1111-2222", "IRAI HANAKO", "100-0001", "TOKYO CHIYODA 1-1")
        OnForm("Frm_todoke",
            Sub(todoke)
                Person(todoke, "06-3333-4444", "TODOKE TARO", "530-0001", "OSAKA KITA 2-2")
                OnForm("Frm_kibobi",
                    Sub(kibobi)
                        Find(Of ComboBox)(kibobi, "cbo_dentype").SelectedIndex = 1
                        OnForm("Frm_syohin",
                            Sub(syohin)
                                Dim sheet = Find(Of FpSpread)(syohin, "fp_list").ActiveSheet
                                sheet.Cells(0, 2).Value = "H1"
                                sheet.Cells(0, 4).Value = "APPLE"
                                sheet.Cells(1, 2).Value = 2
                                sheet.Cells(1, 6).Value = 1200
                                If products IsNot Nothing Then products(syohin)
                                OnForm("Frm_printjoken",
                                    Sub(joken)
                                        OnForm("Frm_afterprint", Sub(after) Press(after, "btn_finish"))
                                        NextStep(joken)
                                    End Sub)
                                NextStep(syohin)
                            End Sub)
                        NextStep(kibobi)
                    End Sub)
                NextStep(todoke)
            End Sub)
        NextStep(irai)
        waiting.ForEach(Sub(t) t.Stop())
        waiting.Clear()
        irai.Dispose()
        Return messages
    End Function

    ''' <summary>Runs the address box's own handler of that event, as focusing it or pressing a key in it does.</summary>
    Private Shared Sub Handle(uct As Control, handler As String, e As EventArgs)
        Dim box = uct.Controls.Find(handler.Substring(0, handler.LastIndexOf("_"c)), True)(0)
        uct.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(uct, {box, e})
    End Sub

    <Fact>
    Public Sub ACityWithOneTownFillsTheTownAndItsPostalCode()
        Company("265")
        GallaNo.DBEZip.ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim messages = Dialogs.CollectMessages()
        Using irai As New Handy.Frm_irai
            irai.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "265", .gs_inidenpyo = "51", .gs_nyukin = "001"})
            irai.Show()
            Application.DoEvents()
            Dim uct = Find(Of Control)(irai, "Uct_cust1")
            Find(Of TextBox)(irai, "txt_Customer_tel").Text = "06-1234-5678"
            Handle(uct, "txt_Customer_add1_GotFocus", EventArgs.Empty)
            Assert.Equal("大阪府", Find(Of TextBox)(irai, "txt_Customer_add1").Text)
            Handle(uct, "txt_Customer_add2_GotFocus", EventArgs.Empty)
            Dim cities = DirectCast(uct.GetType().GetProperty("cm_city", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(uct), ContextMenuStrip)
            cities.Items(0).PerformClick()
            Assert.Equal("大阪市中央区", Find(Of TextBox)(irai, "txt_Customer_add2").Text)
            ' 大阪市中央区 has the one town 北浜 (541-0041): F4 in the town box fills it and its postal code.
            Handle(uct, "txt_Customer_add3_KeyDown", New KeyEventArgs(Keys.F4))
            Assert.Equal("北浜", Find(Of TextBox)(irai, "txt_Customer_add3").Text)
            Assert.Equal("5410041", Find(Of MaskedTextBox)(irai, "txt_Customer_zip").Text.Replace("-", ""))
        End Using
    End Sub

    <Fact>
    Public Sub WizardSavesTheOrderInOneGoAndPrintsItsSlip()
        Company("261")
        Dim started = Date.Now
        Dim messages = RunWizard(New cls.Cls_GlovalValiable With {.gs_company = "261", .gs_inidenpyo = "51", .gs_nyukin = "001"})
        Assert.Empty(messages)
        Dim pdf = Printed.PdfWith(started, "TODOKE TARO")
        Assert.NotNull(pdf)
        Assert.Contains("TODOKE TARO", Printed.Text(pdf))
        Dim buy = Db.Rows("SELECT Denno, Customer_id, Customer_name FROM Buy WHERE company_cd = '261'")
        Assert.Equal(1, buy.Rows.Count)
        Assert.Equal("IRAI HANAKO", buy.Rows(0)("Customer_name"))
        Dim detail = Db.Rows("SELECT Denno, Customer_id, Customer_name, syohin_id1, Syohin_su1, dentype FROM Buy_detail WHERE company_cd = '261'")
        Assert.Equal(1, detail.Rows.Count)
        Assert.Equal("TODOKE TARO", detail.Rows(0)("Customer_name"))
        Assert.Equal("H1", detail.Rows(0)("syohin_id1"))
        Assert.Equal(2, CInt(CStr(detail.Rows(0)("Syohin_su1"))))
        Assert.Equal(buy.Rows(0)("Denno").ToString, detail.Rows(0)("Denno").ToString)
        Assert.NotEqual(buy.Rows(0)("Customer_id").ToString, detail.Rows(0)("Customer_id").ToString)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '261'")))
    End Sub

    <Fact>
    Public Sub SheetAndSlipShowTheOrdersTotal()
        Company("264")
        Db.Exec("UPDATE User_DenType SET dentype = '101' WHERE company_cd = '264'")
        Dim started = Date.Now
        Dim total As Object = Nothing
        Dim messages = RunWizard(New cls.Cls_GlovalValiable With {.gs_company = "264", .gs_inidenpyo = "101", .gs_nyukin = "001"},
            Sub(syohin)
                Dim grid = Find(Of FpSpread)(syohin, "fp_list")
                For Each typed In {(0, "H1"), (1, "3")}
                    grid.ActiveSheet.SetActiveCell(typed.Item1, 2)
                    grid.EditMode = True
                    grid.EditingControl.Text = typed.Item2
                    grid.EditMode = False
                Next
                grid.ActiveSheet.Cells(6, 9).Value = 500
                total = grid.ActiveSheet.Cells(7, 9).Value
            End Sub)
        Assert.Equal(4100, CInt(total))
        Dim pdf = Printed.PdfWith(started, "TODOKE TARO")
        Assert.True(pdf IsNot Nothing, String.Join(" | ", messages))
        Assert.Contains("4100", Printed.Text(pdf))
    End Sub

    <Fact>
    Public Sub SetProductOpensItsCompanysBreakdown()
        Company("263")
        Db.Exec("DELETE FROM m_syohin_detail WHERE company_cd = '263'")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, kumiawase_flg, yusen_flg) VALUES ('263', 'SET1', 'GIFT', 0, '1', '1')")
        Db.Exec("INSERT INTO m_syohin_detail (company_cd, syohin_cd, syohin_detail_cd, tani, juryo, tanka, suryo) VALUES ('263', 'SET1', 'H1', 'KO', 0.5, 1200, 2)")
        Dim breakdown = -1, listed = -1
        RunWizard(New cls.Cls_GlovalValiable With {.gs_company = "263", .gs_inidenpyo = "51", .gs_nyukin = "001"},
            Sub(syohin)
                Dim grid = Find(Of FpSpread)(syohin, "fp_list")
                grid.ActiveSheet.SetActiveCell(0, 2)
                grid.EditMode = True
                grid.EditingControl.Text = "SET1"
                OnForm("FrmLookupSyohinUtiwake",
                    Sub(lookup)
                        breakdown = Find(Of FpSpread)(lookup, "fp_list2").ActiveSheet.RowCount
                        listed = Find(Of FpSpread)(lookup, "fp_list").ActiveSheet.RowCount
                        Press(lookup, "cb_close")
                    End Sub)
                grid.EditMode = False
            End Sub)
        Assert.Equal(2, breakdown)
        Assert.Equal(1, listed)
    End Sub

    <Fact>
    Public Sub TrialRefusesTheFortyFirstCustomer()
        Company("262")
        Dim have = CInt(Db.Scalar("SELECT COUNT(*) FROM Customer"))
        For i = have + 1 To 41
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES ('262', @p0, 'TRIAL')", 1000 + i)
        Next
        Dim messages = RunWizard(New cls.Cls_GlovalValiable With {.gs_company = "262", .gs_inidenpyo = "51", .gs_taiken = True})
        Assert.Contains("体験版のため、これ以上登録を行うことができません。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '262'")))
    End Sub

End Class
