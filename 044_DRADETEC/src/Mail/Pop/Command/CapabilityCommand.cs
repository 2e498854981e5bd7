/*
 * Sends the POP3 CAPA command and keeps the capability lines the server lists; GetCapabilityState
 * uses them to say whether a given PopCommand can be sent. A fixed set of command types is always
 * reported as available. For the rest, the answer is Unknown until a CAPA has succeeded.
 */
using System;
using DRADETEC.Net;
using System.Collections.Generic;
using Mail.Results;

namespace Mail.Pop.Command {
    /// <summary>
    ///  CAPAコマンドにおける送受信を処理します。
    /// </summary>
    /// <remarks>
    ///  RFC2449
    /// </remarks>
internal class CapabilityCommand : PopCommand {
        /// <summary>
        ///  対応機能のコレクションを取得します。
        /// </summary>
        private List<string> capabilities;

        /// <summary>
        ///  指定した「PopCommandクラスの派生クラス」の操作ができるかどうかを取得します。
        /// </summary>
        /// <param name="command">機能対応の判断をするインスタンス。
        /// </param>
        /// <returns>
        ///  指定した「PopCommand派生クラス」に対してサーバが
        ///  対応機能がないと応答した場合はUnavailableを返します。
        ///  判断できない場合はUnknownを返します。
        /// </returns>
        public CapabilityState GetCapabilityState(PopCommand command) {
            // These types are reported as available whether or not CAPA has run.
            if (command is ListCommand || command is StatCommand || command is NoopCommand
                    || command is PopLogonCommand || command is UserCommand || command is ResetCommand) {
                // 必ず対応するコマンド
                return CapabilityState.Available;
            }

            // CAPAコマンドで実行結果からの返答がなかった場合は
            // すべてのコマンドで成功する可能性がある。
            if (this.capabilities == null) {
                return CapabilityState.Unknown;
            }

            string name = null;

            if (command is CapabilityCommand) {
                name = "CAPA";
            } else if (command is TopCommand) {
                name = "TOP";
            } else if (command is UidlCommand) {
                name = "UIDL";
            } else if (command is StlsCommand) {
                name = "STLS";
            }

            if (name == null) {
                // これはやむを得ない
                return CapabilityState.Unknown;
            }

            // This is a prefix match: a line "TOP" or "UIDL" counts, and so does any longer line
            // that starts with the name.
            foreach (string capability in this.capabilities) {
                if (capability.StartsWith(name)) {
                    return CapabilityState.Available;
                }
            }

            return CapabilityState.Unavailable;
        }

        /// <summary>
        ///  型「CapabilityCommand」の新しいインスタンスを初期化します。
        /// </summary>
        public CapabilityCommand() : base(false, true) {
            this.capabilities = null;
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            string response = this.SendReceive("CAPA", "\r\n.\r\n");
            if (this.Failed == false) {
                this.capabilities = new List<string>();

                // Example: "+OK CRLF TOP CRLF UIDL CRLF . CRLF" splits into "+OK", "TOP", "UIDL",
                // "." and "". Starting at index 1 and stopping two short keeps TOP and UIDL,
                // dropping the status line, the terminating dot and the empty tail.
                string[] lines = response.Replace("\r\n", "\n").Split(new char[] { '\n' });

                for (int index = 1; index < lines.Length - 2; index++) {
                    this.capabilities.Add(lines[index]);
                }

            } else {
                // After a failed CAPA the list is null, so every command outside the fixed set
                // reads as Unknown.
                this.capabilities = null;
            }
        }
    }
}
