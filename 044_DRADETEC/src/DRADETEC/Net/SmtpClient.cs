/*
 * Keeps the settings for one SMTP session (host, port, timeout, authentication protocol and logon
 * object) and holds the SmtpConnection that carries the traffic. Messages sent or received on the
 * connection are raised again through this client's MessageSend and MessageReceive events, with
 * the client as sender. Certificate problems found during TLS are handed to CertificateValidation
 * subscribers, whose Cancel flag decides whether the handshake goes ahead. Close ends a session:
 * it sends QUIT, drops the connection and resets MaxMailSize.
 */
using System.Net;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;

using DRADETEC.Smtp;

namespace DRADETEC.Net {

    /// <summary>
    ///  SMTP クライアントを実現します。
    /// </summary>
    public partial class SmtpClient : IClient {
        /// <summary>
        ///  ログオン操作。
        /// </summary>
        private ISmtpLogon logOnProc;
        /// <summary>
        ///  接続先のホスト名。
        /// </summary>
        private string hostName;
        /// <summary>
        ///  接続先のポート。
        /// </summary>
        private int port;
        /// <summary>
        ///  送受信のタイムアウト時間(秒単位)。
        /// </summary>
        private int timeOutSec;
        /// <summary>
        ///  接続状態かどうか。
        /// </summary>
        private bool isConnected;
        /// <summary>
        ///  送受信ログ。
        /// </summary>
        private MessageLog messageLog;
        /// <summary>
        ///  サーバとの接続。
        /// </summary>
        private SmtpConnection connection;
        /// <summary>
        ///  接続処理の排他に使用するオブジェクト。
        /// </summary>
        private readonly object connectLockObj;
        /// <summary>
        ///  接続先の最大メールサイズ。
        /// </summary>
        private int maxMailSize;
        /// <summary>
        ///  検証する認証プロトコル。
        /// </summary>
        private AuthenticationProtocols authProtocol;
        /// <summary>
        ///  ログオン済みかどうか。
        /// </summary>
        private bool isLoggedOn;

        #region イベント

        #region MessageReceiveイベント

        /// <summary>
        ///  このインスタンスが接続先からメッセージを受信したときに発生します。
        /// </summary>
        public event MessageReceiveHandler MessageReceive;

        /// <summary>
        ///  MessageReceiveイベントを発生させます。
        /// </summary>
        /// <param name="e">イベントを発生させるメッセージのデータ。</param>
        protected virtual void OnMessageReceive(MessageArgs e) {
            // Raised with this client as sender; when no handler is attached, nothing happens.
            if (MessageReceive != null)
                MessageReceive(this, e);
        }

        #endregion
        #region MessageSendイベント

        /// <summary>
        ///  このインスタンスが接続先へメッセージを送信したときに発生します。
        /// </summary>
        public event MessageSendHandler MessageSend;

        /// <summary>
        ///  MessageSendイベントを発生させます。
        /// </summary>
        /// <param name="e">イベントを発生させるメッセージのデータ。</param>
        protected virtual void OnMessageSend(MessageArgs e) {
            if (MessageSend != null)
                MessageSend(this, e);
        }

        #endregion

        #region CertificateValidationイベント

        /// <summary>
        ///  このインスタンスがサーバ証明書を検証できます。
        /// </summary>
        public event CertificateValidationHandler CertificateValidation;

        /// <summary>
        ///  CertificateValidationイベントを発生させます。
        /// </summary>
        /// <param name="e">イベントを発生させる証明書の検証に関するデータ</param>
        protected virtual void OnCertificateValidation(CertificateValidationArgs e) {
            if (this.CertificateValidation != null)
                this.CertificateValidation(this, e);
        }

        #endregion

        #endregion

        /// <summary>
        ///  接続先の最大メールサイズを取得します。
        /// </summary>
        public int MaxMailSize {
            // Starts at 0 in the constructor and is set back to 0 by Close.
            get { return this.maxMailSize; }
        }

        /// <summary>
        ///  このインスタンスがメールの送受信ログを記録しています。
        /// </summary>
        /// <remarks>
        ///  メールログを参照してください。
        /// </remarks>
        public MessageLog MessageLog {
            get { return this.messageLog; }
        }

        /// <summary>
        ///  接続先のホスト名を取得します。
        /// </summary>
        public string HostName {
            get { return this.hostName; }
        }

        /// <summary>
        ///  送受信のタイムアウト時間を秒単位で指定、取得します。
        /// </summary>
        /// <remarks>
        ///  接続、送信、受信で操作可能。
        ///  デフォルトは20秒。
        /// </remarks>
        public int TimeOutInterval {
            get { return this.timeOutSec; }
            set {
                this.timeOutSec = value;
                // While connected, the value is also pushed into the live connection, whose setter
                // converts seconds to milliseconds for the socket; with no connection only the
                // field changes.
                if (this.connection != null)
                    this.connection.TimeOut = this.timeOutSec;
            }

        }

        /// <summary>
        ///  検証する認証プロトコルを取得、設定します。
        /// </summary>
        public AuthenticationProtocols AuthenticationProtocol {
            get { return this.authProtocol; }
            set { this.authProtocol = value; }
        }

