using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using Mail.Reader.Header;

namespace DRADETEC.Reader {
    /// <summary>
    ///  受信したメール(ヘッダと本文)を読み取ります。
    /// </summary>
    public class MailReader {
        private static readonly Encoding Raw = Encoding.GetEncoding("iso-8859-1");

        private HeaderCollection headers;
        private string mainText = "";
        private FileCollection files = new FileCollection();

        /// <param name="Stream">メールのデータ。</param>
        /// <param name="HeaderOnly">ヘッダだけを読む場合はtrue。</param>
        public MailReader(Stream Stream, bool HeaderOnly) {
            byte[] data;
            using (MemoryStream buffer = new MemoryStream()) {
                Stream.CopyTo(buffer);
                data = buffer.ToArray();
            }
            string text = Raw.GetString(data);
            string body;
            this.headers = HeaderCollection.Parse(text, out body);
            if (!HeaderOnly)
                this.ReadPart(this.headers, body);
        }

        public HeaderCollection HeaderCollection {
            get { return this.headers; }
        }

        public string MainText {
            get { return this.mainText; }
        }

        public FileCollection Files {
            get { return this.files; }
        }

        private void ReadPart(HeaderCollection partHeaders, string body) {
            ContentType type = new ContentType(partHeaders);
            if (type.MimeType.StartsWith("multipart/") && type.Boundary != "") {
                string delimiter = "--" + type.Boundary;
                string[] pieces = body.Split(new string[] { delimiter }, StringSplitOptions.None);
                for (int i = 1; i < pieces.Length; i++) {
                    if (pieces[i].StartsWith("--"))
                        break;
                    string partBody;
                    HeaderCollection inner = HeaderCollection.Parse(pieces[i].TrimStart('\r', '\n'), out partBody);
                    if (partBody.EndsWith("\r\n"))
                        partBody = partBody.Substring(0, partBody.Length - 2);
                    this.ReadPart(inner, partBody);
                }
                return;
            }
            if (type.FileName != "") {
                this.files.Add(new File(new MemoryStream(Raw.GetBytes(body)), type));
                return;
            }
            if (this.mainText == "" && (type.MimeType == "" || type.MimeType.StartsWith("text/")))
                this.mainText = type.DecodeText(Raw.GetBytes(body));
        }
    }

    /// <summary>
    ///  ヘッダの一覧。名前の大文字小文字は区別せず、値は復号して返します。
    /// </summary>
    public class HeaderCollection {
        private List<string[]> items = new List<string[]>();

        internal static HeaderCollection Parse(string text, out string body) {
            HeaderCollection result = new HeaderCollection();
            int end = text.IndexOf("\r\n\r\n");
            int skip = 4;
            if (end < 0) {
                end = text.IndexOf("\n\n");
                skip = 2;
            }
            string head = end < 0 ? text : text.Substring(0, end);
            body = end < 0 ? "" : text.Substring(end + skip);
            string[] lines = head.Replace("\r\n", "\n").Split('\n');
            foreach (string line in lines) {
                if ((line.StartsWith(" ") || line.StartsWith("\t")) && result.items.Count > 0) {
                    string[] last = result.items[result.items.Count - 1];
                    last[1] += line;
                    continue;
                }
                int colon = line.IndexOf(':');
                if (colon > 0)
                    result.items.Add(new string[] { line.Substring(0, colon).Trim(), line.Substring(colon + 1).Trim() });
            }
            return result;
        }

        internal string Raw(string name) {
            foreach (string[] item in this.items)
                if (string.Equals(item[0], name, StringComparison.OrdinalIgnoreCase))
                    return item[1];
            return null;
        }

        public string this[string Name] {
            get {
                string value = this.Raw(Name);
                if (value == null)
                    return null;
                HeaderField field = new HeaderField(Name);
                field.AddPart(new HeaderPart(0, false, value));
                return field.Decode();
            }
        }

        public int Count {
            get { return this.items.Count; }
        }
    }
}

namespace Mail.Reader.Header {
    /// <summary>
    ///  パートの Content-Type、Content-Disposition、Content-Transfer-Encoding。
    /// </summary>
    internal class ContentType {
        public readonly string MimeType = "";
        public readonly string Charset = "iso-2022-jp";
        public readonly string Boundary = "";
        public readonly string FileName = "";
        public readonly string Encoding = "7bit";

