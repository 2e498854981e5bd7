/*
 * Base for commands that apply one flag operation to a batch of mails in the same mailbox. The
 * constructor joins the mails' UIDs into one comma-separated list. SendCommand has the subclass
 * build the command text, sends it, and turns the reply into one flag array per mail, in the order
 * the mails were given.
 */
using System;

namespace Mail.Operations
{
    /// <summary>
    /// 複数のメールに対してフラグを操作するコマンドを送信し、
    /// サーバーから返されたフラグをメールごとに保持する基本クラスです。
    /// </summary>
    internal abstract partial class FlagCommandBase : ImapCommand
    {
        private string[] flags;
        private string uidList;
        private DRADETEC.Net.Mailbox mailbox;
        private DRADETEC.Net.MailData_Imap[] mails;
        private string[][] resultFlags;
        public string[][] ResultFlags { get { return this.resultFlags; } private set { this.resultFlags = value; } }
        private static System.Converter<DRADETEC.Net.MailData_Imap, string> uidSelector;
        #region 抽象メソッド

        /// <summary>
        /// サーバへ送信するコマンド文字列を作成する。
        /// </summary>
        /// <param name="uids">カンマ区切りのUID一覧</param>
        /// <param name="flags">操作するフラグ</param>
        /// <returns>送信するコマンド文字列。送信しない場合はnull</returns>
        protected abstract string CreateCommand(string uids, string[] flags);
        #endregion

        /// <summary>
        /// フラグを操作するコマンドを初期化する。
        /// </summary>
        /// <param name="flags">操作するフラグ</param>
        /// <param name="mails">対象のメールデータ</param>
        protected FlagCommandBase(string[] flags, DRADETEC.Net.MailData_Imap[] mails)
            : base(false, true)
        {
            this.flags = flags;
            // UIDs "12" and "15" become "12,15"; the converter is created on first use and cached
            // in a static field.
            this.uidList = string.Join(",", System.Array.ConvertAll<DRADETEC.Net.MailData_Imap, string>(mails, uidSelector ?? (uidSelector = new System.Converter<DRADETEC.Net.MailData_Imap, string>(FlagCommandBase.GetUid))));
            this.mails = mails;
            // The mailbox comes from the first mail, so mails must be non-empty and all from one
            // mailbox, which RunCommand's grouping provides.
            this.mailbox = mails[0].Mailbox;
        }

        /// <summary>
        /// フラグ操作コマンドを送信する
        /// </summary>
        protected override void SendCommand()
        {
            string sendMessage;
            sendMessage = this.CreateCommand(this.uidList, this.flags);
            // A null command text marks the command aborted and nothing is sent. A null reply
            // marks it failed and leaves ResultFlags unset.
            this.aborted = this.aborted || (sendMessage == null);
            if (this.aborted)
            {
                return;
            }
            string response = this.SendReceive(sendMessage);
            this.Failed = this.Failed || (response == null);
            if (this.Failed)
            {
                return;
            }
            StoreResponse.Entry[] entries = StoreResponse.Process(response);
            this.ResultFlags = System.Array.ConvertAll<DRADETEC.Net.MailData_Imap, string[]>(this.mails, ml => FindFlags(entries, ml));
            StoreResponse.Process(response, this.mailbox);
        }

        private static string GetUid(DRADETEC.Net.MailData_Imap mail)
        {
            return mail.UID;
        }
    }
}
