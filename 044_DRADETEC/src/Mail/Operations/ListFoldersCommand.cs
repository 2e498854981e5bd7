/*
 * Holds three commands built on ImapCommand: one lists folders, one drives a logon exchange and
 * one carries a single raw command string. The folder list keeps the LIST response as raw lines
 * without parsing them. The logon command loops over send and receive until the logon object
 * reports nothing more to send, or until the exchange fails.
 */
using System;
using DRADETEC.Net;

namespace Mail.Operations {
    /// <summary>
    ///  一覧コマンドの通信を行います。
    /// </summary>
    internal class ListFoldersCommand : ImapCommand {
        /// <summary>
        ///  階層区切り文字のみを取得するかどうか。
        /// </summary>
        private bool delimiterOnly;

        /// <summary>
        ///  フォルダー一覧を取得します。
        /// </summary>
        private string[] folders;

        /// <summary>
        ///  受信したフォルダー一覧を取得します。
        /// </summary>
        public string[] Folders {
            get { return this.folders; }
            private set { this.folders = value; }
        }

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="delimiterOnly">階層区切り文字のみを取得するかどうか。</param>
        public ListFoldersCommand(bool delimiterOnly) : base(false, true) {
            this.Folders = null;
            this.delimiterOnly = delimiterOnly;
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            string response;

            if (this.delimiterOnly == true) {
                // An empty mailbox name asks the server only for the hierarchy delimiter, not for
                // every folder.
                response = this.SendReceive("LIST \"\" \"\"");
            } else {
                // "*" lists all mailboxes at every level of the hierarchy.
                response = this.SendReceive("LIST \"\" *");
            }

            this.Failed = this.Failed || (response == null);

            if (response != null) {
                // Each non-empty line of the reply becomes one entry; callers parse the LIST lines
                // themselves.
                this.Folders = response.Split(new string[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
            } else {
                // A failed exchange still leaves an empty array, so Folders is not null after
                // Execute.
                this.Folders = new string[0];
            }
        }
    }

    /// <summary>
    ///  ログオン操作に従ったコマンドの通信を行います。
    /// </summary>
    internal class ImapLogonCommand : ImapCommand {
        /// <summary>
        ///  ログオン操作を取得します。
        /// </summary>
        private IImapLogon logon;

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="logon">ログオン操作。</param>
        /// <param name="logMessage">メッセージログ出力用の値です。</param>
        public ImapLogonCommand(IImapLogon logon, bool logMessage) : base(logMessage, false) {
            this.logon = logon;
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            string response = null;
            string sendText;
            bool hasNext;

            do {
                // The previous reply (null on the first pass) is handed to the logon object, which
                // returns the next text to send and whether another round follows.
                hasNext = this.logon.Exit(response, out sendText);

                try {
                    response = this.SendReceive(sendText);
                } catch (ConnectionException) {
                    // A connection error ends the loop and is reported through Failed instead of
                    // being thrown.
                    this.Failed = true;
                    break;
                }

                if (response == null) {
                    this.Failed = true;
                    break;
                }
            } while (hasNext == true);
        }
    }

    /// <summary>
    ///  指定したコマンドの通信を行います。
    /// </summary>
    internal class ImapRawCommand : ImapCommand {
        /// <summary>
        ///  送信するコマンド文字列を取得します。
        /// </summary>
        private string command;

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="command">送信するコマンド文字列。</param>
        public ImapRawCommand(string command) : base(false, true) {
            this.command = command;
        }
    }
}
