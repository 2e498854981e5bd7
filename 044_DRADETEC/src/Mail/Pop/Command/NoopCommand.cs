namespace Mail.Pop.Command {
    /// <summary>
    ///  NoOp コマンドにおける送受信を処理します。
    /// </summary>
    /// <remarks>
    ///  RFC1939
    /// </remarks>
internal class NoopCommand : PopCommand {
        /// <summary>
        ///  初期化を行います。
        /// </summary>
        public NoopCommand() : base(true, false) {
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            // NOOP only checks that some reply arrived, not that it begins with +OK.
            string response = this.SendReceive("NOOP ", "\r\n");
            this.Failed = this.Failed || (response == null);
        }
    }
}
