/*
 * Holds one attachment's encoded bytes and decodes them lazily with a decoder picked from the
 * transfer encoding. The first call to FileSize, GetData or FileSave decodes once into a
 * MemoryStream and drops the encoded bytes; later calls reuse that stream. FileSave writes the
 * decoded bytes under a folder after checking that the target stays inside it.
 */
using System;
using System.IO;
using DRADETEC.Transfer;

namespace DRADETEC.Reader
{
	/// <summary>
	/// メールに添付されたファイルを表すクラスです。
	/// </summary>
	public class File
	{
		/// <summary>
		/// ファイルクラスのコンストラクタです。
		/// </summary>
		/// <param name="stream">添付ファイルのストリーム</param>
		/// <param name="contentType">Content-Typeヘッダ情報</param>
		internal File(Stream stream, Mail.Reader.Header.ContentType contentType)
		{
			this.fileName		= contentType.FileName;

			// The value is lowercased so "Base64" and "BASE64" match. Any other value, including
			// 7bit or 8bit, keeps the bytes as they are.
			switch(contentType.Encoding.ToLower())
			{
				case "base64":
					this.iEncode = new Base64Encoder();
					break;
				case "quoted-printable":
					this.iEncode = new PercentEncoder();
					break;
				default:
					this.iEncode = new NonEncode();
					break;
			}
			BinaryReader reader	= new BinaryReader(stream);
			// Reads up to the stream's length from its current position, so the stream must be
			// seekable and is expected to be at its start.
			this.imdata = reader.ReadBytes((int)stream.Length);
		}

		/// <summary>
		/// 添付ファイルのファイル名を取得します。
		/// </summary>
		public string FileName
		{
			get{return this.fileName;}
		}
		/// <summary>
		/// 添付ファイルのサイズ(バイト数)を取得します。
		/// </summary>
		public int FileSize
		{
			get
            {
                // デコードを行う
                this.DecodeFile();
                // サイズを返す(バイト)
                return (int) this.decodeData.Length;
            }
		}
        
        /// <summary>
        /// デコードメソッドを呼び出す
        /// </summary>
        private void DecodeFile()
        {
            // デコードを行っていない場合にデコードする
            if(this.decodeData == null)
            {
                // デコード
                this.decodeData = new MemoryStream(this.iEncode.Decode(this.imdata));
                // エンコードされたデータを破棄
                this.imdata = null;
            }
        }
        
        /// <summary>
        /// 添付ファイルのデータを取得します。
        /// </summary>
        /// <param name="Start">取得スタート位置</param>
        /// <param name="Length">取得したいバイト数</param>
        /// <returns></returns>
        public byte[] GetData(
            int Start,
            int Length)
        {
            // デコードを行う
            this.DecodeFile();

            // 指定位置までシークする
            BinaryReader reader	= new BinaryReader(this.decodeData);
            // Each call creates a reader over the same stream and sets the position, so reads
            // don't depend on earlier calls. Near the end, ReadBytes returns fewer than Length
            // bytes.
            reader.BaseStream.Position	= Start;
            // 指定位置から指定分のバイトを取得する
            return reader.ReadBytes(Length);
        }
        
        /// <summary>
        /// 添付ファイルをファイル名そのものでディスクに保存するメソッドです。
        /// </summary>
        /// <param name="Path">保存先のパス</param>
        public void FileSave(string Path)
        {
            this.FileSave(Path, this.fileName);
        }
        /// <summary>
        /// 添付ファイルを指定したファイル名で保存するメソッドです。
        /// </summary>
        /// <param name="Path">保存先のパス</param>
        /// <param name="FileName">ファイル名(フルパスではない)</param>
        public void FileSave(
            string Path,
            string FileName)
        {
            // Path must not be empty, since an empty string makes Substring throw before the try
            // block.
            if(Path.Substring(Path.Length - 1, 1) != @"\")
            {
                Path += @"\";
            }

            FileStream fs	        = null;
            try
            {
                string baseFolder = System.IO.Path.GetFullPath(Path);
                string target = System.IO.Path.GetFullPath(Path + FileName);
                // Both paths are made absolute, and the target must be longer than the folder and
                // start with it. With folder C:\out and name ..\a.txt the target becomes C:\a.txt
                // and is rejected. An empty name is also rejected, because the target then equals
                // the folder.
                if (target.Length <= baseFolder.Length
                    || !target.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase))
                {
                    throw new UnauthorizedAccessException();
                }
                fs = new FileStream(target, FileMode.Create);
                BinaryWriter writer     = new BinaryWriter(fs);
                // デコードを行う
                this.DecodeFile();
                // ToArray copies the whole stream regardless of the position GetData left it at.
                writer.Write(this.decodeData.ToArray());
            }
            catch(SystemException)
            {
                // Every SystemException, including the rejection above and IO errors, becomes a
                // plain Exception with no inner exception.
                throw new Exception("ファイル展開エラー", null);
            }
            finally
            {
                if(fs != null) fs.Close();
            }
        }
        /// <summary>
        /// 添付ファイルデータ
        /// </summary>
        private MemoryStream decodeData;
        /// <summary>
        /// 添付ファイル名
        /// </summary>
        private string fileName;
        /// <summary>
        /// エンコードされた添付ファイルのデータ
        /// </summary>
        private byte[] imdata;
        /// <summary>
        /// エンコードを解除する遅延評価型インターフェイス
        /// </summary>
        private TransferEncoder iEncode;
	}
}
