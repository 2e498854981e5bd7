Imports Xunit

''' <summary>The three 037 screens of this part: 出荷伝票データ作成 (YPRI.CSV), 出荷予定データ作成 (B2YOTEI.CSV) and サイズ設定.</summary>
Public Class YoteiDataTest

    Private Const Company As String = "YT1"

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Open(form As Form) As Form
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = Company
        DirectCast(form, cls.If_plugin).SetValue(g)
        form.Show()
        Return form
    End Function

    Private Shared Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "yotei-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Company YT1 with one order line per slip type; each line printed with its own tracking number and not yet exported.</summary>
    Private Shared Sub Orders(ParamArray lines()() As Object)
        For Each table In {"m_company", "User_DenType", "Buy", "Buy_detail", "buy_detail_syohin", "Print_status"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", Company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, company_tel, company_zip, hasusyori_kbn, tax_rates, tax_kbn, kok1, default_b2size, b2members_id, b2members_eda) " &
                "VALUES (@p0, N'YOTEI FARM', '0120-000-000', '1000001', '0', 0.1, '1', '1234567890', '0103', '012345678901', '01')", Company)
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel) VALUES (@p0, 8801, '2024-06-01', 1, N'IRAI HANAKO', '1000001', N'Tokyo 1-1', '03-1111-2222')", Company)
        Dim row = 0
        For Each line In lines
            row += 1
            Dim dentype = CStr(line(0))
            Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, gyosya_cd) VALUES (SYSTEM_USER, @p0, @p1, N'送り状', @p2)", Company, dentype, line(1))
            Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_name1, Syohin_su1, syohin_amount1, soryo, yotei_dt, kibo_jikan, coolsoryo, yprisize, print_su, print_su_koguti) " &
                    "VALUES (@p0, 8801, '2024-06-01', @p1, @p1, @p2, 2, N'TODOKE TARO', '5300001', N'Osaka 2-2', '06-3333-4444', N'APPLE', 1, 1000, 100, '2024-06-12', @p3, @p4, @p5, 1, 0)",
                    Company, row, CInt(dentype), line(3), line(4), line(5))
            Db.Exec("INSERT INTO Print_status (company_cd, Denno, den_toroku_dt, row_no, Den_toiawase, export_flg) VALUES (@p0, 8801, '2024-06-01', @p1, @p2, '0')", Company, row, line(2))
        Next
    End Sub

    <Fact>
    Public Sub JapanPostShipmentFileIsWrittenAndTheRowsMarkedExported()
        Orders({"146", "10", "234567890123", Nothing, Nothing, "60"})
        Dim folder = NewFolder()
        Dim messages = Dialogs.CollectMessages()
        ' The file's fields are cleaned with Chr of Shift_JIS codes, which needs the Japanese system the program is made for.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        Try
            Using form = Open(New DrataVio.Frm_ypriyoteidata)
                Find(Of TextBox)(form, "txt_folder").Text = folder
                Find(Of Button)(form, "cb_exec").PerformClick()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try

        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        ' Cls_createYpriYotei names the file with a backslash, as Windows joins it.
        Dim line = IO.File.ReadAllLines(folder & "\YPRI.CSV", System.Text.Encoding.UTF8).Single()
        Assert.StartsWith("DENFD,20240612,101,", line)
        Assert.Contains(",234567890123,", line)
        ' Buy_detail's insert trigger made a Print_status row of its own beside the one Orders wrote: read the slip's row.
        Dim status = Db.Rows("SELECT export_flg, export_yoteidt FROM Print_status WHERE company_cd = @p0 AND Den_toiawase = '234567890123'", Company).Rows(0)
        Assert.Equal("1", status("export_flg"))
        Assert.Equal(New Date(2024, 6, 12), CDate(status("export_yoteidt")).Date)
    End Sub

    <Fact>
    Public Sub YamatoForecastFileIsWrittenOnceAndRecreatedForItsDay()
        ' A frozen collect-on-delivery line at 14-16 in size 80, and a prepaid line with no size (the company's default 0103).
        Orders({"148", "1", "300000000012", "14", "2", "80"}, {"144", "1", "300000000023", Nothing, Nothing, Nothing})
        Dim folder = NewFolder()
        Dim file = IO.Path.Combine(folder, "B2YOTEI.CSV")
        Dim run = Sub(saihako As Boolean)
                      Using form = Open(New DrataVio.Frm_b2yoteidata)
                          Find(Of TextBox)(form, "txt_folder").Text = folder
                          Find(Of CheckBox)(form, "chk_saihako").Checked = saihako
                          Find(Of CheckBox)(form, "chk_hasou").Checked = Not saihako
                          Find(Of DateTimePicker)(form, "dtp_hasou").Value = New Date(2024, 6, 12)
                          Find(Of Button)(form, "cb_exec").PerformClick()
                      End Using
                  End Sub
        Dim messages = Dialogs.CollectMessages()

        run(False)
        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Dim lines = IO.File.ReadAllLines(file, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(3, lines.Length)
        Dim collect = lines(1).Split(","c)
        Assert.Equal({"2", "1", "300000000012", "2024/06/12", "", "1416"}, collect.Skip(1).Take(6).ToArray())
        ' 1000 + 100 with the tax inside at 10%.
        Assert.Equal({"1100", "100"}, collect.Skip(19).Take(2).ToArray())
        Assert.Equal({"0102", "012345678901", "01"}, collect.Skip(23).ToArray())
        Dim prepaid = lines(2).Split(","c)
        Assert.Equal({"0", "0", "300000000023"}, prepaid.Skip(1).Take(3).ToArray())
        Assert.Equal({"", "", "1", "0", "0103"}, prepaid.Skip(19).Take(5).ToArray())
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Print_status WHERE company_cd = @p0 AND export_flg = '1'", Company)))

        ' Nothing new: the old file is taken away.
        run(False)
        Assert.Equal({"出力するデータはありません。"}, messages.ToArray())
        Assert.False(IO.File.Exists(file))

        ' Recreated for today, the day it was made, with the same ship date.
        run(True)
        lines = IO.File.ReadAllLines(file, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(3, lines.Length)
        Assert.Equal("2024/06/12", lines(1).Split(","c)(4))
    End Sub

    <Fact>
    Public Sub SizesAreSavedAsCodesAndShownAgain()
        Dim saved = Db.Rows("SELECT juryo, size_cd FROM m_b2size")
        Dim messages = Dialogs.CollectMessages()
        Db.Exec("DELETE FROM m_company WHERE company_cd = @p0", Company)
        Db.Exec("INSERT INTO m_company (company_cd, company_name, hasusyori_kbn, tax_rates) VALUES (@p0, N'YOTEI FARM', '0', 0.1)", Company)
        Try
            Using form = Open(New DrataVio.Frm_b2size)
                Dim grid = Find(Of DataGridView)(form, "dgv_size")
                grid.Rows.Clear()
                grid.Rows.Add("2", "60")
                grid.Rows.Add("10.5", "100")
                Find(Of ComboBox)(form, "cmb_default").SelectedItem = "140"
                Find(Of Button)(form, "cb_update").PerformClick()
            End Using
            Assert.True(messages.Count = 0, String.Join(" / ", messages))
            Dim rows = Db.Rows("SELECT juryo, size_cd FROM m_b2size ORDER BY juryo")
            Assert.Equal({"2:0101", "10.5:0103"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("juryo")).ToString("0.##") & ":" & CStr(r("size_cd"))).ToArray())
            Assert.Equal("0105", Db.Scalar("SELECT default_b2size FROM m_company WHERE company_cd = @p0", Company))

            Using form = Open(New DrataVio.Frm_b2size)
                Dim grid = Find(Of DataGridView)(form, "dgv_size")
                Assert.Equal("100", grid.Rows(1).Cells(1).Value)
                Assert.Equal("140", Find(Of ComboBox)(form, "cmb_default").SelectedItem)

                ' A weight given twice is refused and the table kept.
                grid.Rows.Add("2", "80")
                Find(Of Button)(form, "cb_update").PerformClick()
            End Using
            Assert.Equal({"3行目の重量は既に登録されています。"}, messages.ToArray())
            Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM m_b2size")))
        Finally
            Db.Exec("DELETE FROM m_b2size")
            For Each r As DataRow In saved.Rows
                Db.Exec("INSERT INTO m_b2size (juryo, size_cd) VALUES (@p0, @p1)", r("juryo"), r("size_cd"))
            Next
        End Try
    End Sub

End Class
