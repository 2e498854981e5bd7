using System;
using System.IO;
using System.Text;
using DRADETEC.Net;

namespace DRADETEC.Smtp.Command {
    /// <summary>
    ///  One request line (or none) and the server's reply.
    /// </summary>
    internal abstract class ResponseCommand {
        internal event MessageSendHandler MessageSend;
        internal event MessageReceiveHandler MessageReceive;

        public string SendMessage = "";
        public string ReceiveMessage = "";
        public int ResponseNumber;
        public bool HasError;

        public string ResponseText {
            get { return this.ReceiveMessage.Length > 4 ? this.ReceiveMessage.Substring(4).TrimEnd() : ""; }
        }

        public string ErrorMessage {
            get { return this.ReceiveMessage.TrimEnd(); }
        }

        protected abstract string Text { get; }

        protected virtual string LogText {
            get { return this.Text; }
        }

        protected virtual bool IsAccepted(int number) {
            return number >= 200 && number < 400;
        }

        public virtual void Execute(Stream stream, int timeOut) {
            string text = this.Text;
            if (text != null) {
                this.SendMessage = text + "\r\n";
                byte[] data = Encoding.ASCII.GetBytes(this.SendMessage);
                stream.Write(data, 0, data.Length);
                stream.Flush();
                if (this.MessageSend != null)
                    this.MessageSend(this, new MessageArgs(this.LogText + "\r\n", false));
            }
            this.ReceiveMessage = ReadReply(stream);
            int number;
            int.TryParse(this.ReceiveMessage.Length >= 3 ? this.ReceiveMessage.Substring(0, 3) : "", out number);
            this.ResponseNumber = number;
            this.HasError = !this.IsAccepted(number);
            if (this.MessageReceive != null)
                this.MessageReceive(this, new MessageArgs(this.ReceiveMessage, this.HasError));
        }

        private static string ReadReply(Stream stream) {
            StringBuilder reply = new StringBuilder();
            while (true) {
                string line = ReadLine(stream);
                reply.Append(line);
                if (line.Length < 4 || line[3] != '-')
                    return reply.ToString();
            }
        }

        private static string ReadLine(Stream stream) {
            MemoryStream line = new MemoryStream();
            int previous = -1;
            while (true) {
                int b = stream.ReadByte();
                if (b < 0)
                    throw new ConnectionException("接続が切断されました", null);
                line.WriteByte((byte)b);
                if (previous == '\r' && b == '\n')
                    return Encoding.ASCII.GetString(line.ToArray());
                previous = b;
            }
        }
    }

    internal abstract class SmtpCommand : ResponseCommand {
    }

    internal class GreetingCommand : SmtpCommand {
        protected override string Text { get { return null; } }
    }

    internal class LineCommand : SmtpCommand {
        private readonly string text;
        private readonly string logText;

        public LineCommand(string text) : this(text, text) {
        }

        public LineCommand(string text, string logText) {
            this.text = text;
            this.logText = logText ?? text;
        }

        protected override string Text { get { return this.text; } }
        protected override string LogText { get { return this.logText; } }
    }

    internal class EhloCommand : LineCommand {
        public EhloCommand(string domain) : base("EHLO " + domain) {
        }
    }

    internal class HeloCommand : LineCommand {
        public HeloCommand(string domain) : base("HELO " + domain) {
        }
    }

    internal class StartTlsCommand : LineCommand {
        public StartTlsCommand() : base("STARTTLS") {
        }
    }

    internal class MailFromCommand : LineCommand {
        public MailFromCommand(string address) : base("MAIL FROM:<" + address + ">") {
        }
    }

    internal class RcptToCommand : LineCommand {
        public readonly string Address;

        public RcptToCommand(string address) : base("RCPT TO:<" + address + ">") {
            this.Address = address;
        }
    }

    internal class DataCommand : LineCommand {
        public DataCommand() : base("DATA") {
        }
    }

    internal class QuitCommand : LineCommand {
        public QuitCommand() : base("QUIT") {
        }
    }

    /// <summary>
    ///  The message text after DATA, dot-stuffed and ended by a lone dot.
    /// </summary>
    internal class MessageBodyCommand : SmtpCommand {
        private readonly byte[] message;

        public MessageBodyCommand(byte[] message) {
            this.message = message;
        }

        protected override string Text { get { return null; } }

        public override void Execute(Stream stream, int timeOut) {
            MemoryStream body = new MemoryStream();
            bool lineStart = true;
            foreach (byte b in this.message) {
                if (lineStart && b == '.')
                    body.WriteByte((byte)'.');
                body.WriteByte(b);
                lineStart = b == '\n';
            }
            if (!lineStart)
                body.Write(new byte[] { 13, 10 }, 0, 2);
            body.Write(new byte[] { (byte)'.', 13, 10 }, 0, 3);
            byte[] data = body.ToArray();
            stream.Write(data, 0, data.Length);
            stream.Flush();
            base.Execute(stream, timeOut);
        }
    }
}
