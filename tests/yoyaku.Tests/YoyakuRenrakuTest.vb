Imports System.IO
Imports DRADETEC.Net
Imports DRADETEC.Reader
Imports Xunit

''' <summary>メール送信設定 (frmmail) and the 予約受付確認 / 入金 / 受付確認 contact mails (Frm_jrenraku, Frm_nrenraku, Frm_urenraku), sent to the mail stand-in.</summary>
Public Class YoyakuRenrakuTest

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

    ''' <summary>Starts the mail stand-in with m_mail pointing at it, runs the job, returns the mails it received.</summary>
    Private Shared Function Mails(job As Action) As List(Of MailReader)
        Dim smtp = FreePort(), pop = FreePort()
        Dim folder = Path.Combine(Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("mailserver/mailserver.dll --smtp {0} --pop3 {1} --data ""{2}""", smtp, pop, folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            server.StandardOutput.ReadLine()
            Db.Exec("DELETE FROM m_mail")
            Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd, popflg, popserver, popport, sslflg) VALUES (1, '127.0.0.1', 'shop', 'secret', @p0, 'shop@example.jp', '0', '127.0.0.1', @p1, '0')", smtp.ToString(), pop.ToString())
            job()
            Dim client As New PopClient(New BasicPopLogon("shop", "secret"), "127.0.0.1", pop)
            Assert.True(client.Connect())
            Dim result As New List(Of MailReader)
            For i = 0 To client.MailDatas.Count - 1
                Dim mail = client.MailDatas(i)
                Assert.True(mail.ReadBody())
                result.Add(New MailReader(mail.DataStream, False))
            Next
            client.Close()
            Return result
        Finally
            server.Kill()
        End Try
    End Function

    Private Shared Sub Company(company As String)
        For Each table In {"m_company", "Customer", "Nyukin", "t_reservation", "t_seikyu", "Buy", "Buy_detail"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('001', @p0, N'振込')", company)
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_add1, Customer_email, keisyo, non_search_flg) VALUES (1, @p0, N'山田花子', N'東京都', 'hanako@example.jp', '001', '0')", company)
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1)", company)
        If CInt(Db.Scalar("SELECT COUNT(*) FROM m_gyosya WHERE gyosya_cd = 1")) = 0 Then Db.Exec("INSERT INTO m_gyosya (gyosya_cd, gyosya_name) VALUES (1, N'宅配便')")
    End Sub

    Private Shared Function Template(kbn As String, name As String, subject As String, body As String, Optional nyukin As String = Nothing) As String
        Db.Exec("DELETE FROM t_mail_hinagata WHERE hinagata_name = @p0", name)
        Db.Exec("INSERT INTO t_mail_hinagata (kbn, nyukin_cd, hinagata_name, kenmei, honbun) VALUES (@p0, @p1, @p2, @p3, @p4)", kbn, If(nyukin, DBNull.Value), name, subject, body)
        Return Db.Scalar("SELECT MAX(id) FROM t_mail_hinagata WHERE hinagata_name = @p0", name).ToString
    End Function

    <Fact>
    Public Sub TheMailSettingsAreSavedAndTheTestMailGoesToTheSender()
        Dim messages = Dialogs.CollectMessages()
        Dim received = Mails(Sub()
                                 Using form As New yoyaku.frmmail
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "001"})
                                     form.Show()
                                     Application.DoEvents()
                                     Assert.Equal("shop@example.jp", Find(Of TextBox)(form, "txt_fromadd").Text)
                                     Find(Of TextBox)(form, "txt_fromadd").Text = "office@example.jp"
                                     Find(Of TextBox)(form, "txt_hyoji").Text = "果物店"
                                     Press(form, "Button2")
                                     Press(form, "cb_test")
                                 End Using
                             End Sub)

        Assert.Contains("送信しました。", messages)
        Assert.Equal("office@example.jp", Db.Scalar("SELECT fromadd FROM m_mail").ToString)
        Assert.Equal("果物店", Db.Scalar("SELECT fromaddhyoji FROM m_mail").ToString)
        Assert.Single(received)
        Assert.Equal("設定確認メール", received(0).HeaderCollection("Subject"))
        Assert.Contains("office@example.jp", received(0).HeaderCollection("To"))
    End Sub

    <Fact>
    Public Sub AReservationGetsItsConfirmationMailAndIsMarkedSent()
        Company("Y51")
        Dim id = Template("1", "予約Y51", "ご予約ありがとうございます", "予約番号【予約番号】を承りました。")
        Db.Exec("INSERT INTO t_reservation (company_cd, reserve_no, den_toroku_dt, order_type, irai_id, seikyu_id, todoke_id, nyukin_cd, connect_flg, connect_type, jutyu_chk, jrenraku_flg, hinagata_id, yoteisakusei_flg, dentype) " &
                "VALUES ('Y51', 5101, @p0, '0', 1, 1, 1, '001', '1', '1', '1', '0', @p1, '0', '1')", Date.Today, id)
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_jrenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y51", .gdt_season = Date.Today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Press(form, "cb_search")
                                     Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                                     Assert.Equal(1, list.RowCount)
                                     Assert.Equal("hanako@example.jp", list.Cells(0, 4).Value.ToString)
                                     list.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Equal("ご予約ありがとうございます", received(0).HeaderCollection("Subject"))
        Assert.Contains("予約番号5101を承りました。", received(0).MainText)
        Assert.Equal("1", Db.Scalar("SELECT jrenraku_flg FROM t_reservation WHERE company_cd = 'Y51'").ToString)
    End Sub

    <Fact>
    Public Sub ATickedReservationWithoutATemplateStopsTheSend()
        Company("Y54")
        Db.Exec("INSERT INTO t_reservation (company_cd, reserve_no, den_toroku_dt, order_type, irai_id, seikyu_id, todoke_id, nyukin_cd, connect_flg, connect_type, jutyu_chk, jrenraku_flg, yoteisakusei_flg, dentype) " &
                "VALUES ('Y54', 5401, @p0, '0', 1, 1, 1, '001', '1', '1', '1', '0', '0', '1')", Date.Today)
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_jrenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y54", .gdt_season = Date.Today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Press(form, "cb_search")
                                     Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)
        Application.DoEvents()

        Assert.Contains("1行目のメールひな形が設定されていません。", messages)
        Assert.Empty(received)
        Assert.Equal("0", Db.Scalar("SELECT jrenraku_flg FROM t_reservation WHERE company_cd = 'Y54'").ToString)
    End Sub

    <Fact>
    Public Sub AConfirmedPaymentGetsTheTemplateOfItsPaymentMethod()
        Company("Y52")
        Template("4", "入金Y52", "ご入金ありがとうございます", "請求番号【請求番号】のご入金を確認しました。", "001")
        Db.Exec("INSERT INTO t_seikyu (company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, seikyu_print_flg, nyukin_cd, nyukin_dt, nyukin_amount, nyukin_kakutei_flg, nrenraku_flg, tax_kbn) " &
                "VALUES ('Y52', 5201, @p0, 1, @p1, '2', '001', @p1, 3000, '1', '0', '1')", Date.Today.AddHours(9), Date.Today.AddDays(-1))
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_nrenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y52", .gdt_season = Date.Today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Press(form, "cb_search")
                                     Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                                     Assert.Equal(1, list.RowCount)
                                     Assert.Equal("hanako@example.jp", list.Cells(0, 3).Value.ToString)
                                     list.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Equal("ご入金ありがとうございます", received(0).HeaderCollection("Subject"))
        Assert.Contains("請求番号5201のご入金を確認しました。", received(0).MainText)
        Assert.Equal("1", Db.Scalar("SELECT nrenraku_flg FROM t_seikyu WHERE company_cd = 'Y52'").ToString)
    End Sub

    <Fact>
    Public Sub ThePaymentMailOfAnInvoiceWithoutCarriageStatesItsGoodsTotal()
        Company("940")
        Dim id = Template("4", "入金940", "ご入金ありがとうございます", "ご請求額【請求金額】円", "001")
        Dim regdt = Date.Today.AddHours(9)
        Db.Exec("INSERT INTO t_seikyu (company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, seikyu_print_flg, nyukin_cd, nyukin_dt, nyukin_amount, nyukin_kakutei_flg, nrenraku_flg, tax_kbn, nebiki_amount, nhina_id) " &
                "VALUES ('940', 9401, @p0, 1, @p1, '2', '001', @p1, 3000, '1', '0', '1', 0, @p2)", regdt, Date.Today.AddDays(-1), id)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, seikyu_no, seikyu_reg_dt) VALUES (9401, @p0, '940', 1, N'山田花子', 9401, @p1)", Date.Today, regdt)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_name1, Syohin_amount1, dentype) VALUES (9401, @p0, 1, 1, '940', 1, N'山田花子', N'りんご', 3000, '1')", Date.Today)
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_nrenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "940", .gdt_season = Date.Today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Press(form, "cb_search")
                                     Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Contains("ご請求額3,000円", received(0).MainText)
    End Sub

    <Fact>
    Public Sub AWebOrderGetsItsReceiptMail()
        Company("Y53")
        Dim id = Template("6", "受付Y53", "ご注文を受け付けました", "web注文番号【web注文番号】を受け付けました。")
        Dim today = Date.Today
        Db.Exec("DELETE FROM t_weborder_h WHERE orderno = 5301")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1, urenraku_flg, uconnect_type, uhina_id) VALUES (31, @p0, 'Y53', 1, N'山田花子', N'東京都', '0', '1', @p1)", today, id)
        Db.Exec("INSERT INTO t_weborder_h (orderdate, orderno, company_cd, Denno, den_toroku_dt, irai_id, todoke_id, irainame, iraiemail, todokename, torikomi_flg) " &
                "VALUES (@p0, 5301, 'Y53', 31, @p0, 1, 1, N'山田花子', 'hanako@example.jp', N'山田花子', '1')", today)
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_urenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y53", .gdt_season = today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Press(form, "cb_search")
                                     Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
                                     Assert.Equal(1, list.RowCount)
                                     Assert.Equal("hanako@example.jp", list.Cells(0, 4).Value.ToString)
                                     list.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Equal("ご注文を受け付けました", received(0).HeaderCollection("Subject"))
        Assert.Contains("web注文番号5301を受け付けました。", received(0).MainText)
        Assert.Equal("1", Db.Scalar("SELECT urenraku_flg FROM Buy WHERE company_cd = 'Y53'").ToString)
    End Sub

    <Fact>
    Public Sub AWebOrderSentFromTheAllViewIsMarkedSent()
        Company("Y60")
        Dim id = Template("6", "受付Y60", "ご注文を受け付けました", "web注文番号【web注文番号】")
        Dim today = Date.Today
        Db.Exec("DELETE FROM t_weborder_h WHERE orderno = 6001")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1, urenraku_flg, uconnect_type, uhina_id) VALUES (61, @p0, 'Y60', 1, N'山田花子', N'東京都', '0', '1', @p1)", today, id)
        Db.Exec("INSERT INTO t_weborder_h (orderdate, orderno, company_cd, Denno, den_toroku_dt, irai_id, todoke_id, irainame, iraiemail, todokename, torikomi_flg) " &
                "VALUES (@p0, 6001, 'Y60', 61, @p0, 1, 1, N'山田花子', 'hanako@example.jp', N'山田花子', '1')", today)
        Dim messages = Dialogs.CollectMessages()

        Dim received = Mails(Sub()
                                 Using form As New yoyaku.Frm_urenraku
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y60", .gdt_season = today.AddDays(-10)})
                                     form.Show()
                                     Application.DoEvents()
                                     Find(Of RadioButton)(form, "rb_all").Checked = True
                                     Press(form, "cb_search")
                                     Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.Cells(0, 0).Value = True
                                     Press(form, "cb_exec")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Equal("1", Db.Scalar("SELECT urenraku_flg FROM Buy WHERE company_cd = 'Y60'").ToString)
    End Sub

    <Fact>
    Public Sub TheTestMailFillsATokenWhoseNameStartsWithAnotherTokensName()
        Dim messages = Dialogs.CollectMessages()
        Dim received = Mails(Sub()
                                 Using form As New yoyaku.FrmtestMail With {.is_kbn = "1"}
                                     form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "001"})
                                     form.Show()
                                     Application.DoEvents()
                                     Find(Of TextBox)(form, "txt_kenmei").Text = "定期のご案内"
                                     Find(Of RichTextBox)(form, "rt_honbun").Text = "【購入サイクル】、【購入サイクル日数】日ごと"
                                     Press(form, "cb_test")
                                 End Using
                             End Sub)

        Assert.Single(received)
        Assert.Contains("毎日、10日ごと", received(0).MainText)
    End Sub

    <Fact>
    Public Sub ALoadedTemplateKeepsItsSenderAddressWhenSavedAgain()
        Dim messages = Dialogs.CollectMessages()
        Dim id = Template("3", "差出人Y58", "発送のご案内", "本文")
        Db.Exec("UPDATE t_mail_hinagata SET emailadd = 'office@example.jp' WHERE id = @p0", id)
        Using form As New yoyaku.FrmtestMail With {.is_kbn = "3"}
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "001"})
            form.Show()
            Application.DoEvents()
            Dialogs.OnNextDialog(Sub(search)
                                     Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(search, "fp_list").ActiveSheet
                                     list.ActiveRowIndex = Enumerable.Range(0, list.RowCount).First(Function(r) list.Cells(r, 1).Value.ToString = id)
                                     Press(search, "cb_select")
                                 End Sub)
            Press(form, "cb_select")
            Assert.Equal("差出人Y58", Find(Of TextBox)(form, "txt_hinagata").Text)
            Press(form, "cb_save")
        End Using

        Assert.Equal("office@example.jp", Db.Scalar("SELECT emailadd FROM t_mail_hinagata WHERE id = @p0", id).ToString)
    End Sub

End Class
