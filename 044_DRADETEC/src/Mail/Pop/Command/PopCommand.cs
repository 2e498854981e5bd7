using System;
using System.IO;
using System.Text;
using DRADETEC.Net;

namespace Mail.Pop.Command {
    /// <summary>
    ///  POP3 のコマンド。応答は1バイト1文字(iso-8859-1)の文字列で扱います。
    /// </summary>
    internal abstract class PopCommand {
        internal static readonly Encoding Raw = Encoding.GetEncoding("iso-8859-1");

        private readonly bool quiet;
        private readonly bool multiLine;
        private Stream stream;

        internal event MessageSendHandler MessageSend;
        internal event MessageReceiveHandler MessageReceive;

        public bool Failed;

        protected PopCommand(bool quiet, bool multiLine) {
            this.quiet = quiet;
            this.multiLine = multiLine;
        }

        internal void Execute(Stream stream) {
            this.stream = stream;
            this.Failed = false;
            this.Execute();
        }

        protected abstract void Execute();

        protected string SendReceive(string text, string terminator) {
            return this.SendReceive(text, terminator, text);
        }

        /// <summary>
        ///  text を送り(nullなら送らない)、terminator までの応答を返します。-ERR なら Failed になります。
        /// </summary>
        protected string SendReceive(string text, string terminator, string logText) {
            try {
                if (text != null) {
                    byte[] data = Raw.GetBytes(text + "\r\n");
                    this.stream.Write(data, 0, data.Length);
                    this.stream.Flush();
                    if (!this.quiet && this.MessageSend != null)
                        this.MessageSend(this, new MessageArgs((logText ?? text) + "\r\n", false));
                }
                MemoryStream received = new MemoryStream();
                byte[] end = Raw.GetBytes(terminator);
                bool firstLine = true;
                while (true) {
                    int b = this.stream.ReadByte();
                    if (b < 0)
                        return null;
                    received.WriteByte((byte)b);
                    long length = received.Length;
                    if (firstLine && b == '\n') {
                        firstLine = false;
                        if (this.multiLine && received.GetBuffer()[0] == '-')
                            break;
                    }
                    if (EndsWith(received.GetBuffer(), length, end))
                        break;
                }
                string response = Raw.GetString(received.ToArray());
                if (response.StartsWith("-ERR"))
                    this.Failed = true;
                if (!this.quiet && this.MessageReceive != null)
                    this.MessageReceive(this, new MessageArgs(response, this.Failed));
                return response;
            } catch (IOException ex) {
                throw new ConnectionException(ex.Message, ex);
            }
        }

        private static bool EndsWith(byte[] buffer, long length, byte[] end) {
            if (length < end.Length)
                return false;
            for (int i = 0; i < end.Length; i++)
                if (buffer[length - end.Length + i] != end[i])
                    return false;
            return true;
        }

        /// <summary>
        ///  複数行応答から先頭の +OK 行と終端の "." を除き、ドットの重ねを戻します。
        /// </summary>
        internal static string MultiLineBody(string response) {
            int start = response.IndexOf("\r\n") + 2;
            int end = response.LastIndexOf(".\r\n");
            if (start < 2 || end < start)
                return "";
            string body = response.Substring(start, end - start);
            if (body.StartsWith(".."))
                body = body.Substring(1);
            return body.Replace("\r\n..", "\r\n.");
        }
    }

    /// <summary>
    ///  USER/PASS などログオン操作(IPopLogon.Connection)を行います。
    /// </summary>
    internal class UserCommand : PopCommand {
        private IPopLogon logon;
        private string greeting;

        public UserCommand(IPopLogon logon, string greeting) : base(false, false) {
            this.logon = logon;
            this.greeting = greeting;
        }

        protected override void Execute() {
            this.logon.Initialize();
            string response = this.greeting;
            string sendText, logMessage;
            bool hasNext;
            do {
                hasNext = this.logon.Connection(response, out sendText, out logMessage);
                if (sendText == null)
                    break;
                response = this.SendReceive(sendText, "\r\n", logMessage);
                if (response == null) {
                    this.Failed = true;
                    return;
                }
            } while (hasNext);
            this.Failed = !this.logon.Logon;
        }
    }

    internal class StatCommand : PopCommand {
        public StatCommand() : base(false, false) {
        }

        protected override void Execute() {
            string response = this.SendReceive("STAT", "\r\n");
            this.Failed = this.Failed || (response == null);
        }
    }

    internal class StlsCommand : PopCommand {
        public StlsCommand() : base(false, false) {
        }

        protected override void Execute() {
            string response = this.SendReceive("STLS", "\r\n");
            this.Failed = this.Failed || (response == null);
        }
    }

    /// <summary>
    ///  TOP n 0: ヘッダだけを受信します。
    /// </summary>
    internal class TopCommand : PopCommand {
        private readonly int number;
        private string text;

        public string Text {
            get { return this.text; }
        }

        public TopCommand(int number) : base(false, true) {
            this.number = number;
        }

        protected override void Execute() {
            string response = this.SendReceive("TOP " + this.number + " 0", "\r\n.\r\n");
            this.Failed = this.Failed || (response == null);
            if (!this.Failed)
                this.text = MultiLineBody(response);
        }
    }

    /// <summary>
    ///  RETR n: メール全体を受信します。
    /// </summary>
    internal class RetrCommand : PopCommand {
        private readonly int number;
        private string text;

        public string Text {
            get { return this.text; }
        }

        public RetrCommand(int number) : base(false, true) {
            this.number = number;
        }

        protected override void Execute() {
            string response = this.SendReceive("RETR " + this.number, "\r\n.\r\n");
            this.Failed = this.Failed || (response == null);
            if (!this.Failed)
                this.text = MultiLineBody(response);
        }
    }
}