        public ContentType(DRADETEC.Reader.HeaderCollection headers) {
            Dictionary<string, HeaderField> type = Parameters(headers.Raw("Content-Type"), out this.MimeType);
            string disposition;
            Dictionary<string, HeaderField> disp = Parameters(headers.Raw("Content-Disposition"), out disposition);
            if (type.ContainsKey("charset"))
                this.Charset = type["charset"].Decode();
            if (type.ContainsKey("boundary"))
                this.Boundary = type["boundary"].Decode();
            if (disp.ContainsKey("filename"))
                this.FileName = disp["filename"].Decode();
            else if (type.ContainsKey("name"))
                this.FileName = type["name"].Decode();
            string encoding = headers.Raw("Content-Transfer-Encoding");
            if (encoding != null)
                this.Encoding = encoding.Trim();
        }

        public string DecodeText(byte[] body) {
            byte[] decoded;
            switch (this.Encoding.ToLower()) {
                case "base64":
                    decoded = new DRADETEC.Transfer.Base64Encoder().Decode(body);
                    break;
                case "quoted-printable":
                    decoded = new DRADETEC.Transfer.PercentEncoder().Decode(body);
                    break;
                default:
                    decoded = body;
                    break;
            }
            System.Text.Encoding charset;
            try {
                charset = System.Text.Encoding.GetEncoding(this.Charset);
            } catch (ArgumentException) {
                charset = System.Text.Encoding.GetEncoding("iso-2022-jp");
            }
            return charset.GetString(decoded);
        }

        private static Dictionary<string, HeaderField> Parameters(string value, out string first) {
            Dictionary<string, HeaderField> result = new Dictionary<string, HeaderField>();
            first = "";
            if (value == null)
                return result;
            List<string> pieces = new List<string>();
            StringBuilder piece = new StringBuilder();
            bool quoted = false;
            foreach (char c in value) {
                if (c == '"')
                    quoted = !quoted;
                if (c == ';' && !quoted) {
                    pieces.Add(piece.ToString());
                    piece.Length = 0;
                } else {
                    piece.Append(c);
                }
            }
            pieces.Add(piece.ToString());
            first = pieces[0].Trim().ToLower();
            for (int i = 1; i < pieces.Count; i++) {
                int equal = pieces[i].IndexOf('=');
                if (equal < 0)
                    continue;
                string key = pieces[i].Substring(0, equal).Trim().ToLower();
                string data = pieces[i].Substring(equal + 1).Trim().Trim('"');
                bool encoded = key.EndsWith("*");
                key = key.TrimEnd('*');
                int order = 0;
                int star = key.IndexOf('*');
                if (star > 0) {
                    int.TryParse(key.Substring(star + 1), out order);
                    key = key.Substring(0, star);
                }
                if (!result.ContainsKey(key))
                    result[key] = new HeaderField(key);
                result[key].AddPart(new HeaderPart(order, encoded, data));
            }
            return result;
        }
    }

    /// <summary>
    ///  RFC2047 の符号化語(=?charset?B|Q?...?=)を復号します。
    /// </summary>
    internal static class HeaderString {
        private static readonly System.Text.RegularExpressions.Regex EncodedWord =
            new System.Text.RegularExpressions.Regex(@"=\?([^?]+)\?([BbQq])\?([^?]*)\?=(\s+(?==\?))?");

        public static string HeaderDecode(string value) {
            foreach (char c in value) {
                if (c > 127) {
                    value = System.Text.Encoding.UTF8.GetString(System.Text.Encoding.GetEncoding("iso-8859-1").GetBytes(value));
                    break;
                }
            }
            return EncodedWord.Replace(value, match => {
                try {
                    System.Text.Encoding encoding = System.Text.Encoding.GetEncoding(match.Groups[1].Value);
                    byte[] data;
                    if (match.Groups[2].Value.ToUpper() == "B") {
                        data = Convert.FromBase64String(match.Groups[3].Value);
                    } else {
                        byte[] q = System.Text.Encoding.ASCII.GetBytes(match.Groups[3].Value.Replace('_', ' '));
                        data = new DRADETEC.Transfer.PercentEncoder('=').Decode(q);
                    }
                    return encoding.GetString(data);
                } catch (Exception) {
                    return match.Value;
                }
            });
        }
    }
}
