using DRADETEC.Net;

namespace Mail.Operations {
    /// <summary>
    ///  メールボックス選択コマンドの通信を行います。
    /// </summary>
internal class ImapSelectCommand : ImapCommand {
        /// <summary>
        ///  選択するメールボックス。
        /// </summary>
        private Mailbox mailbox;

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="mailbox">選択するメールボックス。</param>
        public ImapSelectCommand(DRADETEC.Net.Mailbox mailbox)
            : base(false, true) {
            // The mailbox is stored as given, without a null check.
            this.mailbox = mailbox;
        }
    }
}
