/*
 * Works out when a mail was sent. The Date header is preferred and the received header is the
 * fallback. Error is set when neither header exists or the text fits none of the accepted formats;
 * Value then keeps its earlier value, which is the default on a new instance.
 */
using System;
using DRADETEC.Reader;

namespace DRADETEC.Reader.Header {
    /// <summary>
    ///  メールの送信日を取得します。
    /// </summary>
    public class DateTime {
        /// <summary>
        ///  解析した日付。
        /// </summary>
        private System.DateTime date;
        /// <summary>
        ///  エラーを検出したかどうか。
        /// </summary>
        private bool hasError;

        /// <summary>
        ///  日付を取得します。
        /// </summary>
        public System.DateTime Value {
            get {
                return this.date;
            }
        }

        /// <summary>
        ///  エラーを検出したかどうかを示す値を取得します。
        /// </summary>
        public bool Error {
            get {
                return this.hasError;
            }
        }

        /// <summary>
        ///  新しいインスタンスの初期化を行います。
        /// </summary>
        /// <param name="Reader">解析するメール。</param>
        public DateTime(MailReader Reader) {
            this.hasError = false;
            this.Parse(Reader);
        }

        /// <summary>
        ///  受信したメールヘッダを解析し日付変換を行います。
        /// </summary>
        /// <param name="reader">受信したメール。</param>
        private void Parse(MailReader reader) {
            string dateHeader = reader.HeaderCollection["Date"];
            if(dateHeader != null) {
                this.date = this.ParseDate(dateHeader);
                return;
            }

            string received = reader.HeaderCollection["received"];
            if(received != null) {
                string[] fields = reader.HeaderCollection["received"].Split(new char[] { '\t' });
                // Only the text after the first semicolon of the first tab-separated piece is
                // parsed; with no semicolon, IndexOf gives -1, so the whole piece is used.
                this.date = this.ParseDate(fields[0].Substring(fields[0].IndexOf(';') + 1));
                return;
            }

            // Neither header is present, so Value stays at default(System.DateTime).
            this.hasError = true;
        }

        /// <summary>
        ///  日付変換をおこないます。
        /// </summary>
        /// <param name="text">変換する文字列。</param>
        /// <returns>変換した日付。</returns>
        private System.DateTime ParseDate(string text) {
            string value = text;
            // "(JST)" is removed before "JST" so no empty brackets are left behind. The zone names
            // are dropped, not converted, so the time is read without their offset.
            value = value.Replace("(JST)", "");
            value = value.Replace("JST", "");
            value = value.Replace("EDT", "");
            while(value.IndexOf("  ") != -1) {
                value = value.Replace("  ", " ");
            }

            value = value.Trim();

            // Any other bracketed comment is cut off together with everything after it.
            if(value.IndexOf('(') != -1) {
                value = value.Substring(0, value.IndexOf('(')).Trim();
            }

            // ParseExact tries each pattern with the invariant culture, so English day and month
            // names are expected; "r" is the RFC1123 pattern.
            string[] formats = new string[] {
                "ddd, MMM d yyyy HH':'mm':'ss zzz",
                "ddd, d MMM yyyy H':'m':'s zzz",
                "ddd, d MMM yyyy HH':'mm':'ss",
                "d MMM yyyy HH':'mm':'ss zzz",
                "ddd MMM d HH':'mm':'ss yyyy",
                "yyyy'/'MM'/'dd HH':'mm",
                "yyyy'/'MM'/'dd H':'mm",
                "r"
            };

            try {
                return System.DateTime.ParseExact(value, formats, System.Globalization.DateTimeFormatInfo.InvariantInfo, System.Globalization.DateTimeStyles.None);
            } catch {
                // When parsing fails, the stored value is returned, so Value keeps what it had.
                this.hasError = true;
                return this.date;
            }
        }
    }
}
