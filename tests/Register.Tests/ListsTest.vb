Imports Xunit

''' <summary>Register.exe's lists: a day's sales of one register, the product list's barcode labels, the period comparison, the settings.</summary>
Public Class ListsTest

    Public Sub New()
        Db.Exec("DELETE FROM t_uriage_d")
        Db.Exec("DELETE FROM t_uriage_h")
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '001' AND syohin_cd IN ('1000000001', '20000002')")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd) VALUES ('1000000001', N'りんご', 500, '001'), ('20000002', N'みかん', 120, '001')")
        SetShared(Company001())
    End Sub

    Private Shared Sub Sale(day As Date, terminal As Integer, denno As Integer, ParamArray lines() As Object)
        Dim total = 0
        For i = 0 To lines.Length - 1 Step 3
            total += CInt(lines(i + 1)) * CInt(lines(i + 2))
        Next
        Db.Exec("INSERT INTO t_uriage_h (uriage_dt, terminal_no, denno, denno_time, total_amount, deposit_amount, change_amount) VALUES (@p0, @p1, @p2, '10:00:00', @p3, @p3, 0)", day, terminal, denno, total)
        For i = 0 To lines.Length - 1 Step 3
            Db.Exec("INSERT INTO t_uriage_d (uriage_dt, terminal_no, denno, row_no, syohin_cd, intax_tanka, suryo, intax_amount) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                    day, terminal, denno, i \ 3 + 1, lines(i), lines(i + 1), lines(i + 2), CInt(lines(i + 1)) * CInt(lines(i + 2)))
        Next
    End Sub

    <Fact>
    Public Sub ADaysSalesOfOneRegisterAreListedAndSaved()
        Sale(Date.Today, 2, 20001, "1000000001", 500, 1, "20000002", 120, 3)
        Sale(Date.Today, 2, 20002, "20000002", 120, 1)
        Sale(Date.Today, 1, 10001, "1000000001", 500, 9)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "reg_consult_test.xls")
        IO.File.Delete(file)

        ' The screen writes today's date into its yyyy/MM/dd box as a Japanese Windows writes dates
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        Dim messages = Dialogs.CollectMessages()
        Using form As New Register.t_reg_consult
            form.Show()
            Find(Of ComboBox)(form, "cbx_reg").Text = "2"
            Find(Of Button)(form, "b_search").PerformClick()
            Dim sheet = Grid(form, "fp_list")
            Assert.Equal(3, sheet.RowCount)
            Assert.Equal("りんご", sheet.Cells(0, 4).Value)
            Assert.Equal(20001L, CLng(sheet.Cells(0, 0).Value))
            Assert.Equal(860L, CLng(sheet.Cells(1, 8).Value))
            Assert.Equal(20002L, CLng(sheet.Cells(2, 0).Value))
            Assert.Equal(120L, CLng(sheet.Cells(2, 8).Value))

            Dialogs.AnswerFileDialog(file)
            Find(Of Button)(form, "cb_save").PerformClick()
            Assert.Equal(3, sheet.RowCount)
        End Using
        Assert.Empty(messages)
        Assert.True(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub TheProductsArePreviewedAsBarcodeLabelsAndPrinted()
        ' The rows Frm_syohin's 印刷 hands over (its CreateDataSet): seven products, two pages of six labels
        Dim ds As New DataSet
        Dim t = ds.Tables.Add()
        t.Columns.Add("syohin_cd", GetType(String))
        t.Columns.Add("syohin_tanka", GetType(Decimal))
        t.Columns.Add("syohin_name", GetType(String))
        For i = 1 To 7
            t.Rows.Add("100000000" & i, 100 * i, "商品" & i)
        Next
        Dim messages = Dialogs.CollectMessages()
        Dim printed = False
        OnDialog("Print", Sub(d)
                              printed = True
                              d.AcceptButton.PerformClick()
                          End Sub)
        Using form As New Register.Frm_Preview_Free
            form.w_title = "バーコードラベル印刷－商品"
            form.list_name = "BarcodeSyohin"
            form.ds = ds
            form.Show()
            Dim doc = Find(Of PrintPreviewControl)(form, "PrintPreviewControl1").Document
            Assert.NotNull(doc)
            Dim started = Date.Now.AddSeconds(-1)
            Find(Of Button)(form, "cb_print").PerformClick()
            Assert.True(printed)
            ' the preview still shows its pages after the print
            form.Refresh()
            Dim pdf = PdfWith(started, "1000000007")
            Assert.NotNull(pdf)
            Assert.Equal(2, PageCount(pdf))
        End Using
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub NoProductsGiveNoLabelDocument()
        Dim ds As New DataSet
        ds.Tables.Add().Columns.Add("syohin_cd", GetType(String))
        Using form As New Register.Frm_Preview_Free
            form.ds = ds
            form.Show()
            Assert.Null(Find(Of PrintPreviewControl)(form, "PrintPreviewControl1").Document)
        End Using
    End Sub

    <Fact>
    Public Sub ThePeriodIsComparedWithTheYearBefore()
        Dim today = Date.Today
        Sale(today, 1, 10001, "1000000001", 500, 2, "20000002", 120, 5)
        Sale(today, 1, 10002, "20000002", 120, 5)
        Sale(today.AddYears(-1), 1, 10001, "1000000001", 500, 1)
        OnDialog("con_dts_dte_rb", Sub(f)
                                       Find(Of DateTimePicker)(f, "dtp_dts").Value = today
                                       Find(Of DateTimePicker)(f, "dtp_dte").Value = today
                                       Find(Of RadioButton)(f, "rb_juni").Checked = True
                                       Find(Of Button)(f, "cb_ok").PerformClick()
                                   End Sub)
        Using form As New Register.frm_syohinuriagetaihi
            form.Show()
            Dim sheet = Grid(form, "FpSpread1")
            Assert.Equal(2, sheet.RowCount)
            Assert.Equal("みかん", sheet.Cells(0, 1).Value)
            Assert.Equal(1200L, CLng(sheet.Cells(0, 2).Value))
            Assert.Equal(1L, CLng(sheet.Cells(0, 0).Value))
            Assert.Equal("りんご", sheet.Cells(1, 1).Value)
            Assert.Equal(500L, CLng(sheet.Cells(1, 7).Value))
            Assert.Equal(2200L, CLng(sheet.ColumnHeader.Cells(2, 2).Value))
            Assert.Equal(500L, CLng(sheet.ColumnHeader.Cells(2, 7).Value))
        End Using
    End Sub

    <Fact>
    Public Sub TheRegisterSettingsAreSavedAndHandedToTheGlobalObject()
        Using form As New Register.frm_option
            form.Show()
            Find(Of ComboBox)(form, "cmb_layout").SelectedValue = "80mm"
            Find(Of ComboBox)(form, "cmb_preview").SelectedValue = "PRINT"
            Find(Of ComboBox)(form, "cmb_reg").SelectedValue = "3"
            Find(Of TextBox)(form, "txt_left").Text = "0.5"
            Find(Of TextBox)(form, "txt_comment1").Text = "またお越しください"
            Find(Of Button)(form, "Button1").PerformClick()
        End Using
        Assert.Equal("80mm", Setting("Receptmode"))
        Assert.Equal("3", Setting("regno"))
        Assert.Equal(0.5D, CDec(Setting("xmagin")))
        Assert.Equal("またお越しください", Setting("comment1"))
        Dim g = DirectCast(New Register.Frm_syohin().GetValue, cls.Cls_GlovalValiable)
        Assert.Equal(3, g.gs_regno)
        Assert.Equal("PRINT", g.gs_Recceipt)
        SetSetting("regno", "1")
    End Sub

    <Fact>
    Public Sub TheProductListTicksTheBarcodeLabelAsEachProductStoresIt()
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '001' AND syohin_cd = '3000000093'")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, company_cd, print_flg) VALUES ('3000000093', N'ラベルなし', 300, '001', '0')")
        Try
            Using form As New Register.Frm_syohin
                form.Show()
                Dim sheet = Grid(form, "fp_list")
                Dim label = Function(code As String) sheet.Cells(Enumerable.Range(0, sheet.RowCount).First(Function(i) CStr(sheet.Cells(i, 0).Value) = code), 7).Value
                Assert.False(CBool(label("3000000093")))
                Assert.True(CBool(label("1000000001")))
            End Using
        Finally
            Db.Exec("DELETE FROM m_syohin WHERE company_cd = '001' AND syohin_cd = '3000000093'")
        End Try
    End Sub

End Class
