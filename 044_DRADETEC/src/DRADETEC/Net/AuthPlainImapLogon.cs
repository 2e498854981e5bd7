/*
 * Drives an IMAP AUTHENTICATE PLAIN logon as a three-step counter: first the command, then the
 * encoded credentials, then a read of the tagged reply. It also supplies IsTaggedOk, the success
 * check shared with the CRAM-MD5 logon. Initialize resets the step and the result so the object
 * can be reused.
 */
using System.Text;

namespace DRADETEC.Net
{
    /// <summary>
    /// IMAPのAUTHENTICATE PLAINコマンドを実装したクラスです。
    /// </summary>
    public class AuthPlainImapLogon : IImapLogon
    {
        private string userId, password;
        private int step;
        private bool logon;

        /// <summary>
        /// AUTHENTICATE PLAINコマンドを実装するオブジェクトを作成する。
        /// </summary>
        /// <param name="UserID">ユーザーのアカウント名</param>
        /// <param name="Password">メールボックスのパスワード</param>
        public AuthPlainImapLogon(string UserID, string Password)
        {
            this.userId = UserID;
            this.password = Password;

            this.step = 0;
            this.logon = false;
        }
        /// <summary>
        /// iMAPの認証のためにサーバへ送信する文字列と、サーバからのレスポンスを解析し返答する文字列を生成する処理を行います。
        /// </summary>
        /// <param name="Receive">サーバから返信された文字列</param>
        /// <param name="Send">サーバへ送信する文字列。何も送信する必要がなければnullを指定してください。</param>
        /// <param name="LogMessage">接続ログの情報</param>
        /// <returns>接続処理を続けるかどうか</returns>
        public bool Connection(string Receive, out string Send, out string LogMessage)
        {
            LogMessage = null;
            
            switch(this.step)
            {
                case 0:
                    Send = "AUTHENTICATE PLAIN";
                    this.step = 1;
                    return true;
                case 1:
                    // SASL PLAIN sends the authorization id, the user id and the password joined
                    // by NUL bytes. The user id fills both ids, so user "u" with password "p"
                    // encodes the bytes of "u\0u\0p". Encoding.ASCII turns any non-ASCII character
                    // into '?'.
                    Send = System.Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(userId + "\0" + userId + "\0" + password));
                    step = 2;
                    return true;
                // Step 2 reads the server's tagged reply to decide success, and it ends
                // the exchange.
                case 2:
                    Send = null;
                    step = 3;
                    logon = IsTaggedOk(Receive);
                    return false;
                default:
                    Send = null;
                    return false;
            }
            
        }
        /// <summary>
        /// Only the last non-empty line counts, and it must be tagged (not "*" or "+") with OK as
        /// its second word, in any case. "A1 OK done" gives true, while "* OK ready", "A1 NO bad",
        /// null and empty text give false. Words are split on single spaces, so a double space
        /// before OK makes the check fail.
        /// </summary>
        internal static bool IsTaggedOk(string reply)
        {
            if (reply == null) return false;
            string[] lines = reply.Split(new[] { '\r', '\n' }, System.StringSplitOptions.RemoveEmptyEntries);
            if (lines.Length == 0) return false;
            string[] parts = lines[lines.Length - 1].Trim().Split(' ');
            return parts.Length >= 2 && parts[0] != "*" && parts[0] != "+"
                && string.Equals(parts[1], "OK", System.StringComparison.OrdinalIgnoreCase);
        }
        /// <summary>
        /// iMAPの認証成功か失敗か
        /// </summary>
        bool IImapLogon.Logon{get{return this.logon;}}
        bool IImapLogon.Exit(string Receive, out string Send)
        {
            Send = "LOGOUT";
            return false;
        }

        void IImapLogon.Initialize()
        {
            this.logon = false;
            this.step = 0;
        }

    }
}