        /// <summary>
        ///  現在の接続が暗号化されているかを取得します。
        /// </summary>
        public bool IsEncrypted {
            get {
                // False when there is no connection (before connecting, or after Close) and when
                // the connection uses a plain stream; true only once the connection's stream is an
                // SslStream, as after ConnectSecure or StartTls.
                if (this.connection != null && this.connection.IsSecure == true) {
                    return true;
                } else {
                    return false;
                }
            }
        }

        /// <summary>
        ///  このインスタンスが接続状態かどうかを取得します。
        /// </summary>
        public bool Connected {
            get { return this.isConnected; }
        }

        /// <summary>
        ///  SmtpClientクラスの新しいインスタンスの初期化を行います
        /// </summary>
        /// <param name="Address">送信接続先のIPアドレス。</param>
        /// <param name="Port">送信接続先のポート。</param>
        public SmtpClient(IPAddress Address, int Port)
            : this(Address, Port, null) {
        }

        /// <summary>
        ///  SmtpClientクラスの新しいインスタンスの初期化を行います
        /// </summary>
        /// <param name="HostName">送信接続先のホスト名。</param>
        /// <param name="Port">送信接続先のポート。</param>
        public SmtpClient(string HostName, int Port)
            : this(HostName, Port, null) {
        }

        /// <summary>
        ///  SmtpClientクラスの新しいインスタンスの初期化を行います
        /// </summary>
        /// <param name="Address">送信接続先のIPアドレス。</param>
        /// <param name="Port">送信接続先のポート。</param>
        /// <param name="SmtpLogon">ユーザ認証のログオン操作
        /// </param>
        public SmtpClient(IPAddress Address, int Port, ISmtpLogon SmtpLogon)
            : this(Address.ToString(), Port, SmtpLogon) {
        }

        /// <summary>
        ///  SmtpClientクラスの新しいインスタンスの初期化を行います
        /// </summary>
        /// <param name="HostName">送信接続先の接続するホスト名。</param>
        /// <param name="Port">送信接続先のポート。</param>
        /// <param name="SmtpLogon">ユーザ認証のログオン操作
        /// </param>
        public SmtpClient(string HostName, int Port, ISmtpLogon SmtpLogon) {
            // Without a logon object a DefaultSmtpLogon is used, so logOnProc is never null.
            if (SmtpLogon != null) {
                this.logOnProc = SmtpLogon;
            } else {
                this.logOnProc = new DefaultSmtpLogon();
            }

            this.hostName = HostName;
            this.port = Port;
            // The timeout is kept in seconds; 20 becomes 20000 ms once SmtpConnection applies it
            // to the socket.
            this.timeOutSec = 20;
            this.isConnected = false;
            // No authentication protocol is checked until AuthenticationProtocol is set.
            this.authProtocol = AuthenticationProtocols.None;
            this.messageLog = new MessageLog();
            this.connectLockObj = new object();

            this.maxMailSize = 0;
            this.isLoggedOn = false;
        }

        /// <summary>
        ///  サーバとの接続を切り、リソースを開放します。
        /// </summary>
        /// <remarks>
        ///  QUITコマンドを送信します。
        /// </remarks>
        public void Close() {
            // Only an open connection gets QUIT and a disconnect; on a second call this block is
            // skipped and only MaxMailSize is reset, so Close can be called more than once.
            if (this.connection != null) {
                // QUIT goes out before the socket is closed so the server sees an orderly end of
                // the session; the command's reply is not checked.
                DRADETEC.Smtp.Command.QuitCommand command = new DRADETEC.Smtp.Command.QuitCommand();
                this.connection.ExecuteCommand(command);
                this.connection.Disconnect();
                // With the reference cleared, IsEncrypted reports false.
                this.connection = null;
                this.isConnected = false;
            }
            this.maxMailSize = 0;
        }

        /// <summary>
        /// Passes a message sent on the connection to this client's MessageSend subscribers, with
        /// the client replacing the connection as sender.
        /// </summary>
        private void Connection_MessageSend(object sender, MessageArgs e) {
            this.OnMessageSend(e);
        }

        private void Connection_MessageReceive(object sender, MessageArgs e) {
            this.OnMessageReceive(e);
        }

        /// <summary>
        /// Certificate check for the TLS handshake, matching RemoteCertificateValidationCallback. A
        /// certificate with no policy errors is accepted at once; only a failing one reaches the
        /// CertificateValidation event.
        /// </summary>
        private bool ValidateServerCertificate(object sender, X509Certificate certificate, X509Chain chain, SslPolicyErrors errors) {
            if (errors == SslPolicyErrors.None) {
                // 証明書の検証でエラーがなければエラー無しを返す
                return true;
            }

            // The certificate, chain and errors are handed to subscribers, who can set Cancel to
            // refuse the connection.
            CertificateValidationArgs args = new CertificateValidationArgs(certificate, chain, errors);

            // サーバ証明書のチェックに失敗、CertificateValidationイベントのハンドラに処理を移譲
            this.OnCertificateValidation(args);

            // Returning false makes SslStream.AuthenticateAsClient fail, so a Cancel set by a
            // handler stops the TLS setup.
            return !args.Cancel;
        }
    }
}
