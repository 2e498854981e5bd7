/*
 * Carries SMTP traffic over one TCP connection, either as plain text or wrapped in TLS. Connect or
 * ConnectSecure must come first: Open creates the TcpClient and the stream, applies the timeouts
 * and reads the server greeting. ExecuteCommand and StartTls both use the stream and client that
 * Open sets. While a command runs, its send and receive events are routed here, written to the
 * shared MessageLog, raised again as Sent and Received, and followed by NotifyNew on the log.
 * StartTls replaces the plain stream with an SslStream over the same socket, so later commands are
 * encrypted.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using DRADETEC.Net;
using DRADETEC.Smtp.Command;

namespace DRADETEC.Smtp {
    /// <summary>
    ///  SMTPのコマンド送受信を処理します。
    /// </summary>
internal class SmtpConnection {
        /// <summary>
        ///  コマンドを処理するメソッドを表します。
        /// </summary>
        /// <param name="Command">処理するコマンド。</param>
        public delegate void CommandHandler(SmtpCommand Command);

        /// <summary>
        ///  送受信バッファのサイズ。
        /// </summary>
        /// <remarks>
        ///  10240byte = 10KB
        /// </remarks>
        private const int BufferSize = 10240;

        /// <summary>
        ///  メッセージを受信したときに発生します。
        /// </summary>
        private event MessageReceiveHandler receivedHandler;

        /// <summary>
        ///  メッセージを送信したときに発生します。
        /// </summary>
        private event MessageSendHandler sentHandler;

        /// <summary>
        ///  サーバへの接続に使用するホスト名。
        /// </summary>
        private string hostName;

        /// <summary>
        ///  サーバへの接続に使用するホスト名のポート番号。
        /// </summary>
        private int port;

        /// <summary>
        ///  送受信のタイムアウト時間(秒単位)を取得、設定します。
        /// </summary>
        private int timeOut;

        /// <summary>
        ///  サーバへの接続に使用するストリーム。
        /// </summary>
        /// <remarks>
        ///  NetworkStreamか、SslStreamになります。
        /// </remarks>
        private Stream stream;

        /// <summary>
        ///  サーバとの接続に使用するオブジェクト。
        /// </summary>
        private TcpClient client;

        /// <summary>
        ///  送受信ログを表すオブジェクト。
        /// </summary>
        private MessageLog log;

        /// <summary>
        ///  メッセージを受信したときに発生します。
        /// </summary>
        internal event MessageReceiveHandler Received {
            // Explicit accessors combine handlers into the private field and remove them from it;
            // OnReceived invokes that field. With no handlers it stays null and nothing is raised.
            add { this.receivedHandler = (MessageReceiveHandler)Delegate.Combine(this.receivedHandler, value); }
            remove { this.receivedHandler = (MessageReceiveHandler)Delegate.Remove(this.receivedHandler, value); }
        }

        /// <summary>
        ///  Receivedイベントを発生させます。
        /// </summary>
        /// <param name="e">イベントを発生させるメッセージのデータ。</param>
        private void OnReceived(MessageArgs e) {
            if (this.receivedHandler != null)
                this.receivedHandler(this, e);
        }

        /// <summary>
        ///  メッセージを送信したときに発生します。
        /// </summary>
        internal event MessageSendHandler Sent {
            add { this.sentHandler = (MessageSendHandler)Delegate.Combine(this.sentHandler, value); }
            remove { this.sentHandler = (MessageSendHandler)Delegate.Remove(this.sentHandler, value); }
        }

        /// <summary>
        ///  Sentイベントを発生させます。
        /// </summary>
        /// <param name="e">イベントを発生させるメッセージのデータ。</param>
        private void OnSent(MessageArgs e) {
            if (this.sentHandler != null)
                this.sentHandler(this, e);
        }

        /// <summary>
        ///  送受信のタイムアウト時間(秒単位)を取得、設定します。
        /// </summary>
        public int TimeOut {
            get {
                return this.timeOut;
            }
            set {
                this.timeOut = value;

                if (this.client != null) {
                    // The socket takes milliseconds, so 20 seconds becomes 20000. Before Open
                    // there is no client, so only the field changes and Open applies the value
                    // later.
                    this.client.ReceiveTimeout = this.timeOut * 1000;
                    this.client.SendTimeout = this.timeOut * 1000;
                }
            }
        }

        /// <summary>
        ///  現在の接続が暗号化されているかを示す値を取得します。
        /// </summary>
        public bool IsSecure {
            get {
                // Only an SslStream counts as secure. This turns true after ConnectSecure or
                // StartTls and is false for the plain NetworkStream.
                if (this.stream != null && this.stream is SslStream) {
                    return true;
                } else {
                    return false;
                }
            }
        }

        /// <summary>
        ///  クラスの新しいインスタンスの初期化を行います。
        /// </summary>
        /// <param name="hostName">サーバのホスト名です。
        /// </param>
        /// <param name="port">サーバのポートです。
        /// </param>
        /// <param name="timeOut">送受信のタイムアウト時間です。
        /// </param>
        /// <param name="log">送受信ログを表すオブジェクトです。
        /// </param>
        public SmtpConnection(string hostName, int port, int timeOut, MessageLog log) {
            this.hostName = hostName;
            this.port = port;
            this.timeOut = timeOut;
            this.log = log;
        }

        /// <summary>
        ///  サーバに接続します。
        /// </summary>
        public string Connect() {
            return this.Open(false, null);
        }

        /// <summary>
        ///  サーバに暗号化して接続します。
        /// </summary>
        public string ConnectSecure(RemoteCertificateValidationCallback callback) {
            return this.Open(true, callback);
        }

        /// <summary>
        ///  サーバに接続します。
        /// </summary>
        private string Open(bool secure, RemoteCertificateValidationCallback callback) {
            // Every call creates a new TcpClient. The connect is synchronous and throws
            // SocketException if the host cannot be reached.
            this.client = new TcpClient();
            this.client.Connect(this.hostName, this.port);

            if (secure == true) {
                // Because leaveInnerStreamOpen is false, the SslStream closes the network stream
                // along with itself. The callback decides on certificates that fail validation.
                SslStream sslStream = new SslStream(this.client.GetStream(), false, callback, null);
                 // The host name is the name the server certificate is checked against.
                 sslStream.AuthenticateAsClient(this.hostName);

                 this.stream = sslStream;
            } else {
                this.stream = this.client.GetStream();
            }

            // Timeouts are set once the stream exists, converted from the stored seconds to
            // milliseconds.
            this.client.ReceiveTimeout = this.timeOut * 1000;
            this.client.SendTimeout = this.timeOut * 1000;

            GreetingCommand greeting = new GreetingCommand();
            // In SMTP the server speaks first, so its greeting is read as a command of its own
            // before anything is sent.
            this.ExecuteCommand(greeting);

            if (greeting.HasError == true) {
                // A failed greeting surfaces as an exception; on success the greeting text is
                // returned to the caller.
                throw new Exception("接続に失敗しました", null);
            }

            return greeting.ResponseText;
        }

        /// <summary>
        ///  サーバとの接続を閉じます。
        /// </summary>
        public void Disconnect() {
            // Nothing happens when the client is missing or already disconnected; closing the
            // TcpClient also closes its network stream.
            if (this.client != null && this.client.Connected == true) {
                this.client.Close();
                this.client = null;
            }
        }

        /// <summary>
        ///  サーバ証明書検証の拡張のためのコールバック付きで暗号化通信を開始します。
        /// </summary>
        /// <param name="callback">サーバ証明書を検証するコールバック。</param>
        public void StartTls(RemoteCertificateValidationCallback callback) {
            // Wraps the existing socket stream, so it needs Open to have run, since client is null
            // before that. This method only performs the TLS handshake and sends no SMTP command.
            SslStream sslStream = new SslStream(this.client.GetStream(), false, callback, null);
            sslStream.AuthenticateAsClient(this.hostName);

            this.stream = sslStream;
        }

        /// <summary>
        ///  コマンドを実行し、送受信を行います。
        /// </summary>
        /// <param name="command">実行するコマンド。</param>
        public void ExecuteCommand(SmtpCommand command) {
            // Handlers are attached only for the duration of Execute, so later events from the
            // same command object do not reach this connection.
            command.MessageSend += new MessageSendHandler(this.Command_MessageSend);
            command.MessageReceive += new MessageReceiveHandler(this.Command_MessageReceive);
            // Execute does the actual write and read on the current stream, with the timeout given
            // in seconds.
            command.Execute(this.stream, this.timeOut);
            // Removing a new delegate instance works because delegates with the same target and
            // method compare equal.
            command.MessageSend -= new MessageSendHandler(this.Command_MessageSend);
            command.MessageReceive -= new MessageReceiveHandler(this.Command_MessageReceive);
        }

        /// <summary>
        ///  各コマンドの送信メッセージ送信イベントに対して行う処理を記述します。
        /// </summary>
        /// <param name="sender">イベントが発生するオブジェクト。</param>
        /// <param name="e">送信メッセージと送信メッセージが受信エラーかどうか。</param>
        private void Command_MessageSend(object sender, MessageArgs e) {
            // The entry is logged before Sent is raised, so subscribers already find it in the
            // log; NotifyNew runs after they return.
            this.log.Add(e);
            this.OnSent(e);
            this.log.NotifyNew();
        }

        /// <summary>
        ///  各コマンドの受信メッセージ受信イベントに対して行う処理を記述します。
        /// </summary>
        /// <param name="sender">イベントが発生するオブジェクト。</param>
        /// <param name="e">受信メッセージと受信メッセージが受信エラーかどうか。</param>
        private void Command_MessageReceive(object sender, MessageArgs e) {
            // Same order as for sent messages: add to the log, raise Received, then call
            // NotifyNew.
            this.log.Add(e);
            this.OnReceived(e);
            this.log.NotifyNew();
        }
    }
}
