Imports System.Reflection
Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>
''' Frm_mailImport's 注文データ確認 tab (tp_brabevik), beginning behind the brabevik.dll contract check, on orders
''' imported through the tab's own 楽天CSV取込.
''' </summary>
Public Class OrderCheckTabTest

    Private ReadOnly messages As List(Of String)

    Public Sub New()
        Db.Exec("DELETE FROM t_import_mail; DELETE FROM Buy WHERE company_cd = '001'; DELETE FROM Buy_detail WHERE company_cd = '001'; DELETE FROM m_syohin WHERE company_cd = '001' AND syohin_cd IN ('RK1', 'RK2')")
        Dim map = {({"irai_id", "2", ""}), ({"irai_name", "0", "依頼主氏名"}), ({"irai_zip", "0", "依頼主郵便番号"}), ({"irai_add1", "0", "依頼主住所1"}),
                   ({"irai_tel", "0", "依頼主電話番号"}), ({"seikyu_cd", "1", ""}), ({"todoke_id", "3", ""}), ({"syohin_cd", "0", "商品コード"}),
                   ({"syohin_name", "0", "商品名"}), ({"syohin_tanka", "0", "単価"}), ({"syohin_su", "0", "数量"}), ({"syohin_amount", "1", ""})}
        For Each m In map
            Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES (@p0, @p1, @p2, '', '001', 'MAIL')", m(0), m(1), m(2))
        Next
        Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES ('dentype', '1', '', '101', '001', 'MAIL')")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, serchcd) VALUES ('001', 'RK1', N'りんご', 'RK1'), ('001', 'RK2', N'みかん', 'RK2')")
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '001' AND dentype = 101")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, denflg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '001', 101, N'宅急便', '1', '1', '1', 0, 0, 'PDF', 'A4')")
        messages = Dialogs.CollectMessages()
    End Sub

    ''' <summary>The form as the contract check leaves it once brabevik.dll is found (Frm_mailImport_Load), on its tab.</summary>
    Private Shared Function Open() As mailimport.Frm_mailImport
        Dim form As New mailimport.Frm_mailImport
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "001"})
        form.Show()
        Dim f = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(mailimport.Frm_mailImport).GetField("brabevik_flg", f).SetValue(form, True)
        DirectCast(GetType(mailimport.Frm_mailImport).GetProperty("tp_brabevik", f).GetValue(form), GrapeCity.Win.Containers.GcTabPage).Visible = True
        Application.DoEvents()
        GetType(mailimport.Frm_mailImport).GetMethod("M_InitialSetup", f).Invoke(form, Nothing)
        Find(Of GrapeCity.Win.Containers.GcTabControl)(form, "GcTabControl1").SelectedIndex = 1
        Return form
    End Function

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return MailImportTest.Find(Of T)(form, name)
    End Function

    Private Shared Sub Press(form As Form, name As String)
        Find(Of Button)(form, name).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function List(form As Form) As SheetView
        Return Find(Of FpSpread)(form, "fp_list").ActiveSheet
    End Function

    ''' <summary>Imports one order a line (name, product code) through the tab's button.</summary>
    Private Shared Sub Import(form As Form, button As String, ParamArray orders()() As String)
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(csv, {"依頼主氏名,依頼主郵便番号,依頼主住所1,依頼主電話番号,商品コード,商品名,単価,数量"}.Concat(
            orders.Select(Function(o) o(0) & ",5300001,大阪府大阪市北区2-2,06-3333-4444," & o(1) & "," & If(o(1) = "RK1", "りんご", "みかん") & ",500,2")), Text.Encoding.GetEncoding("Shift_JIS"))
        Dialogs.AnswerFileDialog(csv)
        Press(form, button)
    End Sub

    Private Shared Function Opened() As mailimport.Frm_mailImport
        Dim form = Open()
        Import(form, "cb_rakuten_import", {"楽天花子", "RK1"}, {"楽天次郎", "RK2"})
        Return form
    End Function

    <Fact>
    Public Sub RakutenAndCrossMallCsvOrdersAreImportedIntoTheList()
        Using form = Open()
            Import(form, "cb_rakuten_import", {"楽天花子", "RK1"}, {"楽天次郎", "RK2"})
            Import(form, "Button3", {"モール三郎", "RK1"})
            Assert.Equal(3, List(form).RowCount)
            Assert.Equal("モール三郎", List(form).Cells(0, 10).Value)
        End Using
        Assert.Equal(3, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '001' AND syohin_su1 = 2")))
    End Sub

    <Fact>
    Public Sub SearchKeepsTheLinesOfTheDatesGiven()
        Using form = Opened()
            Find(Of RadioButton)(form, "rb_dt2").Checked = True
            Find(Of Control)(form, "dtp_s").Text = Date.Today.AddDays(-3).ToString("yyyy/MM/dd")
            Find(Of Control)(form, "dtp_e").Text = Date.Today.AddDays(-1).ToString("yyyy/MM/dd")
            Press(form, "cb_search")
            Assert.Equal(0, List(form).RowCount)
            Find(Of Control)(form, "dtp_e").Text = Date.Today.ToString("yyyy/MM/dd")
            Press(form, "cb_search")
            Assert.Equal(2, List(form).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub PrintedAndUnprintedShowTheirLines()
        Using form = Opened()
            Find(Of RadioButton)(form, "rb_Printed").Checked = True
            Assert.Equal(0, List(form).RowCount)
            Find(Of RadioButton)(form, "rb_UnPrinted").Checked = True
            Assert.Equal(2, List(form).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub AProductChosenKeepsItsLines()
        Using form = Opened()
            Find(Of RadioButton)(form, "rb_syohin").Checked = True
            Dim combo = Find(Of ComboBox)(form, "cmb_syohin")
            combo.SelectedIndex = combo.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString.StartsWith("RK2"))
            Assert.Equal(1, List(form).RowCount)
            Assert.Equal("楽天次郎", List(form).Cells(0, 10).Value)
        End Using
    End Sub

    <Fact>
    Public Sub AllOffAndAllOnTickEveryLine()
        Using form = Opened()
            Press(form, "cb_off")
            Assert.All(Enumerable.Range(0, 2), Sub(i) Assert.False(CBool(List(form).Cells(i, 0).Value)))
            Press(form, "cb_on")
            Assert.All(Enumerable.Range(0, 2), Sub(i) Assert.True(CBool(List(form).Cells(i, 0).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheCoolKindOfTheTickedLine()
        Using form = Opened()
            Press(form, "cb_off")
            List(form).Cells(0, 0).Value = True
            ' 冷蔵 of the クール menu
            DirectCast(form.GetType().GetProperty("cms_coolkbn", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), ContextMenuStrip).Items(1).PerformClick()
            Press(form, "cb_update")
        End Using
        Assert.Equal("1", CStr(Db.Scalar("SELECT d.coolsoryo FROM Buy_detail d JOIN Buy b ON b.company_cd = d.company_cd AND b.Denno = d.Denno AND b.den_toroku_dt = d.den_toroku_dt WHERE b.Customer_name = N'楽天次郎'")))
        Assert.Equal("0", CStr(Db.Scalar("SELECT ISNULL(d.coolsoryo, 0) FROM Buy_detail d JOIN Buy b ON b.company_cd = d.company_cd AND b.Denno = d.Denno AND b.den_toroku_dt = d.den_toroku_dt WHERE b.Customer_name = N'楽天花子'")))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTickedLineAndItsOrder()
        Using form = Opened()
            List(form).Cells(0, 1).Value = True
            Press(form, "cb_detail_delete")
            Assert.Equal(1, List(form).RowCount)
        End Using
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '001' AND Customer_name = N'楽天次郎'")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '001'")))
    End Sub

    ''' <summary>The PDF printed since the moment given that holds the text (other programs print at the same time).</summary>
    Private Shared Function PdfWith(since As Date, text As String) As String
        For i = 1 To 150
            For Each f In IO.Directory.GetFiles(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= since)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                If p.StandardOutput.ReadToEnd().Contains(text) Then Return f
            Next
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub PrintPrintsTheTickedSlipsAndMarksThemPrinted()
        Dim started = Now.AddSeconds(-1)
        Using form = Opened()
            Press(form, "cb_on")
            Dialogs.OnNextDialog(Sub(joken) DirectCast(joken.Controls.Find("btn_next", True)(0), Button).PerformClick())
            Press(form, "cb_print")
            Assert.Empty(messages)
            Assert.Equal(0, List(form).RowCount)
        End Using
        Assert.NotNull(PdfWith(started, "楽天花子"))
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '001' AND print_flg = '1'")))
    End Sub

    <Fact>
    Public Sub RakutenAndCrossMallExportsWriteTheTickedOrders()
        Using form = Opened()
            For Each b In {"cb_rakuten_export", "Button4"}
                Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
                Dialogs.AnswerFileDialog(csv)
                Press(form, b)
                Dim lines = IO.File.ReadAllLines(csv, Text.Encoding.GetEncoding("Shift_JIS"))
                Assert.Equal(3, lines.Length)
                Assert.StartsWith("管理番号,会社CD,受付番号", lines(0))
                Assert.Contains(",楽天花子,", lines(2))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BackClosesTheForm()
        Dim form = Opened()
        Press(form, "cb_close2")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheOrderNumberButtonOpensTheOrder()
        Dim shown As String = Nothing
        Using form = Opened()
            Dialogs.OnNextDialog(Sub(order)
                                     shown = order.GetType().Name
                                     order.Close()
                                 End Sub)
            Dim grid = Find(Of FpSpread)(form, "fp_list")
            Dim r = grid.GetCellRectangle(0, 0, 0, 5)
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
            For Each name In {"OnMouseDown", "OnMouseUp"}
                GetType(FpSpread).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {e})
            Next
        End Using
        Assert.Equal("frm_uketuke", shown)
    End Sub

End Class
