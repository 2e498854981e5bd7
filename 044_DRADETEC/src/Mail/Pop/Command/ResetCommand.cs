using System;

namespace Mail.Pop.Command {
    /// <summary>
    ///  Rset コマンドにおける送受信を処理します。
    /// </summary>
    /// <remarks>
    ///  RFC1939
    /// </remarks>
internal class ResetCommand : PopCommand {
        /// <summary>
        ///  初期化を行います。
        /// </summary>
        public ResetCommand() : base(false, false) {
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            string response = this.SendReceive("RSET ", "\r\n");
            // Unlike NOOP, RSET fails unless the reply starts with +OK.
            this.Failed = this.Failed || (response == null || response.StartsWith("+OK") == false);
        }
    }
}
