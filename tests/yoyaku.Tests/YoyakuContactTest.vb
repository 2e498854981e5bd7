Imports System.IO
Imports DRADETEC.Net
Imports DRADETEC.Reader
Imports Xunit

''' <summary>発送予定連絡 / 発送完了連絡 (Frm_yrenraku, Frm_hrenraku) with a template saved in FrmtestMail, sent to the mail stand-in.</summary>
Public Class YoyakuContactTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = DirectCast(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>One order line of customer 1 (requester, billing and delivery), shipped or planned on the given date.</summary>
    Private Shared Sub Order(company As String, dateColumn As String, d As Date)
        For Each table In {"m_company", "Customer", "User_DenType", "Buy", "Buy_detail"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd, syoki_flg) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1, '1')", company)
        If CInt(Db.Scalar("SELECT COUNT(*) FROM m_gyosya WHERE gyosya_cd = 1")) = 0 Then Db.Exec("INSERT INTO m_gyosya (gyosya_cd, gyosya_name) VALUES (1, N'宅配便')")
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_add1, Customer_email, keisyo, non_search_flg) VALUES (1, @p0, N'山田花子', N'東京都', 'hanako@example.jp', '001', '0')", company)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1, seikyu_cd) VALUES (7, @p0, @p1, 1, N'山田花子', N'東京都', 1)", Date.Today, company)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_id1, syohin_name1, Syohin_su1, dentype, haitatsu_kibo_dt, " & dateColumn & ") " &
                "VALUES (7, @p0, 1, 1, @p1, 1, N'山田花子', 'P1', N'りんご', 3, 1, @p2, @p3)", Date.Today, company, d.AddDays(2), d)
    End Sub

    ''' <summary>The template saved through FrmtestMail (is_kbn as the menu opens it); its id.</summary>
    Private Shared Function SaveTemplate(kbn As String, name As String, subject As String, body As String) As String
        Using form As New yoyaku.FrmtestMail
            form.is_kbn = kbn
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "001"})
            form.Show()
            Application.DoEvents()
            Find(Of TextBox)(form, "txt_hinagata").Text = name
            Find(Of TextBox)(form, "txt_kenmei").Text = subject
            Find(Of RichTextBox)(form, "rt_honbun").Text = body
            Find(Of TextBox)(form, "txt_mail").Text = ""
            Press(form, "cb_save")
        End Using
        Return Db.Scalar("SELECT MAX(id) FROM t_mail_hinagata WHERE kbn = @p0 AND hinagata_name = @p1", kbn, name).ToString
    End Function

    ''' <summary>Ticks the listed line with the template and presses 連絡送信; returns the mail the stand-in received.</summary>
    Private Shared Function SendAndRead(form As yoyaku.Frm_hrenraku, company As String, d As Date, hinaId As String) As MailReader
        Dim smtp = FreePort(), pop = FreePort()
        Dim folder = Path.Combine(Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("mailserver/mailserver.dll --smtp {0} --pop3 {1} --data ""{2}""", smtp, pop, folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            server.StandardOutput.ReadLine()
            Db.Exec("DELETE FROM m_mail")
            Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd, popflg, popserver, popport, sslflg) VALUES (1, '127.0.0.1', 'shop', 'secret', @p0, 'shop@example.jp', '0', '127.0.0.1', @p1, '0')", smtp.ToString(), pop.ToString())

            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company, .gdt_season = d.AddDays(-1)})
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Find(Of DateTimePicker)(form, "dtp_ukee").Value = d.AddDays(1)
            Press(form, "cb_search")
            Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, list.RowCount)
            Assert.Equal("hanako@example.jp", list.Cells(0, 4).Value.ToString)
            list.Cells(0, 0).Value = True
            list.Cells(0, 17).Value = hinaId
            Press(form, "cb_exec")

            Dim client As New PopClient(New BasicPopLogon("shop", "secret"), "127.0.0.1", pop)
            Assert.True(client.Connect())
            Dim mail = client.MailDatas(0)
            Assert.True(mail.ReadBody())
            Dim reader As New MailReader(mail.DataStream, False)
            client.Close()
            Return reader
        Finally
            server.Kill()
        End Try
    End Function

    <Fact>
    Public Sub AShippedLineGetsTheCompletionMailWithItsPlaceholdersFilled()
        Dim shipped = Date.Today.AddDays(-2)
        Order("Y21", "hasou_dt", shipped)
        Dim messages = Dialogs.CollectMessages()
        Dim id = SaveTemplate("3", "完了Y21", "発送しました", "【依頼主名】様" & vbCrLf & "【商品名1】 【商品数量1】個を【発送日】に発送しました。")

        Using form As New yoyaku.Frm_hrenraku With {.is_kbn = "3"}
            Dim reader = SendAndRead(form, "Y21", shipped, id)
            Assert.Equal("発送しました", reader.HeaderCollection("Subject"))
            Assert.Contains("山田花子様", reader.MainText)
            Assert.Contains("りんご 3個を" & shipped.ToString("yyyy/MM/dd") & "に発送しました。", reader.MainText)
        End Using
        Dim r = Db.Rows("SELECT krenraku_flg, kconnect_type, khina_id FROM Buy_detail WHERE company_cd = 'Y21'").Rows(0)
        Assert.Equal("1", r("krenraku_flg").ToString)
        Assert.Equal("1", r("kconnect_type").ToString)
        Assert.Equal(id, r("khina_id").ToString)
    End Sub

    <Fact>
    Public Sub APlannedLineGetsThePlanMailAndLeavesTheSentList()
        Dim planned = Date.Today.AddDays(5)
        Order("Y22", "yotei_dt", planned)
        Dim messages = Dialogs.CollectMessages()
        Dim id = SaveTemplate("2", "予定Y22", "発送予定のお知らせ", "【予定商品１】 【予定数量１】個をお届け予定です（ご希望日【配達予定希望日】）。")

        Using form As New yoyaku.Frm_yrenraku
            Dim reader = SendAndRead(form, "Y22", planned, id)
            Assert.Equal("発送予定のお知らせ", reader.HeaderCollection("Subject"))
            Assert.Contains("りんご 3個をお届け予定です（ご希望日" & planned.AddDays(2).ToString("yyyy/MM/dd") & "）。", reader.MainText)
            Assert.Equal(0, Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.RowCount)
        End Using
        Assert.Equal("1", Db.Scalar("SELECT yrenraku_flg FROM Buy_detail WHERE company_cd = 'Y22'").ToString)
        Assert.NotEqual("1", Db.Scalar("SELECT krenraku_flg FROM Buy_detail WHERE company_cd = 'Y22'").ToString)
    End Sub

    <Fact>
    Public Sub AnInfoMailGoesToTheTickedCustomersWithTheirNames()
        Order("Y24", "hasou_dt", Date.Today)
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_add1, Customer_email, keisyo, non_search_flg) VALUES (2, 'Y24', N'佐藤次郎', N'東京都', 'jiro@example.jp', '001', '0')")
        Db.Exec("UPDATE Customer SET dmejectflg = '0' WHERE company_cd = 'Y24'")
        Dim messages = Dialogs.CollectMessages()
        Dim id = SaveTemplate("5", "お知らせY24", "新商品のお知らせ", "【依頼主名】様" & vbCrLf & "新しいりんごが入りました。")

        Dim smtp = FreePort(), pop = FreePort()
        Dim folder = Path.Combine(Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("mailserver/mailserver.dll --smtp {0} --pop3 {1} --data ""{2}""", smtp, pop, folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            server.StandardOutput.ReadLine()
            Db.Exec("DELETE FROM m_mail")
            Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd, popflg, popserver, popport, sslflg) VALUES (1, '127.0.0.1', 'shop', 'secret', @p0, 'shop@example.jp', '0', '127.0.0.1', @p1, '0')", smtp.ToString(), pop.ToString())
            Using form As New yoyaku.Frm_orenraku
                form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y24"})
                form.MenuKbn = yoyaku.EnumMenuKbn.others
                form.WindowState = FormWindowState.Maximized
                form.Show()
                Application.DoEvents()
                Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                Assert.Equal(2, list.RowCount)
                For row = 0 To 1
                    list.Cells(row, 3).Value = True
                    list.Cells(row, 5).Value = id
                Next
                Press(form, "cb_print")
            End Using

            Dim client As New PopClient(New BasicPopLogon("shop", "secret"), "127.0.0.1", pop)
            Assert.True(client.Connect())
            Dim texts As New List(Of String)
            For i = 0 To 1
                Dim mail = client.MailDatas(i)
                Assert.True(mail.ReadBody())
                texts.Add(New MailReader(mail.DataStream, False).MainText)
            Next
            client.Close()
            Assert.Contains(texts, Function(t) t.Contains("山田花子様"))
            Assert.Contains(texts, Function(t) t.Contains("佐藤次郎様"))
        Finally
            server.Kill()
        End Try
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = 'Y24' AND ohina_id = @p0", id)))
    End Sub

    <Fact>
    Public Sub AFaxLineIsQueuedAsAPdfAndAHistoryRow()
        Dim shipped = Date.Today.AddDays(-2)
        Order("Y23", "hasou_dt", shipped)
        Db.Exec("UPDATE Customer SET Customer_fax = '03-9999-0000' WHERE company_cd = 'Y23'")
        Db.Exec("UPDATE Buy_detail SET kconnect_type = '0' WHERE company_cd = 'Y23'")
        Db.Exec("DELETE FROM t_fax_rireki WHERE company_cd = 'Y23'")
        Dim messages = Dialogs.CollectMessages()
        Dim id = SaveTemplate("3", "FAXY23", "発送のご案内", "【依頼主名】様 【商品名1】を発送しました。")

        ' The FAX form the program fills: template\template.xls beside the program.
        Dim templateDir = Path.Combine(Path.GetDirectoryName(GetType(yoyaku.Frm_hrenraku).Assembly.Location), "template")
        Directory.CreateDirectory(templateDir)
        Dim template = Path.Combine(templateDir, "template.xls")
        Using pkg As New OfficeOpenXml.ExcelPackage()
            Dim sheet = pkg.Workbook.Worksheets.Add("Sheet1")
            Dim marks = {"**KENMEI", "**SEIKYU_NAME", "**SEIKYU_FAX", "**SOUSIN_DATE", "**KAISYA_NAME", "**KAISYA_TEL", "**KAISYA_FAX", "**HONBUN"}
            For i = 0 To marks.Length - 1
                sheet.Cells(i + 1, 1).Value = marks(i)
            Next
            pkg.SaveAs(New FileInfo(template))
        End Using
        Dim faxDir = Path.Combine(Path.GetTempPath(), "fax" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(faxDir)
        cmn.cmnModule.SetIniFile("FAX", "RENKEI", "ON")
        cmn.cmnModule.SetIniFile("FAX", "FaxPath", faxDir)
        Try
            Using form As New yoyaku.Frm_hrenraku With {.is_kbn = "3"}
                form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y23", .gdt_season = shipped.AddDays(-1)})
                form.WindowState = FormWindowState.Maximized
                form.Show()
                Application.DoEvents()
                Press(form, "cb_search")
                Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                Assert.Equal("03-9999-0000", list.Cells(0, 4).Value.ToString)
                list.Cells(0, 0).Value = True
                list.Cells(0, 17).Value = id
                ' The batch preview opens after the commit; its 送信 queues the FAX.
                Dim t As New Timer With {.Interval = 200}
                AddHandler t.Tick, Sub()
                                       Dim preview = Application.OpenForms.OfType(Of yoyaku.FrmFaxPreview)().FirstOrDefault()
                                       If preview Is Nothing OrElse Not preview.Visible Then Return
                                       t.Stop()
                                       ' 送信 starts NotifyVb.exe last; its status screen stays until the test display closes.
                                       Press(preview, "Button3")
                                       preview.Close()
                                   End Sub
                t.Start()
                Press(form, "cb_exec")
            End Using
        Finally
            cmn.cmnModule.SetIniFile("FAX", "RENKEI", "OFF")
            cmn.cmnModule.SetIniFile("FAX", "FaxPath", "")
            IO.File.Delete(template)
        End Try

        Dim r = Db.Rows("SELECT jokyo, fax_no, Customer_name, file_path FROM t_fax_rireki WHERE company_cd = 'Y23'")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal("送信を予約しました", r.Rows(0)("jokyo").ToString)
        Assert.Equal("03-9999-0000", r.Rows(0)("fax_no").ToString)
        Assert.Equal("山田花子様", r.Rows(0)("Customer_name").ToString)
        Assert.True(IO.File.Exists(r.Rows(0)("file_path").ToString))
        Assert.Equal("1", Db.Scalar("SELECT krenraku_flg FROM Buy_detail WHERE company_cd = 'Y23'").ToString)
    End Sub

    <Fact>
    Public Sub TheCompletionMailOpensForACompanyWithoutASeasonFromToday()
        Dim messages = Dialogs.CollectMessages()
        Using form As New yoyaku.Frm_hrenraku With {.is_kbn = "3"}
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y25", .gdt_season = Date.MinValue})
            form.Show()
            Application.DoEvents()
            Assert.Equal(Date.Today, Find(Of DateTimePicker)(form, "dtp_ukes").Value.Date)
        End Using
    End Sub

End Class
