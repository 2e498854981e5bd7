using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using Mail.Pop.Command;

namespace DRADETEC.Net {
    /// <summary>
    ///  POP3 クライアント。Connect でログオンし、受信箱のメール一覧(MailDatas)を取得します。
    /// </summary>
    public class PopClient : IClient {
        private IPopLogon logon;
        private string hostName;
        private int port;
        private int timeOutSec;
        private TcpClient client;
        private Stream stream;
        private bool connected;
        private MailData[] mailDatas;
        private AuthenticationProtocols authProtocol;
        private MessageLog messageLog;

        public event MessageReceiveHandler MessageReceive;
        public event MessageSendHandler MessageSend;
        public event CertificateValidationHandler CertificateValidation;

        public PopClient(IPopLogon PopLogon, IPAddress Address, int Port)
            : this(PopLogon, Address.ToString(), Port) {
        }

        public PopClient(IPopLogon PopLogon, string HostName, int Port) {
            this.logon = PopLogon;
            this.hostName = HostName;
            this.port = Port;
            this.timeOutSec = 20;
            this.authProtocol = AuthenticationProtocols.None;
            this.mailDatas = new MailData[0];
            this.messageLog = new MessageLog();
        }

        public AuthenticationProtocols AuthenticationProtocol {
            get { return this.authProtocol; }
            set { this.authProtocol = value; }
        }

        public int TimeOutInterval {
            get { return this.timeOutSec; }
            set { this.timeOutSec = value; }
        }

        public MessageLog MessageLog {
            get { return this.messageLog; }
        }

        public string HostName {
            get { return this.hostName; }
        }

        public bool Connected {
            get { return this.connected; }
        }

        public MailData[] MailDatas {
            get { return this.mailDatas; }
        }

        /// <summary>
        ///  接続とログオンを行い、UIDLで一覧を取得します。
        /// </summary>
        public bool Connect() {
            try {
                this.client = new TcpClient();
                this.client.Connect(this.hostName, this.port);
                this.client.ReceiveTimeout = this.timeOutSec * 1000;
                this.client.SendTimeout = this.timeOutSec * 1000;
                this.stream = this.client.GetStream();
                if (this.authProtocol == AuthenticationProtocols.Ssl || this.authProtocol == AuthenticationProtocols.Ssl3)
                    this.StartSsl();

                ReadLineCommand greeting = new ReadLineCommand();
                if (!this.Run(greeting) || !greeting.Line.StartsWith("+OK"))
                    return this.Fail();

                if (this.authProtocol == AuthenticationProtocols.Tls) {
                    if (!this.Run(new StlsCommand()))
                        return this.Fail();
                    this.StartSsl();
                }

                if (!this.Run(new UserCommand(this.logon, greeting.Line)))
                    return this.Fail();

                UidlCommand uidl = new UidlCommand();
                if (!this.Run(uidl))
                    return this.Fail();
                List<MailData> list = new List<MailData>();
                string body = PopCommand.MultiLineBody(uidl.UidlText);
                foreach (string line in body.Split(new string[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries)) {
                    string[] fields = line.Split(new char[] { ' ' }, 2);
                    int number;
                    if (fields.Length == 2 && int.TryParse(fields[0], out number))
                        list.Add(new MailData(this, number, fields[1].Trim()));
                }
                this.mailDatas = list.ToArray();
                this.connected = true;
                return true;
            } catch (Exception) {
                return this.Fail();
            }
        }

        /// <summary>
        ///  QUITを送信して切断します。
        /// </summary>
        public void Close() {
            if (this.stream != null) {
                try {
                    this.Run(new PopLogonCommand(this.logon, true));
                } catch (Exception) {
                }
            }
            this.Disconnect();
        }

        internal bool Run(PopCommand command) {
            command.MessageSend += new MessageSendHandler(this.Command_MessageSend);
            command.MessageReceive += new MessageReceiveHandler(this.Command_MessageReceive);
            try {
                command.Execute(this.stream);
            } catch (ConnectionException) {
                command.Failed = true;
            } finally {
                command.MessageSend -= new MessageSendHandler(this.Command_MessageSend);
                command.MessageReceive -= new MessageReceiveHandler(this.Command_MessageReceive);
            }
            return !command.Failed;
        }

        private void StartSsl() {
            SslStream ssl = new SslStream(this.stream, false, new RemoteCertificateValidationCallback(this.ValidateServerCertificate), null);
            ssl.AuthenticateAsClient(this.hostName);
            this.stream = ssl;
        }

        private bool ValidateServerCertificate(object sender, X509Certificate certificate, X509Chain chain, SslPolicyErrors errors) {
            if (errors == SslPolicyErrors.None)
                return true;
            CertificateValidationArgs args = new CertificateValidationArgs(certificate, chain, errors);
            if (this.CertificateValidation != null)
                this.CertificateValidation(this, args);
            return !args.Cancel;
        }

        private void Command_MessageSend(object sender, MessageArgs e) {
            this.messageLog.Add(e);
            if (this.MessageSend != null)
                this.MessageSend(this, e);
            this.messageLog.NotifyNew();
        }

        private void Command_MessageReceive(object sender, MessageArgs e) {
            this.messageLog.Add(e);
            if (this.MessageReceive != null)
                this.MessageReceive(this, e);
            this.messageLog.NotifyNew();
        }

        private bool Fail() {
            this.Disconnect();
            return false;
        }

        private void Disconnect() {
            if (this.client != null)
                this.client.Close();
            this.client = null;
            this.stream = null;
            this.connected = false;
        }
    }

