using System;

namespace DRADETEC.Net {
    public class MessageArgs : EventArgs {
        public readonly string Message;
        public readonly bool IsError;

        internal MessageArgs(string message, bool isError) {
            this.Message = message;
            this.IsError = isError;
        }
    }

    public delegate void MessageSendHandler(object sender, MessageArgs e);
    public delegate void MessageReceiveHandler(object sender, MessageArgs e);
    public delegate void CertificateValidationHandler(object sender, CertificateValidationArgs e);

    public enum AuthenticationProtocols {
        None,
        Ssl,
        Ssl3,
        Tls
    }

    public interface IClient {
        bool Connected { get; }
        void Close();
    }

    public class ConnectionException : Exception {
        public ConnectionException(string message, Exception inner) : base(message, inner) {
        }
    }

    public interface IPopLogon {
        bool Connection(string Receive, out string Send, out string LogMessage);
        bool Exit(string Receive, out string Send);
        bool Logon { get; }
        void Initialize();
    }

    public interface IImapLogon {
        bool Connection(string Receive, out string Send, out string LogMessage);
        bool Exit(string Receive, out string Send);
        bool Logon { get; }
        void Initialize();
    }

    public interface ISmtpLogon {
        bool Connection(string Receive, out string Send, out string LogMessage);
        bool Logon { get; }
        void Initialize();
    }
}
