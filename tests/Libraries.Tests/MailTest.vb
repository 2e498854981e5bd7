Imports System.IO
Imports DRADETEC.Net
Imports DRADETEC.Reader
Imports Xunit

''' <summary>Mail sent through the program's own Cls_mail (DRADETEC over SMTP) and read back over POP3 from the mail stand-in.</summary>
Public Class MailTest

    Private Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = DirectCast(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    <Fact>
    Public Sub AMailSentBySmtpIsReadBackByPop3()
        Dim smtp = FreePort(), pop = FreePort()
        Dim folder = Path.Combine(Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("mailserver/mailserver.dll --smtp {0} --pop3 {1} --data ""{2}""", smtp, pop, folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            server.StandardOutput.ReadLine()
            Db.Exec("DELETE FROM m_mail")
            Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd, popflg, popserver, popport, sslflg) VALUES (1, '127.0.0.1', 'shop', 'secret', @p0, 'shop@example.jp', '0', '127.0.0.1', @p1, '0')", smtp.ToString(), pop.ToString())

            Assert.True(New cls.Cls_mail().SendMail("", "customer@example.jp", "ご注文ありがとうございます", "本日発送しました。", "", False))

            Dim client As New PopClient(New BasicPopLogon("shop", "secret"), "127.0.0.1", pop)
            Assert.True(client.Connect())
            Dim mail = client.MailDatas(0)
            Assert.True(mail.ReadBody())
            Dim reader As New MailReader(mail.DataStream, False)
            Assert.Equal("ご注文ありがとうございます", reader.HeaderCollection("Subject"))
            Assert.Contains("本日発送しました。", reader.MainText)
            client.Close()
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub WithoutAnSmtpServerSetNothingIsSent()
        Db.Exec("DELETE FROM m_mail")
        Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd) VALUES (1, '', 'shop', 'secret', '25', 'shop@example.jp')")
        Dim messages = Dialogs.CollectMessages()
        Assert.False(New cls.Cls_mail().SendMail("", "customer@example.jp", "件名", "本文", "", False))
        Assert.Contains("送信メールサーバー(SMTP)が設定されていません。", messages)
    End Sub

    <Fact>
    Public Sub APopBeforeSmtpServerThatIsNotFoundEndsTheSendWithAMessage()
        Db.Exec("DELETE FROM m_mail")
        Db.Exec("INSERT INTO m_mail (id, smtpserver, smtpuser, smtppass, smtpport, fromadd, popflg, popserver, popport, sslflg) VALUES (1, '127.0.0.1', 'shop', 'secret', '25', 'shop@example.jp', '1', 'pop.example.invalid', '110', '0')")
        Dim messages = Dialogs.CollectMessages()
        Assert.False(New cls.Cls_mail().SendMail("", "customer@example.jp", "件名", "本文", "", False))
        Assert.Contains(messages, Function(m) m.StartsWith("メール送信でエラー。"))
    End Sub

    <Fact>
    Public Sub AnAttachmentNamedInAnUnknownCharsetDoesNotStopTheMailBeingRead()
        Dim mail = String.Join(vbCrLf, "Subject: order", "Content-Type: multipart/mixed; boundary=""b""", "", "--b", "Content-Type: text/plain; charset=us-ascii", "", "order body", "--b",
                               "Content-Type: text/csv", "Content-Disposition: attachment; filename*=x-unknown''order.csv", "", "1,2", "--b--", "")
        Dim reader As New MailReader(New MemoryStream(Text.Encoding.ASCII.GetBytes(mail)), False)
        Assert.Equal("order body", reader.MainText)
        Assert.Equal(1, reader.Files.Count)
    End Sub

End Class
