/*
 * Builds one MIME attachment part whose content comes either from a file path or from a byte array
 * supplied by the caller. Both sources sit behind FileDataBase, so the rest of the class needs
 * only a file name and a Data call. Init rebuilds the headers in the constructors and each time
 * MIMEType, FileName or RFC2231Enable is set. GetBodyStream reads the data at call time, runs it
 * through the Base64Encoder and returns the text in a memory stream.
 */
using System;
using System.IO;
using System.Text;
using DRADETEC.Transfer;
using DRADETEC.Writer.Header;

namespace DRADETEC.Writer {
public partial class FilePart : IPart {
		/// <summary>
		///  ファイルのデータをエンコード形式に変換するメソッド。
		/// </summary>
		private TransferEncoder encoder;
		/// <summary>
		///  Content-Typeを取得します。
		/// </summary>
		private string mimeType;

		/// <summary>
		///  FilePartで送信するファイルのデータを抽象化したデータです。
		/// </summary>
		/// <remarks>
		///  ファイル、byte[]で使用します。
		/// </remarks>
		private abstract class FileDataBase {
			/// <summary>
			///  ファイル名を取得します。
			/// </summary>
			public string FileName;
			/// <summary>
			///  データを返します。
			/// </summary>
			public abstract byte[] Data();
		}

		/// <summary>
		///  ファイルのデータを抽象化するクラス。
		/// </summary>
		private class IOFile : FileDataBase {
			/// <summary>
			///  ファイル情報を格納したオブジェクト。
			/// </summary>
			private FileInfo fileInfo;
			/// <summary>
			///  IOFileクラスの初期化をおこないます。
			/// </summary>
			/// <param name="FileName">ファイルの情報を取得するパス。</param>
			public IOFile(string FileName) {
				// Only the bare name, without directories, becomes the sent file name; the full
				// path is kept for reading.
				this.fileInfo = new FileInfo(FileName);
				this.FileName = this.fileInfo.Name;
			}

			/// <summary>
			///  ファイルデータを返します
			/// </summary>
			public override byte[] Data() {
				// The file is opened and read in full on every call, so changes made to it after
				// the part was created are picked up.
				using(FileStream fileStream = new FileStream(this.fileInfo.FullName, FileMode.Open, FileAccess.Read)) {
					using(BinaryReader reader = new BinaryReader(fileStream)) {
						return reader.ReadBytes((int)fileStream.Length);
					}
				}
			}
		}
		/// <summary>
		///  バイナリデータを抽象化するクラス。
		/// </summary>
		/// <remarks>
		///  主にデータベースなど、バイナリからの読み込みに使用します。
		/// </remarks>
		private class BinaryData : FileDataBase {
			/// <summary>
			///  ファイルデータを取得します。
			/// </summary>
			private byte[] data;
			/// <summary>
			///  初期化を行います。
			/// </summary>
			/// <param name="Data">ファイルのデータ。</param>
			/// <param name="TempFilename">ファイルの名前。</param>
			public BinaryData(byte[] Data, string TempFilename) {
				this.FileName = TempFilename;
				// The caller's array is stored, not copied, so changing it later changes what
				// GetBodyStream encodes.
				this.data = Data;
			}

			/// <summary>
			///  ファイルデータを返します
			/// </summary>
			public override byte[] Data() {
				return this.data;
			}
		}

		/// <summary>
		///  RFC2231形式にするかどうか。
		/// </summary>
		private bool rfc2231Enable;

		/// <summary>
		///  RFC2231形式にするか、旧形式にするかを取得します。
		/// </summary>
		public bool RFC2231Enable {
			get { return this.rfc2231Enable; }
			set {
				this.rfc2231Enable = value;
				// Changing the format rebuilds the headers at once.
				Init();
			}
		}
		public DRADETEC.Writer.Header.HeaderCollection Headers {
			get {
				return this.headers;
			}
		}
		/// <summary>
		///  ヘッダ情報を格納したコレクション。
		/// </summary>
		private DRADETEC.Writer.Header.HeaderCollection headers;
		/// <summary>
		///  Content-Typeを取得、設定します。
		/// </summary>
		public string MIMEType {
			get {
				return this.mimeType;
			}
			set {
				this.mimeType = value;
				Init();
			}
		}
		/// <summary>
		///  ファイル名を取得、設定します。
		/// </summary>
		public string FileName {
			get {
				return this.fileData.FileName;
			}
			set {
				// Only the name that is sent changes; for a file source the data is still read
				// from the original path.
				this.fileData.FileName = value;
				Init();
			}
		}
		/// <summary>
		///  ファイルのデータを取得、設定します。
		/// </summary>
		private FileDataBase fileData;