    /// <summary>
    ///  受信箱の1通。ReadHeader(TOP)、ReadBody(RETR)で内容を受信します。
    /// </summary>
    public class MailData {
        private PopClient client;
        private int number;
        private string uid;
        private byte[] header;
        private byte[] data;

        internal MailData(PopClient client, int number, string uid) {
            this.client = client;
            this.number = number;
            this.uid = uid;
        }

        public string UID {
            get { return this.uid; }
        }

        public int Number {
            get { return this.number; }
        }

        public bool ReadHeader() {
            TopCommand top = new TopCommand(this.number);
            if (!this.client.Run(top))
                return false;
            this.header = PopCommand.Raw.GetBytes(top.Text);
            return true;
        }

        public bool ReadBody() {
            RetrCommand retr = new RetrCommand(this.number);
            if (!this.client.Run(retr))
                return false;
            this.data = PopCommand.Raw.GetBytes(retr.Text);
            return true;
        }

        public Stream HeaderStream {
            get { return this.header == null ? null : new MemoryStream(this.header, false); }
        }

        public Stream DataStream {
            get { return this.data == null ? null : new MemoryStream(this.data, false); }
        }
    }

    /// <summary>
    ///  USER/PASS によるログオン。
    /// </summary>
    public class BasicPopLogon : IPopLogon {
        private string userId;
        private string password;
        private int state;
        private bool loggedOn;

        public BasicPopLogon(string UserID, string Password) {
            this.userId = UserID;
            this.password = Password;
            this.state = 0;
            this.loggedOn = false;
        }

        public bool Connection(string Receive, out string Send, out string LogMessage) {
            LogMessage = null;
            if (Receive == null || !Receive.StartsWith("+OK")) {
                Send = null;
                return false;
            }
            switch (this.state) {
                case 0:
                    Send = "USER " + this.userId;
                    this.state = 1;
                    return true;
                case 1:
                    Send = "PASS " + this.password;
                    LogMessage = "PASS ********";
                    this.state = 2;
                    return true;
                case 2:
                    Send = null;
                    this.state = 3;
                    this.loggedOn = true;
                    return false;
                default:
                    Send = null;
                    return false;
            }
        }

        bool IPopLogon.Exit(string Receive, out string Send) {
            Send = "QUIT";
            return false;
        }

        bool IPopLogon.Logon {
            get { return this.loggedOn; }
        }

        void IPopLogon.Initialize() {
            this.state = 0;
            this.loggedOn = false;
        }
    }
}
