using System;
using System.Net.Security;
using DRADETEC.Smtp;
using DRADETEC.Smtp.Command;
using DRADETEC.Writer;

namespace DRADETEC.Net {
    public partial class SmtpClient {
        /// <summary>
        ///  サーバへ接続し、EHLO(HELO)、必要ならSTARTTLSと認証を行います。
        /// </summary>
        public bool Connect() {
            lock (this.connectLockObj) {
                if (this.isConnected)
                    return true;
                try {
                    this.connection = new SmtpConnection(this.hostName, this.port, this.timeOutSec, this.messageLog);
                    this.connection.Sent += new MessageSendHandler(this.Connection_MessageSend);
                    this.connection.Received += new MessageReceiveHandler(this.Connection_MessageReceive);
                    RemoteCertificateValidationCallback callback = new RemoteCertificateValidationCallback(this.ValidateServerCertificate);
                    if (this.authProtocol == AuthenticationProtocols.Ssl || this.authProtocol == AuthenticationProtocols.Ssl3)
                        this.connection.ConnectSecure(callback);
                    else
                        this.connection.Connect();

                    SmtpCommand hello = this.Hello();
                    if (this.authProtocol == AuthenticationProtocols.Tls) {
                        if (this.Run(new StartTlsCommand()).HasError)
                            return this.Fail();
                        this.connection.StartTls(callback);
                        hello = this.Hello();
                    }
                    if (hello.HasError)
                        return this.Fail();
                    this.ReadMaxMailSize(hello.ReceiveMessage);

                    if (!this.LogOn(hello.ReceiveMessage))
                        return this.Fail();
                    this.isConnected = true;
                    return true;
                } catch (Exception) {
                    return this.Fail();
                }
            }
        }

        /// <summary>
        ///  メールを送信します。
        /// </summary>
        public void SendMail(MailWriter Mail) {
            if (!this.isConnected)
                throw new InvalidOperationException("サーバに接続されていません。");
            this.Check(new MailFromCommand(Mail.FromAddress));
            foreach (string address in Mail.ToAddressList) {
                RcptToCommand rcpt = new RcptToCommand(address);
                this.Run(rcpt);
                if (rcpt.HasError)
                    throw new Rcpt_to_ResponseException(rcpt, address);
            }
            this.Check(new DataCommand());
            this.Check(new MessageBodyCommand(Mail.GetBytes()));
        }

        private SmtpCommand Hello() {
            string domain = System.Net.Dns.GetHostName();
            SmtpCommand hello = this.Run(new EhloCommand(domain));
            if (hello.HasError)
                hello = this.Run(new HeloCommand(domain));
            return hello;
        }

        private bool LogOn(string receive) {
            this.logOnProc.Initialize();
            bool hasNext;
            do {
                string send, logMessage;
                hasNext = this.logOnProc.Connection(receive, out send, out logMessage);
                if (send == null)
                    break;
                SmtpCommand step = this.Run(new LineCommand(send, logMessage));
                if (step.HasError)
                    return false;
                receive = step.ReceiveMessage;
            } while (hasNext);
            this.isLoggedOn = this.logOnProc.Logon;
            return this.isLoggedOn;
        }

        private void ReadMaxMailSize(string ehloReply) {
            foreach (string line in ehloReply.Split('\n')) {
                string text = line.Trim();
                if (text.Length > 9 && text.Substring(4).StartsWith("SIZE ", StringComparison.OrdinalIgnoreCase))
                    int.TryParse(text.Substring(9).Trim(), out this.maxMailSize);
            }
        }

        private SmtpCommand Run(SmtpCommand command) {
            this.connection.ExecuteCommand(command);
            return command;
        }

        private void Check(SmtpCommand command) {
            if (this.Run(command).HasError)
                throw new CommandResponseException(command);
        }

        private bool Fail() {
            if (this.connection != null) {
                this.connection.Disconnect();
                this.connection = null;
            }
            this.isConnected = false;
            this.isLoggedOn = false;
            return false;
        }
    }
}
