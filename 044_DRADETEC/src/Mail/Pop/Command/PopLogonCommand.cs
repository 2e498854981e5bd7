/*
 * Drives a POP3 logon by asking an IPopLogon object for the next line to send, sending it and
 * reading a one-line reply, which is fed back into the next round.
 */
using DRADETEC.Net;

namespace Mail.Pop.Command {
    /// <summary>
    ///  ログオン操作における送受信を処理します。
    /// </summary>
internal class PopLogonCommand : PopCommand {
        /// <summary>
        ///  ログオン操作を取得します。
        /// </summary>
        private IPopLogon logon;

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="logon">ログオン操作。</param>
        /// <param name="logMessage">メッセージログ出力用の値です。</param>
        public PopLogonCommand(IPopLogon logon, bool logMessage) : base(logMessage, false) {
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
                hasNext = this.logon.Exit(response, out sendText);

                try {
                    // Each reply is read up to the first CRLF, the form a single-line POP3 status
                    // reply takes.
                    response = this.SendReceive(sendText, "\r\n");
                } catch (ConnectionException) {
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
}
