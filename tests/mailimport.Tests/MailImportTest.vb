Imports Xunit

''' <summary>注文メール取込 (mailimport.Frm_mailImport) against the mail stand-in, with the 注文メール filter of 018.</summary>
Public Class MailImportTest
    Implements IDisposable

    Private server As Process
    Private smtpPort As Integer

    Public Sub New()
        smtpPort = FreePort()
        Dim pop3Port = FreePort()
        Dim data = IO.Path.Combine(IO.Path.GetTempPath(), "mailtest" & Guid.NewGuid().ToString("N"))
        server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --smtp {1} --pop3 {2} --data ""{3}""", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "mailserver", "mailserver.dll"), smtpPort, pop3Port, data)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Db.Exec("UPDATE m_mail SET popserver = '127.0.0.1', popport = @p0, smtpuser = 'order', smtppass = 'pass'", pop3Port.ToString)
        Db.Exec("DELETE FROM t_import_mail; DELETE FROM MailData; DELETE FROM read_mailid")
        Dim map = {({"irai_id", "2", ""}), ({"irai_name", "0", "依頼主氏名"}), ({"irai_zip", "0", "依頼主郵便番号"}), ({"irai_add1", "0", "依頼主住所1"}),
                   ({"irai_tel", "0", "依頼主電話番号"}), ({"seikyu_cd", "1", ""}), ({"todoke_id", "3", ""}), ({"syohin_name", "0", "商品名"}),
                   ({"syohin_tanka", "0", "単価"}), ({"syohin_su", "0", "数量"}), ({"syohin_amount", "1", ""})}
        For Each m In map
            Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES (@p0, @p1, @p2, '', '001', 'MAIL')", m(0), m(1), m(2))
        Next
        Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES ('dentype', '1', '', '1', '001', 'MAIL')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

    Private Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim p = DirectCast(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Private Sub Send(subject As String, body As String)
        Using smtp As New Net.Mail.SmtpClient("127.0.0.1", smtpPort)
            Dim m As New Net.Mail.MailMessage("shop@example.jp", "order@example.jp", subject, body)
            m.BodyEncoding = Text.Encoding.UTF8
            m.SubjectEncoding = Text.Encoding.UTF8
            smtp.Send(m)
        End Using
    End Sub

    Friend Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function OpenImport() As mailimport.Frm_mailImport
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Dim form As New mailimport.Frm_mailImport
        form.SetValue(g)
        form.Show()
        Return form
    End Function

    Private Const Order As String = "ご注文ありがとうございます。" & vbCrLf & "依頼主氏名：山田 太郎" & vbCrLf & "依頼主郵便番号：100-0001" & vbCrLf &
        "依頼主住所1：東京都千代田区千代田1-1" & vbCrLf & "依頼主電話番号：03-1111-2222" & vbCrLf & "商品名：りんご" & vbCrLf & "単価：500" & vbCrLf & "数量：3" & vbCrLf &
        "商品名：みかん" & vbCrLf & "単価：200" & vbCrLf & "数量：2"

    <Fact>
    Public Sub AMailInTheMappedFormBecomesAnOrderWithItsCustomerAndLines()
        Send("ご注文", Order)
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
            Dim list = DirectCast(form.Controls.Find("fp_import", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet
            Assert.Equal(1, list.RowCount)
            Assert.Equal("正常終了", list.Cells(0, 5).Value)
        End Using

        Dim mail = Db.Rows("SELECT impflg, denno, den_toroku_dt, mailfilter, errmsg FROM MailData").Rows
        Assert.Equal(1, mail.Count)
        Assert.Equal("1", mail(0)("impflg").ToString)
        Assert.Equal("注文メール", mail(0)("mailfilter"))
        Dim denno = mail(0)("denno"), dt = mail(0)("den_toroku_dt")
        Dim cust = Db.Scalar("SELECT Customer_id FROM buy WHERE denno = @p0 AND den_toroku_dt = @p1 AND company_cd = '001'", denno, dt)
        Assert.Equal("山田 太郎", Db.Scalar("SELECT Customer_name FROM Customer WHERE Customer_id = @p0", cust))
        Dim line = Db.Rows("SELECT syohin_name1, Syohin_amount1, syohin_name2, Syohin_amount2 FROM buy_detail WHERE denno = @p0 AND den_toroku_dt = @p1 AND company_cd = '001'", denno, dt).Rows
        Assert.Equal(1, line.Count)
        Assert.Equal("りんご", line(0)("syohin_name1"))
        Assert.Equal(1500D, CDec(line(0)("Syohin_amount1")))
        Assert.Equal(400D, CDec(line(0)("Syohin_amount2")))

        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM MailData")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM buy WHERE denno = @p0 AND den_toroku_dt = @p1 AND company_cd = '001'", denno, dt)))
    End Sub

    <Fact>
    Public Sub AnOrdererOnFileWithNoPaymentCodeIsFoundNotAddedAgain()
        Db.Exec("DELETE FROM Customer WHERE company_cd = '001' AND Customer_name = N'山田 太郎'")
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_tel, non_search_flg) VALUES ('001', 990001, N'山田 太郎', '03-1111-2222', '0')")
        Send("ご注文", Order)
        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM Customer WHERE company_cd = '001' AND Customer_name = N'山田 太郎'")))
    End Sub

    <Fact>
    Public Sub AMailTheFilterCannotTurnIntoAnOrderIsKeptWithItsErrorAndReimportedWhenCorrected()
        Send("ご注文", Order.Replace("数量：3", "数量：三"))
        Dim orders = CInt(Db.Scalar("SELECT COUNT(*) FROM buy"))
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
        End Using
        Dim row = Db.Rows("SELECT id, impflg, errmsg FROM MailData").Rows(0)
        Assert.Equal("0", row("impflg").ToString)
        Assert.Contains("数字ではありません", row("errmsg").ToString)
        Assert.Equal(orders, CInt(Db.Scalar("SELECT COUNT(*) FROM buy")))

        Using check As New mailimport.Frm_mailcheck
            Dim g As New cls.Cls_GlovalValiable
            g.gs_company = "001"
            check.SetValue(g)
            check.mailId = New List(Of String) From {row("id").ToString}
            check.reImportFlg = True
            check.Show()
            Dim body = Find(Of TextBox)(check, "rt_body")
            Assert.Contains("数量：三", body.Text)
            body.Text = body.Text.Replace("数量：三", "数量：3")
            Find(Of Button)(check, "cb_import").PerformClick()
        End Using
        Assert.Contains("注文データ作成に成功しました。", messages)
        Dim denno = Db.Scalar("SELECT denno FROM MailData WHERE id = @p0", row("id"))
        Dim dt = Db.Scalar("SELECT den_toroku_dt FROM MailData WHERE id = @p0", row("id"))
        Assert.Equal("1", Db.Scalar("SELECT impflg FROM MailData WHERE id = @p0", row("id")).ToString)
        Assert.Equal("山田 太郎", Db.Scalar("SELECT Customer_name FROM buy WHERE denno = @p0 AND den_toroku_dt = @p1", denno, dt))
    End Sub

    <Fact>
    Public Sub AMailWithNoneOfTheMappedItemsIsNoOrderAndIsNotReadAgain()
        Send("お問い合わせ", "商品の在庫はありますか。")
        Dim orders = CInt(Db.Scalar("SELECT COUNT(*) FROM buy"))
        Dialogs.CollectMessages()
        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
        End Using
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM MailData")))
        Assert.Equal(orders, CInt(Db.Scalar("SELECT COUNT(*) FROM buy")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM read_mailid")))
    End Sub

    <Fact>
    Public Sub TheMappingIsSavedAndReadBack()
        Dialogs.CollectMessages()
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Using form As New mailimport.Frm_import_mail
            form.SetValue(g)
            form.Show()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fps_import").ActiveSheet
            Assert.Equal("依頼主氏名", sheet.Cells(RowOf(sheet, "irai_name"), 1).Value)
            sheet.Cells(RowOf(sheet, "irai_kana"), 1).Value = "依頼主カナ"
            Find(Of Button)(form, "cb_save").PerformClick()
        End Using
        Assert.Equal("依頼主カナ", Db.Scalar("SELECT item_name FROM t_import_mail WHERE maifilter = 'MAIL' AND col_name = 'irai_kana'"))
        Assert.Equal("依頼主氏名", Db.Scalar("SELECT item_name FROM t_import_mail WHERE maifilter = 'MAIL' AND col_name = 'irai_name'"))
        Using form As New mailimport.Frm_import_mail
            form.SetValue(g)
            form.Show()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fps_import").ActiveSheet
            Assert.Equal("依頼主カナ", sheet.Cells(RowOf(sheet, "irai_kana"), 1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub AFixedAmountIsTheFixedProductsPriceTimesTheFixedQuantity()
        Db.Exec("IF NOT EXISTS (SELECT * FROM m_syohin WHERE company_cd = '001' AND syohin_cd = 'MI52') INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('001', 'MI52', N'なし', 500)")
        Dialogs.CollectMessages()
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Using form As New mailimport.Frm_import_mail
            form.SetValue(g)
            form.Show()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fps_import").ActiveSheet
            ' As the grid does on a click: the cell takes the value, then the screen's handler runs.
            Dim pick = Sub(col As String, value As Object, handler As String)
                           sheet.Cells(RowOf(sheet, col), 0).Value = value
                           form.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                               Invoke(form, {form, New FarPoint.Win.Spread.EditorNotifyEventArgs(Nothing, Nothing, RowOf(sheet, col), 0)})
                       End Sub
            pick("syohin_cd", True, "fps_import_ButtonClicked")
            sheet.Cells(RowOf(sheet, "syohin_cd"), 2).Value = "MI52"
            pick("syohin_su", True, "fps_import_ButtonClicked")
            sheet.Cells(RowOf(sheet, "syohin_su"), 2).Value = "3"
            ' 固定値を利用
            pick("syohin_amount", 2, "fps_import_ComboSelChange")
            Assert.Equal(1500D, CDec(sheet.Cells(RowOf(sheet, "syohin_amount"), 2).Value))
        End Using
    End Sub

    Private Shared Function RowOf(sheet As FarPoint.Win.Spread.SheetView, col As String) As Integer
        For r = 0 To sheet.RowCount - 1
            If CStr(sheet.Cells(r, 6).Value) = col Then Return r
        Next
        Return -1
    End Function

    <Fact>
    Public Sub TheTimerSetOnTheImportScreenImportsNewMail()
        Dialogs.CollectMessages()
        Using form = OpenImport()
            Find(Of CheckBox)(form, "chk_auto").Checked = True
            Find(Of TextBox)(form, "txt_time").Text = "30"
            Find(Of Button)(form, "Button2").PerformClick()
        End Using
        Dim company = Db.Rows("SELECT autoimport, autoimport_time FROM m_company WHERE company_cd = '001'").Rows(0)
        Assert.Equal("1", company("autoimport").ToString)
        Assert.Equal(30, CInt(company("autoimport_time")))

        Send("ご注文", Order)
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Dim timer As New mailimport.Cls_Thread(g, CInt(company("autoimport_time")))
        timer.ImportStart()
        For i = 1 To 100
            If CInt(Db.Scalar("SELECT COUNT(*) FROM MailData WHERE impflg = '1'")) > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        timer.ImportStop()
        ' The shared test database keeps company 001 for the other programs' tests: the automatic import is set off again.
        Db.Exec("UPDATE m_company SET autoimport = '0' WHERE company_cd = '001'")
        Dim denno = Db.Scalar("SELECT denno FROM MailData WHERE impflg = '1'")
        Dim dt = Db.Scalar("SELECT den_toroku_dt FROM MailData WHERE impflg = '1'")
        Assert.Equal("山田 太郎", Db.Scalar("SELECT Customer_name FROM buy WHERE denno = @p0 AND den_toroku_dt = @p1", denno, dt))
    End Sub

    <Fact>
    Public Sub AStoredMailIsPrintedAndDeleted()
        Send("ご注文", Order)
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenImport()
            Find(Of Button)(form, "cb_exe").PerformClick()
        End Using
        Dim id = Db.Scalar("SELECT id FROM MailData").ToString
        Dim started = Now.AddSeconds(-1)
        Using check As New mailimport.Frm_mailcheck
            Dim g As New cls.Cls_GlovalValiable
            g.gs_company = "001"
            check.SetValue(g)
            check.mailId = New List(Of String) From {id}
            check.Show()
            Dialogs.OnNextDialog(Sub(preview)
                                     Dialogs.OnNextDialog(Sub(dialog) DirectCast(dialog.AcceptButton, Button).PerformClick())
                                     Find(Of Button)(preview, "cb_print").PerformClick()
                                     preview.Close()
                                 End Sub)
            Find(Of Button)(check, "cb_print").PerformClick()
        End Using
        Assert.NotNull(PdfSince(started))

        ' The confirmation closed without a No goes on with the delete.
        Using form = OpenImport()
            Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_import").ActiveSheet
            Assert.Equal(1, list.RowCount)
            Find(Of Button)(form, "cb_delete").PerformClick()
            Assert.Equal(0, list.RowCount)
        End Using
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM MailData")))
    End Sub

    <Fact>
    Public Sub AnOrderReportFromTheMarketplaceBecomesAnOrder()
        Db.Exec("UPDATE m_company SET amazon_autoflg = '1', sellerId = 'SELLER1', marketplaceId = 'MKT1', accessKeyId = 'KEY1', secretAccessKey = 'SECRET1' WHERE company_cd = '001'")
        Db.Exec("DELETE FROM amazon_report")
        Dim map = {({"irai_id", "2", ""}), ({"irai_name", "0", "buyer-name"}), ({"irai_zip", "0", "bill-postal-code"}),
                   ({"irai_add1", "0", "bill-state + bill-city + bill-address-1"}), ({"irai_tel", "0", "buyer-phone-number"}), ({"seikyu_cd", "1", ""}),
                   ({"todoke_id", "2", ""}), ({"todoke_name", "0", "recipient-name"}), ({"todoke_zip", "0", "ship-postal-code"}),
                   ({"todoke_add1", "0", "ship-state + ship-city + ship-address-1"}), ({"todoke_tel", "0", "ship-phone-number"}),
                   ({"syohin_name", "0", "product-name"}), ({"syohin_tanka", "0", "item-price ÷ quantity-purchased"}), ({"syohin_su", "0", "quantity-purchased"}),
                   ({"syohin_amount", "1", ""}), ({"dentype", "1", ""})}
        For Each m In map
            Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES (@p0, @p1, @p2, @p3, '001', 'Amazon')", m(0), m(1), m(2), If(m(0) = "dentype", "1", ""))
        Next
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "amazon_mws", "SELLER1")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        Dim head = "order-id	purchase-date	buyer-name	buyer-phone-number	bill-postal-code	bill-state	bill-city	bill-address-1	bill-address-2	bill-address-3	" &
            "recipient-name	ship-phone-number	ship-postal-code	ship-state	ship-city	ship-address-1	ship-address-2	ship-address-3	sku	product-name	" &
            "item-price	quantity-purchased	shipping-price	gift-wrap-price	gift-wrap-type	gift-message-text	scheduled-delivery-start-date	scheduled-delivery-end-date"
        Dim line = String.Join(vbTab, {"250-1234567-0000001", "2026-01-05T01:02:03+00:00", "佐藤 花子", "0311112222", "1000001", "東京都", "千代田区", "千代田1-1", "", "",
            "鈴木 一郎", "0633334444", "5300001", "大阪府", "大阪市北区", "梅田1-1", "", "", "A-1", "りんご5kg", "6000", "2", "0", "0", "", "", "", ""})
        IO.File.WriteAllText(IO.Path.Combine(folder, "R100.txt"), head & vbCrLf & line & vbCrLf, Text.Encoding.GetEncoding(932))

        ' The Amazon filter is installed as a seller does: copied beside the program.
        Dim filter = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AmazonFilter.dll")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "filters", "AmazonFilter.dll"), filter, True)
        Dialogs.CollectMessages()
        Try
            Using form = OpenImport()
                Find(Of Button)(form, "cb_exe").PerformClick()
            End Using
        Finally
            IO.File.Delete(filter)
        End Try
        Dim mail = Db.Rows("SELECT impflg, denno, den_toroku_dt, mailfilter, report_id FROM MailData WHERE mailid = '250-1234567-0000001'").Rows
        Assert.Equal(1, mail.Count)
        Assert.Equal("Amazon", mail(0)("mailfilter"))
        Assert.Equal("R100", mail(0)("report_id"))
        Dim denno = mail(0)("denno"), dt = mail(0)("den_toroku_dt")
        Assert.Equal("佐藤 花子", Db.Scalar("SELECT Customer_name FROM buy WHERE denno = @p0 AND den_toroku_dt = @p1", denno, dt))
        Dim detail = Db.Rows("SELECT Customer_name, syohin_name1, Syohin_tanka1, Syohin_su1 FROM buy_detail WHERE denno = @p0 AND den_toroku_dt = @p1", denno, dt).Rows(0)
        Assert.Equal("鈴木 一郎", detail("Customer_name"))
        Assert.Equal("りんご5kg", detail("syohin_name1"))
        Assert.Equal(3000D, CDec(detail("Syohin_tanka1")))
        Assert.Equal(2D, CDec(detail("Syohin_su1")))
        Assert.Equal("1", Db.Scalar("SELECT imp_flg FROM amazon_report WHERE report_id = 'R100'").ToString)
    End Sub

    <Fact>
    Public Sub AReportListedAgainOnALaterRunIsStoredOnce()
        Db.Exec("UPDATE m_company SET amazon_autoflg = '1', sellerId = 'SELLER3', marketplaceId = 'MKT1', accessKeyId = 'KEY1', secretAccessKey = 'SECRET1' WHERE company_cd = '001'")
        Db.Exec("DELETE FROM amazon_report")
        For Each m In {({"irai_name", "buyer-name"}), ({"irai_zip", "bill-postal-code"}), ({"todoke_name", "recipient-name"}), ({"todoke_zip", "ship-postal-code"}),
                       ({"syohin_name", "product-name"}), ({"syohin_su", "quantity-purchased"})}
            Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES (@p0, '0', @p1, '', '001', 'Amazon')", m(0), m(1))
        Next
        Db.Exec("INSERT INTO t_import_mail (col_name, kotei_flg, item_name, kotei_val, company_cd, maifilter) VALUES ('dentype', '1', '', '1', '001', 'Amazon')")
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "amazon_mws", "SELLER3")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        Dim head = "order-id	purchase-date	buyer-name	buyer-phone-number	bill-postal-code	bill-state	bill-city	bill-address-1	bill-address-2	bill-address-3	" &
            "recipient-name	ship-phone-number	ship-postal-code	ship-state	ship-city	ship-address-1	ship-address-2	ship-address-3	sku	product-name	" &
            "item-price	quantity-purchased	shipping-price	gift-wrap-price	gift-wrap-type	gift-message-text	scheduled-delivery-start-date	scheduled-delivery-end-date"
        Dim filter = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AmazonFilter.dll")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "filters", "AmazonFilter.dll"), filter, True)
        Dialogs.CollectMessages()
        Try
            ' The first run takes R300 and acknowledges it; R301 comes later and stays unacknowledged, so the
            ' marketplace lists it again on the third run.
            For Each report In {"R300", "R301", ""}
                If report <> "" Then IO.File.WriteAllText(IO.Path.Combine(folder, report & ".txt"),
                    head & vbCrLf & String.Join(vbTab, {"250-1234567-0000" & report.Substring(1), "2026-01-05T01:02:03+00:00", "佐藤 花子", "0311112222", "1000001", "東京都", "千代田区", "千代田1-1", "", "",
                    "鈴木 一郎", "0633334444", "5300001", "大阪府", "大阪市北区", "梅田1-1", "", "", "A-1", "りんご5kg", "6000", "2", "0", "0", "", "", "", ""}) & vbCrLf, Text.Encoding.GetEncoding(932))
                Using form = OpenImport()
                    Find(Of Button)(form, "cb_exe").PerformClick()
                End Using
            Next
        Finally
            IO.File.Delete(filter)
        End Try
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM amazon_report WHERE report_id = 'R301'")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM MailData WHERE mailid = '250-1234567-0000301'")))
    End Sub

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

End Class
