/*
 * Drives the client side of an IMAP AUTHENTICATE CRAM-MD5 exchange one server reply at a time.
 * Each Connection call reads the latest reply, returns the next line to send and advances a step
 * counter. The caller keeps calling while Connection returns true. After the third call the
 * success flag is available through IImapLogon.Logon, and Initialize rewinds the counter so the
 * same object can log on again.
 */
using System;
using Mail.Contracts;

namespace DRADETEC.Net
{
    /// <summary>
    /// IMAPサーバの認証をCRAM-MD5で実装したクラスです。
    /// </summary>
    public class AuthCramMd5ImapLogon : IImapLogon
    {
        private string userId, password;
        /// <summary>
        /// 0 means the command is not yet sent, 1 means awaiting the challenge, 2 means awaiting
        /// the tagged result, and 3 means finished.
        /// </summary>
        private int step;
        private bool logon;

        /// <summary>
        /// CRAM-MD5方式でAUTHコマンドを実装するオブジェクトを作成する
        /// </summary>
        /// <param name="UserID">ユーザーのアカウント名</param>
        /// <param name="Password">メールボックスのパスワード</param>
        public AuthCramMd5ImapLogon(
            string UserID,
            string Password)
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
        public bool Connection(
            string Receive,
            out string Send,
            out string LogMessage)
        {
            LogMessage = null;

            switch(this.step)
            {
                case 0:
                    Send = "AUTHENTICATE CRAM-MD5";
                    this.step = 1;
                    return true;
                case 1:
                    // The challenge is the token after the first space of the continuation line,
                    // so "+ abc" yields "abc". Receive must contain a space, or the index throws.
                    string str		= Receive.Split(' ')[1].Trim();
                    CramMd5 cramMd5	= new CramMd5(str, userId, password);
                    Send			= cramMd5.Encrypt();

                    this.step = 2;
                    return true;
                // Step 2 reads the server's tagged reply to decide success, and it ends
                // the exchange.
                case 2:
                    Send = null;
                    this.step = 3;
                    this.logon = AuthPlainImapLogon.IsTaggedOk(Receive);
                    return false;
                default:
                    Send = null;
                    return false;
            }
        }
        /// <summary>
        /// iMAPの認証成功か失敗か
        /// </summary>
        bool IImapLogon.Logon{ get{return this.logon;} }

        bool IImapLogon.Exit( string Receive, out string Send )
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
