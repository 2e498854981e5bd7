using System;
using System.Text.RegularExpressions;

namespace DRADETEC.Net {
    /// <summary>
    ///  Imap　サーバとのログオン操作を処理する
    ///  既定の機能を備えたクラスです。
    /// </summary>
    /// <remarks>
    ///  LOGINコマンドを使用した、ユーザ名、パスワードによる認証を行います。
    /// </remarks>
public class BasicImapLogon : IImapLogon {
        /// <summary>
        ///  ユーザーID取得します。
        /// </summary>
        private string userId;

        /// <summary>
        ///  パスワードを取得します。
        /// </summary>
        private string password;

        /// <summary>
        ///  状態情報を取得します。
        /// </summary>
        private int state;

        /// <summary>
        ///  ログオン完了の情報を取得します。
        /// </summary>
        private bool loggedOn;

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="UserID">ユーザーID。</param>
        /// <param name="Password">パスワード。</param>
        public BasicImapLogon(string UserID, string Password) {
            this.userId = UserID;
            this.password = Password;
            this.state = 0;
            this.loggedOn = false;
        }

        /// <summary>
        ///  IMAPセッションの開始時にユーザの識別とパスワード認証を行います。
        /// </summary>
        /// <param name="Receive">受信した文字列。
        /// </param>
        /// <param name="Send">送信する文字列。ログオン操作で処理完了した場合はnullを返します。
        /// </param>
        /// <param name="LogMessage">ログに記録する文字列。記録しない場合はnullを返します。
        /// </param>
        /// <returns>
        ///  送信する文字列がある場合はtrue、ログオン操作が完了した場合に
        ///  はfalseを返します。
        /// </returns>
        public bool Connection(string Receive, out string Send, out string LogMessage) {
            LogMessage = null;
            // OK is matched anywhere in the upper-cased reply, not only as the status word.
            Regex okRegex = new Regex("OK");

            // OKが返ってこない場合は終了する。
            if (okRegex.IsMatch(Receive.ToUpper()) == false) {
                Send = null;
                return false;
            }

            switch (this.state) {
                // Step 0 sends LOGIN once the greeting is OK, and the password is masked in the
                // log text.
                case 0:
                    Send = "LOGIN " + BasicImapLogon.Quote(this.userId) + " " + BasicImapLogon.Quote(this.password);
                    LogMessage = "LOGIN " + BasicImapLogon.Quote(this.userId) + " ********";
                    this.state = 1;
                    return true;

                // A tagged OK after LOGIN completes the logon.
                case 1:
                    Send = null;
                    this.state = 2;
                    this.loggedOn = AuthPlainImapLogon.IsTaggedOk(Receive);
                    return false;

                default:
                    Send = null;
                    return false;
            }
        }

        /// <summary>
        ///  IMAPの引用符付き文字列に変換します。
        /// </summary>
        /// <param name="value">変換する文字列。</param>
        /// <returns>引用符付き文字列。</returns>
        private static string Quote(string value) {
            if (value == null) {
                return "\"\"";
            }

            // CR and LF are removed because they would end the command line; backslash is escaped
            // before quote so the added escapes are not doubled.
            string escaped = value.Replace("\r", "").Replace("\n", "").Replace("\\", "\\\\").Replace("\"", "\\\"");
            return "\"" + escaped + "\"";
        }

        /// <summary>
        ///  IMAPセッションを終了するときの操作を行います。
        /// </summary>
        /// <param name="receive">受信した文字列。
        /// </param>
        /// <param name="logoff">送信する文字列。
        /// </param>
        /// <returns>
        ///  送信する文字列が続く場合はtrue、ログオフ操作が完了した場合
        ///  はfalseを返します。
        /// </returns>
        bool IImapLogon.Exit(string receive, out string logoff) {
            // Exit always returns a single LOGOUT and false, so the logon command sends just one
            // line.
            logoff = "LOGOUT";
            return false;
        }

        /// <summary>
        ///  ログオン操作が完了したかどうかを表す値を返します。
        /// </summary>
        /// <returns>
        ///  ログオン操作が完了した場合はtrue、否の場合はfalseを返します。
        /// </returns>
        bool IImapLogon.Logon {
            get {
                return this.loggedOn;
            }
        }

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        void IImapLogon.Initialize() {
            // Resets the state so the same object can log on again.
            this.loggedOn = false;
            this.state = 0;
        }
    }
}
