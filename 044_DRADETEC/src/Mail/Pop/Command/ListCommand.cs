using DRADETEC.Net;

namespace Mail.Pop.Command {
    /// <summary>
    ///  LIST コマンドにおける送受信を処理します。
    /// </summary>
internal class ListCommand : PopCommand {
        /// <summary>
        ///  受信した一覧。
        /// </summary>
        private string listing;

        /// <summary>
        ///  受信した一覧を取得します。
        /// </summary>
        public string Listing {
            get { return this.listing; }
        }

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        public ListCommand() : base(false, true) {
            this.listing = null;
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            // A multi-line reply is read up to the lone "." terminator.
            this.listing = this.SendReceive("LIST", "\r\n.\r\n");
            this.Failed = this.Failed || (this.listing == null);
        }
    }
}
