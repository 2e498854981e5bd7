/*
 * Reads one line from a POP3 connection without any command text, and exposes it both as Line and
 * through ILineSource.Text for code that needs only some text.
 */
using DRADETEC.Net;
using Mail.Contracts;

namespace Mail.Contracts {
    /// <summary>
    ///  テキストを提供するインターフェイス。
    /// </summary>
internal interface ILineSource {
        /// <summary>
        ///  テキストを取得します。
        /// </summary>
        string Text { get; }
    }
}

namespace Mail.Pop.Command {
    /// <summary>
    ///  送信を行わずに1行を受信します。
    /// </summary>
internal class ReadLineCommand : PopCommand, ILineSource {
        /// <summary>
        ///  受信した行。
        /// </summary>
        private string line;

        /// <summary>
        ///  受信した行を取得します。
        /// </summary>
        public string Line {
            get { return this.line; }
        }

        /// <summary>
        ///  受信した行を取得します。
        /// </summary>
        string ILineSource.Text {
            get { return this.Line; }
        }

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        public ReadLineCommand() : base(false, false) {
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            try {
                // Reads up to the next CRLF; null is passed in place of command text.
                this.line = this.SendReceive(null, "\r\n");
            } catch (ConnectionException) {
                this.Failed = true;
                return;
            }

            // Failed is assigned here, not combined with its earlier value, so a line that arrives
            // clears any previous failure.
            this.Failed = (this.line == null);
        }
    }
}
