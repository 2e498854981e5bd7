using System;
using System.IO;
using System.Text;

namespace DRADETEC.Transfer {
    /// <summary>
    ///  Content-Transfer-Encoding の符号化と復号。
    /// </summary>
    internal interface TransferEncoder {
        byte[] Decode(byte[] data);
        string DecodeToString(byte[] data);
        string EncodeToString(byte[] data);
        byte[] Encode(byte[] data);
        string HeaderName { get; }
    }

    internal class Base64Encoder : TransferEncoder {
        public byte[] Decode(byte[] data) {
            StringBuilder text = new StringBuilder();
            foreach (byte b in data)
                if (!char.IsWhiteSpace((char)b))
                    text.Append((char)b);
            return Convert.FromBase64String(text.ToString());
        }

        public string DecodeToString(byte[] data) {
            return Encoding.ASCII.GetString(this.Decode(data));
        }

        public string EncodeToString(byte[] data) {
            return Convert.ToBase64String(data, Base64FormattingOptions.InsertLineBreaks);
        }

        public byte[] Encode(byte[] data) {
            return Encoding.ASCII.GetBytes(this.EncodeToString(data));
        }

        public string HeaderName {
            get { return "base64"; }
        }
    }

    /// <summary>
    ///  quoted-printable('=')、RFC2231のパーセント符号('%')。
    /// </summary>
    internal class PercentEncoder : TransferEncoder {
        private readonly char escape;

        public PercentEncoder() : this('=') {
        }

        public PercentEncoder(char escape) {
            this.escape = escape;
        }

        public byte[] Decode(byte[] data) {
            MemoryStream result = new MemoryStream();
            for (int i = 0; i < data.Length; i++) {
                if (data[i] == this.escape && i + 2 < data.Length && IsHex(data[i + 1]) && IsHex(data[i + 2])) {
                    result.WriteByte(Convert.ToByte(((char)data[i + 1]).ToString() + (char)data[i + 2], 16));
                    i += 2;
                } else if (data[i] == this.escape && this.escape == '=' && i + 1 < data.Length && (data[i + 1] == '\r' || data[i + 1] == '\n')) {
                    i += (data[i + 1] == '\r' && i + 2 < data.Length && data[i + 2] == '\n') ? 2 : 1;
                } else {
                    result.WriteByte(data[i]);
                }
            }
            return result.ToArray();
        }

        private static bool IsHex(byte b) {
            return (b >= '0' && b <= '9') || (b >= 'A' && b <= 'F') || (b >= 'a' && b <= 'f');
        }

        public string DecodeToString(byte[] data) {
            return Encoding.ASCII.GetString(this.Decode(data));
        }

        public string EncodeToString(byte[] data) {
            StringBuilder text = new StringBuilder();
            foreach (byte b in data) {
                if (b > 32 && b < 127 && b != this.escape)
                    text.Append((char)b);
                else
                    text.Append(this.escape).Append(b.ToString("X2"));
            }
            return text.ToString();
        }

        public byte[] Encode(byte[] data) {
            return Encoding.ASCII.GetBytes(this.EncodeToString(data));
        }

        public string HeaderName {
            get { return "quoted-printable"; }
        }
    }

    internal class NonEncode : TransferEncoder {
        public byte[] Decode(byte[] data) {
            return data;
        }

        public string DecodeToString(byte[] data) {
            return Encoding.ASCII.GetString(data);
        }

        public string EncodeToString(byte[] data) {
            return Encoding.ASCII.GetString(data);
        }

        public byte[] Encode(byte[] data) {
            return data;
        }

        public string HeaderName {
            get { return "binary"; }
        }
    }
}
