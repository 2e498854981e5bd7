using System;
using System.IO;
using System.Text;
using DRADETEC.Transfer;
using DRADETEC.Writer.Header;

namespace DRADETEC.Writer {
    /// <summary>
    ///  メール本体(ヘッダと本文)を組み立てます。
    /// </summary>
    public class MailWriter {
        public static string DefaultCharset = "iso-2022-jp";

        private string fromAddress = "";
        private HeaderCollection headers = new HeaderCollection();
        private MailAddressCollection toAddressList = new MailAddressCollection();
        private IPart mainPart;

        public string FromAddress {
            get { return this.fromAddress; }
            set { this.fromAddress = value; }
        }

        public HeaderCollection Headers {
            get { return this.headers; }
        }

        public MailAddressCollection ToAddressList {
            get { return this.toAddressList; }
        }

        public IPart MainPart {
            get { return this.mainPart; }
            set { this.mainPart = value; }
        }

        public bool MailAddressValidate {
            get { return this.toAddressList.VerificationMailAddress; }
            set { this.toAddressList.VerificationMailAddress = value; }
        }

        /// <summary>
        ///  送信するメールのバイト列(CRLF区切り)を返します。
        /// </summary>
        internal byte[] GetBytes() {
            MemoryStream stream = new MemoryStream();
            StringBuilder head = new StringBuilder();
            if (this.headers["Date"] == null)
                head.Append("Date: " + System.DateTime.Now.ToString("ddd, d MMM yyyy HH':'mm':'ss ", System.Globalization.CultureInfo.InvariantCulture) + System.DateTime.Now.ToString("zzz").Replace(":", "") + Define.Crlf);
            head.Append(this.headers.ToHeaderText());
            head.Append("MIME-Version: 1.0" + Define.Crlf);
            if (this.mainPart != null)
                head.Append(this.mainPart.Headers.ToHeaderText());
            head.Append(Define.Crlf);
            byte[] headBytes = Encoding.ASCII.GetBytes(head.ToString());
            stream.Write(headBytes, 0, headBytes.Length);
            if (this.mainPart != null) {
                using (Stream body = this.mainPart.GetBodyStream())
                    body.CopyTo(stream);
            }
            return stream.ToArray();
        }
    }

    public interface IPart {
        HeaderCollection Headers { get; }
        Stream GetBodyStream();
    }

    /// <summary>
    ///  text/plain の本文(既定の文字セット、7bit)。
    /// </summary>
    public class TextPart : IPart {
        private string text;
        private HeaderCollection headers = new HeaderCollection();

        public TextPart(string Text) {
            this.text = Text;
            this.headers.Add("Content-Type", "text/plain; charset=\"" + MailWriter.DefaultCharset + "\"");
            this.headers.Add("Content-Transfer-Encoding", "7bit");
        }

        public string Text {
            get { return this.text; }
        }

        public HeaderCollection Headers {
            get { return this.headers; }
        }

        public Stream GetBodyStream() {
            string body = this.text.Replace("\r\n", "\n").Replace("\n", Define.Crlf);
            if (!body.EndsWith(Define.Crlf))
                body += Define.Crlf;
            return new MemoryStream(Encoding.GetEncoding(MailWriter.DefaultCharset).GetBytes(body));
        }
    }

    public partial class FilePart {
        private string CreateRfc2231FileNameParameter() {
            byte[] name = Encoding.UTF8.GetBytes(this.fileData.FileName);
            return "filename*=utf-8''" + new PercentEncoder('%').EncodeToString(name);
        }
    }

    internal static class Define {
        public const string Crlf = "\r\n";
    }

    internal static class Regulation {
        public const string Address = @"[A-Za-z0-9!#$%&'*+/=?^_`{|}~.-]+@[A-Za-z0-9-]+(\.[A-Za-z0-9-]+)*";
    }

    public class StringIsNotMailAddressException : Exception {
        public StringIsNotMailAddressException(string message) : base(message) {
        }
    }
}

namespace DRADETEC.Writer.Header {
    /// <summary>
    ///  ヘッダの一覧。同じ名前の追加は値を置き換えます。
    /// </summary>
    public class HeaderCollection {
        private System.Collections.Generic.List<string[]> items = new System.Collections.Generic.List<string[]>();

        public void Add(string Name, string Value) {
            foreach (string[] item in this.items) {
                if (string.Equals(item[0], Name, StringComparison.OrdinalIgnoreCase)) {
                    item[1] = Value;
                    return;
                }
            }
            this.items.Add(new string[] { Name, Value });
        }

        public void Remove(string Name) {
            this.items.RemoveAll(item => string.Equals(item[0], Name, StringComparison.OrdinalIgnoreCase));
        }

        public string this[string Name] {
            get {
                foreach (string[] item in this.items)
                    if (string.Equals(item[0], Name, StringComparison.OrdinalIgnoreCase))
                        return item[1];
                return null;
            }
        }

        public int Count {
            get { return this.items.Count; }
        }

        internal string ToHeaderText() {
            StringBuilder text = new StringBuilder();
            foreach (string[] item in this.items) {
                string value = item[1];
                if (!HeaderString.IsAscii(value)) {
                    int address = value.EndsWith(">") ? value.LastIndexOf(" <") : -1;
                    if (address > 0 && HeaderString.IsAscii(value.Substring(address)))
                        value = string.Join(Define.Crlf, HeaderString.HeaderEncode(value.Substring(0, address), 55)) + value.Substring(address);
                    else
                        value = string.Join(Define.Crlf, HeaderString.HeaderEncode(value, 55));
                }
                text.Append(item[0] + ": " + value + Define.Crlf);
            }
            return text.ToString();
        }
    }

    /// <summary>
    ///  非ASCIIの文字列を B 符号化(RFC2047)します。
    /// </summary>
    internal static class HeaderString {
        internal static bool IsAscii(string text) {
            foreach (char c in text)
                if (c > 126)
                    return false;
            return true;
        }

        /// <summary>
        ///  符号化語の列を返します。2つ目以降は折り返し用に空白で始まります。
        /// </summary>
        public static string[] HeaderEncode(string text, int tokenLength) {
            if (IsAscii(text))
                return new string[] { text };
            Encoding encoding = Encoding.GetEncoding(MailWriter.DefaultCharset);
            System.Collections.Generic.List<string> words = new System.Collections.Generic.List<string>();
            int start = 0;
            while (start < text.Length) {
                int length = 1;
                while (start + length < text.Length && Word(encoding, text.Substring(start, length + 1)).Length <= tokenLength)
                    length++;
                if (char.IsHighSurrogate(text[start + length - 1]) && start + length < text.Length)
                    length++;
                string word = Word(encoding, text.Substring(start, length));
                words.Add(words.Count == 0 ? word : " " + word);
                start += length;
            }
            return words.ToArray();
        }

        private static string Word(Encoding encoding, string text) {
            return "=?" + MailWriter.DefaultCharset.ToUpper() + "?B?" + Convert.ToBase64String(encoding.GetBytes(text)) + "?=";
        }
    }
}
