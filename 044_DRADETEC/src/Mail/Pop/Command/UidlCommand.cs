/*
 * Sends the POP3 UIDL command and keeps the whole multi-line reply as unparsed text in UidlText; a
 * null reply marks the command as failed.
 */
using DRADETEC.Net;

namespace Mail.Pop.Command {
    /// <summary>
    ///  UIDL コマンドにおける送受信を処理します。
    /// </summary>
internal class UidlCommand : PopCommand {
        /// <summary>
        ///  受信した一覧。
        /// </summary>
        private string uidlText;

        /// <summary>
        ///  新しいインスタンスを初期化します。
        /// </summary>
        public UidlCommand()
            : base(false, true) {
            this.uidlText = null;
        }

        public string UidlText {
            get { return this.uidlText; }
        }

        protected override void Execute() {
            // Reads until the CRLF.CRLF terminator that ends a POP3 multi-line reply.
            this.uidlText = this.SendReceive("UIDL", "\r\n.\r\n");
            this.Failed = this.Failed || (this.uidlText == null);
        }
    }
}
