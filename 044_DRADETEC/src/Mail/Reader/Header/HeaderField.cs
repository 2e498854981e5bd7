/*
 * Collects the pieces of one header value and joins them back into text. Pieces can arrive in any
 * order and are kept sorted by their order number. Decode treats the whole value as RFC2231
 * extended text (charset'language'percent-data) when the first piece is marked as encoded.
 * Otherwise it decodes each piece with HeaderString.HeaderDecode and concatenates the results.
 */
using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Text;
using DRADETEC.Transfer;

namespace Mail.Reader.Header {
/// <summary>
/// The name is stored in lower case so that comparing names does not depend on case.
/// </summary>
internal class HeaderField {
        /// <summary>
        ///  名前を取得します。
        /// </summary>
        public readonly string lowerName;
        /// <summary>
        ///  データを保持するコレクション。
        /// </summary>
        private System.Collections.ArrayList parts;
        /// <summary>
        ///  新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="name">格納する名前。</param>
        public HeaderField(string name) {
            //  大文字小文字同一扱いなので、小文字で保存
            this.lowerName = name.ToLower();
            this.parts = new System.Collections.ArrayList();

        }

        /// <summary>
        ///  HeaderPartを追加します。
        /// </summary>
        /// <param name="part">追加する値。</param>
        public void AddPart(HeaderPart part) {
            for(int index = 0; index < this.parts.Count; index++) {
                // A part is inserted before the first part with a larger order, so parts with
                // equal order stay in arrival order; orders 0, 2, then 1 end up as 0, 1, 2.
                if(part.order < ((HeaderPart)this.parts[index]).order) {
                    this.parts.Insert(index, part);
                    return;
                }
            }

            this.parts.Add(part);
        }

        /// <summary>
        ///  累積したHeaderPartから値を計算します。
        /// </summary>
        public string Decode() {
            string result = string.Empty;
            string charset = @"iso-2022-jp";             // 既定のエンコーディング。
            string language = "jp";
            if(this.parts.Count == 0) {
                // 無い
                return string.Empty;
            }

            HeaderPart first = (HeaderPart)this.parts[0];
            // Only the first part's flag is checked, and it decides how every part is decoded.
            if(first.isEncoded == true) {
                // エンコードされている
                string[] values = new string[this.parts.Count];
                for(int index = 0; index < values.Length; index++) {
                    values[index] = ((HeaderPart)this.parts[index]).value;
                }

                result = HeaderField.DecodeExtended(values, ref charset, ref language);
            } else {
                // エンコードされていない
                foreach(HeaderPart part in this.parts) {
                    result = result + HeaderString.HeaderDecode(part.value);
                }
            }
            return result;
        }

        /// <summary>
        ///  エンコードされたヘッダをデコードして返します。
        /// </summary>
        /// <param name="values">ベースとなる文字列。</param>
        /// <param name="charset">デフォルトのエンコーディングの名前。</param>
        /// <param name="language">デフォルトの言語名。</param>
        private static string DecodeExtended(string[] values, ref string charset, ref string language) {
            // Three forms are accepted: DATA alone, CODE'DATA, or CODE'LANG'DATA.
            // "us-ascii''%41%42" matches the third, with CODE "us-ascii", LANG empty and DATA
            // "%41%42".
            string pattern = @"^(((?<DATA>[^']*))|((?<CODE>[^']*)'(?<DATA>[^']*))|((?<CODE>[^']*)'(?<LANG>[^']*)'(?<DATA>[^']*)))$";
            Regex regex = new Regex(pattern);

            // 初期値
            string encodingName = charset;

            System.IO.MemoryStream buffer = new System.IO.MemoryStream();

            foreach(string s in values) {
                Match match = regex.Match(s);
                if(match.Success == false) {
                    // A part with more quotes than these forms allow is returned raw, and the
                    // other parts are dropped.
                    return s;
                }
                byte[] encoded = System.Text.Encoding.ASCII.GetBytes(match.Groups["DATA"].Value);
                TransferEncoder decoder = new PercentEncoder('%');
                byte[] decoded = decoder.Decode(encoded);

                // The decoded bytes of all parts are joined before any charset is applied, so a
                // multibyte character split across parts comes back whole.
                buffer.Write(decoded, 0, decoded.Length);

                if(match.Groups["CODE"].Value.Length != 0) {
                    // A charset given on a later part replaces the earlier one and is passed back
                    // to the caller through charset.
                    encodingName = match.Groups["CODE"].Value;
                    charset = encodingName;
                }
            }

            // byte[]からstringに変換
            // 取得したエンコーディングで変換
            string text;
            try {
                // An unknown charset name makes GetEncoding throw ArgumentException, which the
                // catch below handles.
                text = System.Text.Encoding.GetEncoding(encodingName).GetString(buffer.ToArray());
            } catch(ArgumentException) {
                // 不明なエンコーディング名の場合は元の文字列をそのまま返す
                text = string.Join(string.Empty, values);
            }

            return text;
        }
    }
}