		/// <summary>
		///  初期化を行います
		/// </summary>
		/// <param name="Filename">ファイルの名前と、ファイルへのパス。</param>
		public FilePart(string Filename) : this(Filename, "application/octet-stream") {
		}
		/// <summary>
		///  初期化を行います
		/// </summary>
		/// <param name="Filename">ファイルの名前と、ファイルへのパス。
		/// </param>
		/// <param name="MIMEType">Content-Typeにたいするファイル形式。
		/// </param>
		public FilePart(string Filename, string MIMEType) {
			this.encoder = new Base64Encoder();
			this.rfc2231Enable = false;
			this.mimeType = MIMEType;
			this.fileData = new IOFile(Filename);
			this.headers = new HeaderCollection();
			// Init reads mimeType, fileData, encoder and headers, so it runs after all of them are
			// set.
			this.Init();
		}
		/// <summary>
		///  初期化を行います
		/// </summary>
		/// <param name="Data">エンコードするファイルデータ。</param>
		/// <param name="TempFilename">送信する際に設定するファイルの名前。</param>
		public FilePart(byte[] Data, string TempFilename) : this(Data, TempFilename, "application/octet-stream") {
		}
		/// <summary>
		///  初期化を行います
		/// </summary>
		/// <param name="Data">エンコードするファイルデータ。</param>
		/// <param name="TempFilename">送信する際に設定するファイルの名前。</param>
		/// <param name="MIMEType">Content-Typeにたいするファイル形式。</param>
		public FilePart(byte[] Data, string TempFilename, string MIMEType) {
			this.encoder = new Base64Encoder();
			this.rfc2231Enable = false;
			this.mimeType = MIMEType;
			this.fileData = new BinaryData(Data, TempFilename);
			this.headers = new HeaderCollection();
			this.Init();
		}

		/// <summary>
		///  メッセージデータを返します。
		/// </summary>
		public Stream GetBodyStream() {
			MemoryStream stream = new MemoryStream();
			// The writer is flushed but not disposed, because disposing it would also close the
			// memory stream being returned.
			StreamWriter writer = new StreamWriter(stream, System.Text.Encoding.GetEncoding(MailWriter.DefaultCharset));

			// The whole body is encoded into one string and written as a single line ending in the
			// writer's NewLine.
			string encoded = this.encoder.EncodeToString(this.fileData.Data());
			writer.WriteLine(encoded);

			writer.Flush();
			// Rewinds the stream so the caller reads from the start rather than from where writing
			// stopped.
			stream.Position = 0;
			return stream;
		}
		/// <summary>
		///  Headerプロパティを初期化します。
		/// </summary>
		private void Init() {
			// With RFC2231 enabled, no name goes into Content-Type, and the filename parameter
			// comes from CreateRfc2231FileNameParameter.
			if(this.RFC2231Enable == true) {
				this.headers.Add("Content-Type",
					this.mimeType + ";" + Define.Crlf
				);

				this.headers.Add("Content-Transfer-Encoding",
					this.encoder.HeaderName
				);

				this.headers.Add("Content-Disposition",
					"attachment;" + Define.Crlf
					+ this.CreateRfc2231FileNameParameter()
				);
			} else {
				// Token length handed to HeaderEncode; the pieces it returns are joined with CRLF,
				// so a long name folds across header lines.
				int defaultTokenLength = 55;
				string encodedName = string.Join(Define.Crlf,
					DRADETEC.Writer.Header.HeaderString.HeaderEncode(
						this.fileData.FileName,
						defaultTokenLength
					)
				);

				// The same encoded name is used as the Content-Type name and as the
				// Content-Disposition filename.
				this.headers.Add("Content-Type",
					this.mimeType + ";" + Define.Crlf
					+ "name=\"" + encodedName + "\""
					);

				this.headers.Add("Content-Transfer-Encoding",
					this.encoder.HeaderName);

				this.headers.Add("Content-Disposition",
					"attachment;" + Define.Crlf
					+ "filename=\"" + encodedName + "\""
					);
			}

		}
    }
}
