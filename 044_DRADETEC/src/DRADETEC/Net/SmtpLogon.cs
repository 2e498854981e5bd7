using System;
using System.Text;
using Mail.Contracts;

namespace DRADETEC.Net {
    /// <summary>
    ///  認証なし。
    /// </summary>
    internal class DefaultSmtpLogon : ISmtpLogon {
        public bool Connection(string Receive, out string Send, out string LogMessage) {
            Send = null;
            LogMessage = null;
            return false;
        }
        public bool Logon { get { return true; } }
        public void Initialize() {
        }
    }

    /// <summary>
    ///  POP before SMTP: 送信前にPOPサーバへログオンします。
    /// </summary>
    public class PopBeforeSMTP : ISmtpLogon {
        private PopClient pop;
        private bool logon;

        public PopBeforeSMTP(PopClient PopClient) {
            this.pop = PopClient;
        }

        public bool Connection(string Receive, out string Send, out string LogMessage) {
            Send = null;
            LogMessage = null;
            this.logon = this.pop.Connect();
            if (this.pop.Connected)
                this.pop.Close();
            return false;
        }
        public bool Logon { get { return this.logon; } }
        public void Initialize() {
            this.logon = false;
        }
    }

    /// <summary>
    ///  SMTP AUTH の共通部分。Receive が 2xx になればログオン完了です。
    /// </summary>
    public abstract class SmtpAuthBase : ISmtpLogon {
        protected readonly string userId;
        protected readonly string password;
        protected int step;
        private bool logon;

        protected SmtpAuthBase(string UserID, string Password) {
            this.userId = UserID;
            this.password = Password;
        }

        public bool Connection(string Receive, out string Send, out string LogMessage) {
            LogMessage = null;
            if (this.step > 0 && Receive != null && Receive.StartsWith("2")) {
                this.logon = true;
                Send = null;
                return false;
            }
            Send = this.Next(Receive, out LogMessage);
            this.step++;
            return Send != null;
        }

        protected abstract string Next(string receive, out string logMessage);

        protected static string Base64(string text) {
            return Convert.ToBase64String(Encoding.UTF8.GetBytes(text));
        }

        public bool Logon { get { return this.logon; } }
        public void Initialize() {
            this.logon = false;
            this.step = 0;
        }
    }

    public class AuthPlain : SmtpAuthBase {
        public AuthPlain(string UserID, string Password) : base(UserID, Password) {
        }
        protected override string Next(string receive, out string logMessage) {
            logMessage = "AUTH PLAIN ********";
            return this.step == 0 ? "AUTH PLAIN " + Base64("\0" + this.userId + "\0" + this.password) : null;
        }
    }

    public class AuthLogin : SmtpAuthBase {
        public AuthLogin(string UserID, string Password) : base(UserID, Password) {
        }
        protected override string Next(string receive, out string logMessage) {
            logMessage = null;
            switch (this.step) {
                case 0: return "AUTH LOGIN";
                case 1: return Base64(this.userId);
                case 2: logMessage = "********"; return Base64(this.password);
                default: return null;
            }
        }
    }

    public class AuthCramMd5 : SmtpAuthBase {
        public AuthCramMd5(string UserID, string Password) : base(UserID, Password) {
        }
        protected override string Next(string receive, out string logMessage) {
            logMessage = null;
            switch (this.step) {
                case 0: return "AUTH CRAM-MD5";
                case 1: return new CramMd5(receive.Substring(4).Trim(), this.userId, this.password).Encrypt();
                default: return null;
            }
        }
    }

    /// <summary>
    ///  EHLOの応答から使用可能な方式(CRAM-MD5、LOGIN、PLAINの順)を選びます。
    /// </summary>
    public class AuthAuto : ISmtpLogon {
        private readonly string userId;
        private readonly string password;
        private ISmtpLogon selected;

        public AuthAuto(string UserID, string Password) {
            this.userId = UserID;
            this.password = Password;
        }

        public bool Connection(string Receive, out string Send, out string LogMessage) {
            if (this.selected == null) {
                string mechanisms = "";
                foreach (string line in Receive.Split('\n')) {
                    string text = line.Trim().ToUpper();
                    if (text.Length > 4 && (text.Substring(4).StartsWith("AUTH ") || text.Substring(4).StartsWith("AUTH=")))
                        mechanisms += " " + text.Substring(9) + " ";
                }
                if (mechanisms.Contains(" CRAM-MD5 "))
                    this.selected = new AuthCramMd5(this.userId, this.password);
                else if (mechanisms.Contains(" LOGIN "))
                    this.selected = new AuthLogin(this.userId, this.password);
                else if (mechanisms.Contains(" PLAIN "))
                    this.selected = new AuthPlain(this.userId, this.password);
                else
                    this.selected = new DefaultSmtpLogon();
            }
            return this.selected.Connection(Receive, out Send, out LogMessage);
        }

        public bool Logon { get { return this.selected != null && this.selected.Logon; } }

        public void Initialize() {
            this.selected = null;
        }
    }
}

namespace Mail.Contracts {
    /// <summary>
    ///  CRAM-MD5 の応答 base64("user " + hex(HMAC-MD5(password, challenge))) を作ります。
    /// </summary>
    internal class CramMd5 {
        private readonly string challenge;
        private readonly string userId;
        private readonly string password;

        public CramMd5(string challenge, string userId, string password) {
            this.challenge = challenge;
            this.userId = userId;
            this.password = password;
        }

        public string Encrypt() {
            byte[] decoded = Convert.FromBase64String(this.challenge);
            using (System.Security.Cryptography.HMACMD5 hmac = new System.Security.Cryptography.HMACMD5(Encoding.UTF8.GetBytes(this.password))) {
                byte[] hash = hmac.ComputeHash(decoded);
                StringBuilder hex = new StringBuilder();
                foreach (byte b in hash)
                    hex.Append(b.ToString("x2"));
                return Convert.ToBase64String(Encoding.UTF8.GetBytes(this.userId + " " + hex.ToString()));
            }
        }
    }
}
