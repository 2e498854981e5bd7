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
        For Each d In dentypes.Split(","c)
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

    Private Shared Function Open(company As String, menu As season.EnumMenuKbn, title As String) As season.Frm_season_print
        Dim form As New season.Frm_season_print
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company})
        form.w_title = title
        form.MenuKbn = menu
        form.Show()
        Application.DoEvents()
        Find(Of RadioButton)(form, "rb_print").Checked = True
        Press(form, "cb_on")
        Return form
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
        Company("S11", "998", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S11", season.EnumMenuKbn.ch, "注文書一括印刷")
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
        Dim pdf = Printed.PdfSince(started)
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("SATO", text)
        Assert.Contains("KATO", text)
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
        Using form = Open("S12", season.EnumMenuKbn.yu, "郵便取扱票印刷")
            Assert.Equal("TYPE51", Find(Of ComboBox)(form, "cbo_dentype").Text)
            WhenShown("Frm_con_yubintoriatukai", Sub(con)
                                                     Find(Of Control)(con, "txt_print_amount").Text = "1500"
                                                     Press(con, "cb_ok")
                                                 End Sub)
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = Printed.PdfSince(started)
        Assert.NotNull(pdf)
        Assert.Contains("1500", Printed.Text(pdf).Replace(",", ""))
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
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S13", season.EnumMenuKbn.ss, "はがき・ラベル印刷")
            Assert.Equal("TYPE52", Find(Of ComboBox)(form, "cbo_dentype").Text)
            WhenShown("Frm_con_hagaki", Sub(con) Press(con, "cb_ok"))
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = Printed.PdfSince(started)
        Assert.NotNull(pdf)
        ' One print job per customer: the newest is the second customer's postcard.
        Assert.Contains("1000002", Printed.Text(pdf).Replace("-", ""))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S13'")))
    End Sub

    <Fact>
    Public Sub LabelsArePrintedOnTheChosenSheet()
        Company("S14", "52", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S14", season.EnumMenuKbn.ss, "はがき・ラベル印刷")
            Dim combo = Find(Of ComboBox)(form, "cbo_dentype")
            combo.SelectedIndex = combo.Items.IndexOf("A4 12面(2列×6段)")
            PrintFromPreview("Frm_Preview_Free")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = Printed.PdfSince(started)
        Assert.NotNull(pdf)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S14'")))
    End Sub

    <Fact>
    Public Sub CustomerListIsPrinted()
        Company("S15", "998", "SATO", "KATO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = Open("S15", season.EnumMenuKbn.cu, "お客様名簿印刷")
            Assert.Equal("お客様名簿(改ページあり)", Find(Of ComboBox)(form, "cbo_dentype").Text)
            PrintFromPreview("Frm_Preview")
            Press(form, "cb_print")
        End Using
        Assert.Empty(messages)
        Dim pdf = Printed.PdfSince(started)
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("SATO", text)
        Assert.Contains("KATO", text)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_print_taisyo WHERE company_cd = 'S15'")))
    End Sub

    <Fact>
    Public Sub OrderFormsNeedATickedCustomer()
        Company("S16", "998", "SATO")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("S16", season.EnumMenuKbn.ch, "注文書一括印刷")
            Press(form, "cb_off")
            Press(form, "cb_print")
            Application.DoEvents()
            Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "Frm_con_tyumonsyo2"))
        End Using
        Threading.Thread.Sleep(300)
        Application.DoEvents()
        Assert.Equal({"対象データがありません。"}, messages)
    End Sub

End Class
