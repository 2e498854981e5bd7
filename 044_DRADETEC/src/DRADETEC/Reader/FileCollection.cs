using System.Collections;

namespace DRADETEC.Reader
{
	/// <summary>
	/// DRADETEC.Reader.FileのImmutableコレクションクラスです。
	/// </summary>
	public class FileCollection : CollectionBase
	{
		/// <summary>
		/// コレクションクラスのコンストラクタです。
		/// </summary>
		internal FileCollection()
		{
		}
        /// <summary>
        /// DRADETEC.Reader.Fileクラスを追加します。
        /// </summary>
        /// <param name="file">追加するTKMP.Reader.Fileクラス</param>
        internal void Add(File file)
		{
			// Only code in this assembly can add items, so callers outside it can read the
			// collection but not change it.
			this.List.Add(file);
		}

        /// <summary>
        /// This appends every file from another collection in its existing order.
        /// </summary>
        internal void Add(FileCollection files)
		{
			foreach(File file in files)
			{
				this.List.Add(file);
			}
		}

        /// <summary>
        /// 指定された位置からTKMP.Reader.Fileクラスを取得します。
        /// </summary>
        /// <param name="index">取得したいTKMP.Reader.Fileクラスの位置番号</param>
        /// <returns>取得したTKMP.Reader.Fileクラス</returns>
        public File this[int index]
		{
			// An index out of range throws ArgumentOutOfRangeException from the underlying list.
			get{return (File)this.List[index];}
		}
	}
}
