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
            lock (this.sym_ConnectLockObj) {
                if (this.sym_isConnected)
                    return true;
                try {
                    this.sym_Connect = new SmtpConnection(this.sym_HostName, this.sym_Port, this.sym_TimeOutSec, this.sym_MessageLog);
                    this.sym_Connect.Sent += new MessageSendHandler(this.Connection_MessageSend);
                    this.sym_Connect.Received += new MessageReceiveHandler(this.Connection_MessageReceive);
                    RemoteCertificateValidationCallback callback = new RemoteCertificateValidationCallback(this.ValidateServerCertificate);
                    if (this.sym_AuthProtocol == AuthenticationProtocols.Ssl || this.sym_AuthProtocol == AuthenticationProtocols.Ssl3)
                        this.sym_Connect.ConnectSecure(callback);
                    else
                        this.sym_Connect.Connect();

                    SmtpCommand hello = this.Hello();
                    if (this.sym_AuthProtocol == AuthenticationProtocols.Tls) {
                        if (this.Run(new StartTlsCommand()).HasError)
                            return this.Fail();
                        this.sym_Connect.StartTls(callback);
                        hello = this.Hello();
                    }
                    if (hello.HasError)
                        return this.Fail();
                    this.ReadMaxMailSize(hello.ReceiveMessage);

                    if (!this.LogOn(hello.ReceiveMessage))
                        return this.Fail();
                    this.sym_isConnected = true;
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
            if (!this.sym_isConnected)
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
            this.sym_LogOnProc.Initialize();
            bool hasNext;
            do {
                string send, logMessage;
                hasNext = this.sym_LogOnProc.Connection(receive, out send, out logMessage);
                if (send == null)
                    break;
                SmtpCommand step = this.Run(new LineCommand(send, logMessage));
                if (step.HasError)
                    return false;
                receive = step.ReceiveMessage;
            } while (hasNext);
            this.sym_isLoggedOn = this.sym_LogOnProc.Logon;
            return this.sym_isLoggedOn;
        }

        private void ReadMaxMailSize(string ehloReply) {
            foreach (string line in ehloReply.Split('\n')) {
                string text = line.Trim();
                if (text.Length > 9 && text.Substring(4).StartsWith("SIZE ", StringComparison.OrdinalIgnoreCase))
                    int.TryParse(text.Substring(9).Trim(), out this.sym_MaxMailSize);
            }
        }

        private SmtpCommand Run(SmtpCommand command) {
            this.sym_Connect.ExecuteCommand(command);
            return command;
        }

        private void Check(SmtpCommand command) {
            if (this.Run(command).HasError)
                throw new CommandResponseException(command);
        }

        private bool Fail() {
            if (this.sym_Connect != null) {
                this.sym_Connect.Disconnect();
                this.sym_Connect = null;
            }
            this.sym_isConnected = false;
            this.sym_isLoggedOn = false;
            return false;
        }
    }
}
