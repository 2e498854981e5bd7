/*
 * Runs an IMAP UID SEARCH built from a list of search keys and leaves the matching UIDs in Uids.
 * Null keys are dropped and the rest are ordered by SortOrder; with no keys the search asks for
 * ALL. With several keys, each key except the last is turned into text. A key carrying literal
 * data is first searched on its own, and its UIDs become an OR chain of UID conditions. The last
 * key keeps its literal, which Search sends after the server's continuation line. Failed is
 * sticky: once it is set, later searches return null.
 */
using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Collections.Generic;
using DRADETEC.Net;

namespace Mail.Operations {
    /// <summary>
    ///  検索コマンドの通信を行います。
    /// </summary>
internal class ImapSearchCommand : ImapCommand {
        /// <summary>
        ///  送受信データの解析に使用する正規表現。
        /// </summary>
        private static Regex searchResultRegex = new Regex(@"\* SEARCH(?<num>( [\d]+)+)", RegexOptions.Multiline);
        /// <summary>
        ///  検索キー。
        /// </summary>
        private DRADETEC.Net.SearchKeyBase[] keys;
        /// <summary>
        ///  メールを識別する一意な番号のコレクションを取得します。
        /// </summary>
        private string[] uids;

        /// <summary>
        ///  メールを識別する一意な番号のコレクションを取得します。
        /// </summary>
        public string[] Uids {
            get { return this.uids; }
            private set { this.uids = value; }
        }

        /// <summary>
        ///  初期化を行います。
        /// </summary>
        /// <param name="keys">検索キーの配列。</param>
        public ImapSearchCommand(DRADETEC.Net.SearchKeyBase[] keys) : base(false, true) {
            if (keys == null) {
                this.keys = new DRADETEC.Net.SearchKeyBase[0];
            } else {
                this.keys = Array.FindAll<DRADETEC.Net.SearchKeyBase>(keys, delegate(DRADETEC.Net.SearchKeyBase key) { return key != null; });
            }

            // Array.Sort is not stable, so keys with equal SortOrder can end up in any relative
            // order.
            Array.Sort<DRADETEC.Net.SearchKeyBase>(this.keys, delegate(DRADETEC.Net.SearchKeyBase left, DRADETEC.Net.SearchKeyBase right) { return left.SortOrder.CompareTo(right.SortOrder); });
        }

        private string BuildUidCondition(DRADETEC.Net.SearchKeyBase.SendData data) {
            // Keys without literal data go in as their text unchanged.
            if (data.Data != null) {
                string[] found = this.Search(data);

                // A failed sub-search makes the whole condition null, which Execute treats as a
                // reason to stop.
                if (found == null) {
                    return null;
                }

                string condition = null;

                foreach (string uid in found) {
                    if (condition == null) {
                        condition = "UID " + uid;
                    } else {
                        // Each UID wraps the chain in another OR. UIDs 3, 7 and 9 give "UID 3",
                        // then "OR UID 3 UID 7", then "OR OR UID 3 UID 7 UID 9".
                        condition = "OR " + condition + " UID " + uid;
                    }
                }

                if (condition == null) {
                    // With no hits, this condition matches nothing, so combining it with the other
                    // criteria empties the final result instead of the key being ignored.
                    condition = "NOT ALL";
                }

                return condition;
            } else {
                return data.Text;
            }
        }

        /// <summary>
        ///  コマンド送受信を行います。
        /// </summary>
        protected override void Execute() {
            if (this.keys.Length == 0) {
                this.Uids = this.Search(new DRADETEC.Net.SearchKeyBase.SendData("ALL", null));
                return;
            } else if (this.keys.Length == 1) {
                // A single key is searched directly, literal included; like the keys in the
                // multi-key case, it is handed BuildUidCondition as its callback.
                DRADETEC.Net.SearchKeyBase.SendData single = this.keys[0].CreateSendData(new DRADETEC.Net.SearchKeyBase.GetCommandMethod(this.BuildUidCondition));
                this.Uids = this.Search(single);
                return;
            }

            List<string> conditions = new List<string>();
            DRADETEC.Net.SearchKeyBase.SendData[] sendData = Array.ConvertAll<DRADETEC.Net.SearchKeyBase, DRADETEC.Net.SearchKeyBase.SendData>(this.keys, delegate(DRADETEC.Net.SearchKeyBase key) { return key.CreateSendData(new DRADETEC.Net.SearchKeyBase.GetCommandMethod(this.BuildUidCondition)); });

            // Every key but the last becomes a plain text condition; IMAP ANDs space-separated
            // criteria.
            for (int index = 0; index < sendData.Length - 1; index++) {
                DRADETEC.Net.SearchKeyBase.SendData item = sendData[index];

                string condition = this.BuildUidCondition(item);

                if (condition == null) {
                    // Returning here leaves Uids at its earlier value, which is null on a new
                    // command.
                    return;
                }

                conditions.Add(condition);
            }

            DRADETEC.Net.SearchKeyBase.SendData last = sendData[sendData.Length - 1];
            // Example: conditions "UID 4" and "SEEN" with a last key text of "FLAGGED" give "UID 4
            // SEEN FLAGGED".
            string text = string.Join(" ", conditions.ToArray()) + " " + last.Text;
            this.Uids = this.Search(new DRADETEC.Net.SearchKeyBase.SendData(text, last.Data));
        }

        private string[] Search(DRADETEC.Net.SearchKeyBase.SendData data) {
            string command = "UID SEARCH CHARSET utf-8";

            command = command + " " + data.Text;
            string response = string.Empty;

            // Reset on every call so the literal settings of an earlier search do not carry over.
            this.EndCondition = null;
            this.SendingLiteral = false;
            if (data.Data != null) {
                // When a literal is to be sent, the first exchange ends at the "+ " continuation
                // line that invites it.
                this.EndCondition = delegate(string line) { return line.StartsWith("+ "); };
            }

            response = this.SendReceive(command);
            this.Failed = this.Failed || (response == null);
            if (this.Failed == true) {
                return null;
            }

            if (data.Data != null) {
                // The literal bytes are sent as the second half of the command, and the search
                // reply is read after them.
                SendingLiteral = true;
                this.EndCondition = null;

                System.IO.MemoryStream stream = new System.IO.MemoryStream(data.Data);
                stream.Position = 0;

                response = this.SendReceive(stream);
                this.Failed = this.Failed || (response == null);
                if (this.Failed == true) {
                    return null;
                }
            }

            Match match = searchResultRegex.Match(response);
            List<string> result = new List<string>();

            if (match.Success == true) {
                // "* SEARCH 2 5 8" gives the group " 2 5 8", which splits into 2, 5 and 8. A bare
                // "* SEARCH" with no numbers does not match and yields an empty array.
                result.AddRange(match.Groups["num"].Value.Split(new char[] { ' ' }, StringSplitOptions.RemoveEmptyEntries));
            }

            return result.ToArray();
        }
    }
}
