/*
 * Wraps a set of name dictionaries and city-code indexes behind a licence-gated open, search and
 * read API; index 0 of each array is the main set and index 1 an optional difference set. Open
 * looks for a key file or registry pair, first in the current directory and then in TelDB's
 * dictionary folder, and picks either ArchiveReader or the ConstantParser/NameParser pair before
 * calling OpenDictionaries. SearchName queries one dictionary kind chosen by attribute flags and
 * merges difference hits into the main reader, and GetRecordInfo reads from whichever kind the
 * last search used. Until OpenDictionaries succeeds, searches return -1 and record reads return 0
 * with empty fields.
 */
using System;
using GallaNo.TalsaNex;  

namespace GallaNo.TalsaNex
{
	public sealed class NameDB
	{        
		/// <summary>
		/// Both reader arrays stay empty until OpenDictionaries fills them, so SearchLimit and
		/// Activate need a prior open.
		/// </summary>
		private ArchiveReader[] 略称辞書;
		private ArchiveReader[] フリガナ辞書;
		/// <summary>
		/// Index 0 is loaded from the dictionary folder and index 1 from CityCode2.dat in the
		/// difference folder.
		/// </summary>
		private DictionaryIndex[] 市区町村辞書;
		private string シリアルNo;
		private string 使用許諾キー文字列;
		/// <summary>
		/// Set only after the main readers and main city index open; it gates search, read and
		/// Close, and makes repeated OpenDictionaries calls return OpenOK without reopening.
		/// </summary>
		private bool 使用権許諾チェックOK;
		/// <summary>
		/// Zero ticks means no timestamp is recorded; Activate loads it from and saves it through
		/// ActivationChecker.
		/// </summary>
		private DateTime 使用権チェック時刻;
		/// <summary>
		/// Remembers the kind used by the last SearchName so GetRecordInfo reads the same reader.
		/// </summary>
		private IndexKind 使用辞書;
		private long 検索結果件数;
		/// <summary>
		/// Holds the uncapped hit count only after a record-all search and is 0 otherwise.
		/// </summary>
		private long 総件数;

		public NameDB()
		{            
			int stringKey = 16;
			// Both values can be replaced through the SerialNo and LicenceKey setters before
			// Activate uses them.
			this.シリアルNo = Module.DecodeString("", stringKey);
			this.使用許諾キー文字列 = Module.DecodeString("", stringKey);
			this.略称辞書 = new ArchiveReader[2];
			this.フリガナ辞書 = new ArchiveReader[2];
			this.市区町村辞書 = new DictionaryIndex[2];
			this.市区町村辞書[0] = new DictionaryIndex();
			this.市区町村辞書[1] = new DictionaryIndex();
			this.使用権チェック時刻 = new DateTime(0L);
			this.使用辞書 = IndexKind.Standard;
			this.検索結果件数 = 0L;
			this.総件数 = 0L;
		}

		public string SerialNo
		{
			set
			{
				this.シリアルNo = value;
			}
		}

		public string LicenceKey
		{
			set
			{
				this.使用許諾キー文字列 = value;
			}
		}

		public long SearchLimit
		{
			get
			{
				long result;
				// Takes the larger main count, for example 120 and 80 give 120; on a tie the 略称辞書
				// count is used.
				if (this.略称辞書[0].Count() >= this.フリガナ辞書[0].Count())
				{
					result = this.略称辞書[0].Count();
				}
				else
				{
					result = this.フリガナ辞書[0].Count();
				}
				return result;
			}
		}

		public long RecordCount
		{
			get
			{
				return this.検索結果件数;
			}
		}

		public long RecordCountALL
		{
			get
			{
				return this.総件数;
			}
		}

		public TdbOpenStatus Open()
		{
			bool flag = false;
			string left = "";
			IndexSource source = IndexSource.Builtin;
			left = Environment.CurrentDirectory;
			string serial;
			string key;
			// In the current directory, a key file that fails verification does not end the call;
			// control falls through to the dictionary folder.
			if (ActivationChecker.ReadEncodedKeyFile(left, out serial, out key))
			{
				if (ActivationChecker.VerifyKeyFile(serial, key, left))
				{
					flag = true;
				}
			}
			else if (ActivationChecker.TryReadRegistryPair(out serial, out key))
			{
				if (ActivationChecker.VerifyKeyFile(serial, key, left))
				{
					flag = true;
				}
				else if (serial == "" && key == "")
				{
					source = IndexSource.Custom;
				}
			}
			if (flag)
			{
				return this.OpenDictionaries(left, left, source);
			}
			// A failed custom open here is not returned; the search continues in the dictionary
			// folder with the built-in readers.
			if (source == IndexSource.Custom && this.OpenDictionaries(left, left, source) == TdbOpenStatus.OpenOK)
			{
				return TdbOpenStatus.OpenOK;
			}
			source = IndexSource.Builtin;
			string dicFolder = TelDB.DicFolder;
			string diffFolder = TelDB.DiffFolder;
			// An empty difference folder setting means the difference data is looked for in the
			// dictionary folder.
			if (diffFolder.Length == 0)
			{
				diffFolder = dicFolder;
			}
			if (ActivationChecker.ReadEncodedKeyFile(dicFolder, out serial, out key))
			{
				if (ActivationChecker.VerifyKeyFile(serial, key, dicFolder))
				{
					return this.OpenDictionaries(dicFolder, diffFolder, source);
				}
				return TdbOpenStatus.CertNG;
			}
			if (!ActivationChecker.TryReadRegistryPair(out serial, out key))
			{
				return TdbOpenStatus.CertNG;
			}
			if (ActivationChecker.VerifyKeyFile(serial, key, dicFolder))
			{
				return this.OpenDictionaries(dicFolder, diffFolder, source);
			}
			// A non-empty pair that fails verification is rejected, while an all-empty pair falls
			// back to the custom readers.
			if (serial != "" || key != "")
			{
				return TdbOpenStatus.CertNG;
			}
			source = IndexSource.Custom;
			return this.OpenDictionaries(dicFolder, diffFolder, source);
		}

		private TdbOpenStatus OpenDictionaries(string dicFolder, string diffFolder, IndexSource source)
		{
			if (this.使用権許諾チェックOK)
			{
				return TdbOpenStatus.OpenOK;
			}
			switch (source)
			{
			case IndexSource.Builtin:
				this.略称辞書[0] = new ArchiveReader();
				this.略称辞書[1] = new ArchiveReader();
				this.フリガナ辞書[0] = new ArchiveReader();
				this.フリガナ辞書[1] = new ArchiveReader();
				break;
			case IndexSource.Custom:
				this.略称辞書[0] = new ConstantParser();
				this.略称辞書[1] = new ConstantParser();
				this.フリガナ辞書[0] = new NameParser();
				this.フリガナ辞書[1] = new NameParser();
				break;
			}
			// Main readers open first, and each later failure closes what was already opened
			// before returning OpenNG.
			if (this.略称辞書[0].Open(dicFolder, 0) == ArchiveReader.OpenResult.Failure)
			{
				return TdbOpenStatus.OpenNG;
			}
			if (this.フリガナ辞書[0].Open(dicFolder, 1) == ArchiveReader.OpenResult.Failure)
			{
				this.略称辞書[0].Close();
				return TdbOpenStatus.OpenNG;
			}
			if (!this.市区町村辞書[0].LoadIndex(dicFolder))
			{
				this.略称辞書[0].Close();
				this.フリガナ辞書[0].Close();
				return TdbOpenStatus.OpenNG;
			}
			// The difference set is optional; its reader open results are ignored, so a failure
			// here still yields OpenOK.
			this.市区町村辞書[1].Text = "CityCode2.dat";
			if (this.市区町村辞書[1].LoadIndex(diffFolder))
			{
				this.略称辞書[1].Open(diffFolder, 2);
				this.フリガナ辞書[1].Open(diffFolder, 3);
			}
			this.使用権許諾チェックOK = true;
			return TdbOpenStatus.OpenOK;
		}

		public TdbOpenStatus Activate()
		{
			ArchiveReader.SeekResult result;
			bool flag = false;
			// The stored timestamp is loaded only once per instance, while the field still holds
			// zero ticks.
			if (this.使用権チェック時刻.Ticks == 0L)
			{
				ActivationChecker.TryLoadTimestamp(out this.使用権チェック時刻);
			}
			if (this.使用権チェック時刻.Ticks != 0L)
			{
				DateTime now = DateTime.Now;
				// A stored check time within 3 ticks of now refreshes the timestamp and returns
				// CertNG without trying the key.
				if (now.Ticks - this.使用権チェック時刻.Ticks <= 3L)
				{
					ActivationChecker.TrySaveTimestamp(now);
					this.使用権チェック時刻 = now;
					return TdbOpenStatus.CertNG;
				}
				this.使用権チェック時刻 = new DateTime(0L);
				ActivationChecker.TrySaveTimestamp(this.使用権チェック時刻);
			}
			string currentDirectory = Environment.CurrentDirectory;
			// Only the 略称辞書 result decides the outcome; the フリガナ辞書 and difference results are
			// ignored.
			result = this.略称辞書[0].FindPage(this.シリアルNo, this.使用許諾キー文字列, currentDirectory);
			this.フリガナ辞書[0].FindPage(this.シリアルNo, this.使用許諾キー文字列, currentDirectory);
			if (result == ArchiveReader.SeekResult.Found)
			{
				flag = true;
			}
			if (!flag)
			{
				string dicFolder = TelDB.DicFolder;
				result = this.略称辞書[0].FindPage(this.シリアルNo, this.使用許諾キー文字列, dicFolder);
				this.フリガナ辞書[0].FindPage(this.シリアルNo, this.使用許諾キー文字列, dicFolder);
				this.略称辞書[1].FindPage(this.シリアルNo, this.使用許諾キー文字列, dicFolder);
				this.フリガナ辞書[1].FindPage(this.シリアルNo, this.使用許諾キー文字列, dicFolder);
			}
			// A failed check stores the current time, so an Activate call within the next 3 ticks
			// returns CertNG at the timestamp check.
			if (result == ArchiveReader.SeekResult.Failed)
			{
				this.使用権チェック時刻 = DateTime.Now;
				ActivationChecker.TrySaveTimestamp(this.使用権チェック時刻);
			}
			// The seek result is returned by casting its numeric value to TdbOpenStatus.
			return (TdbOpenStatus)result;
		}

		public void Close()
		{
			if (this.使用権許諾チェックOK)
			{
				// The flag is cleared even when nothing was open, so a later Open creates and
				// opens fresh readers.
				for (int index = 0; index <= 1; index++)
				{
					if (this.市区町村辞書[index].IsLoaded)
					{
						this.市区町村辞書[index].Reset();
					}
					if (this.略称辞書[index].IsLoaded())
					{
						this.略称辞書[index].Close();
					}
					if (this.フリガナ辞書[index].IsLoaded())
					{
						this.フリガナ辞書[index].Close();
					}
				}
			}
			this.使用権許諾チェックOK = false;
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, TdbSearchModeConst eNameSearchMode, string[] vExcludeName)
		{
			// The overloads fill in -1 for no caller cap, null for no exclusions and forward mode
			// as the default.
			return this.SearchName(eAttr, nJis5, vSearchName, eNameSearchMode, vExcludeName, -1L);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, TdbSearchModeConst eNameSearchMode, long nSearchLimit)
		{
			return this.SearchName(eAttr, nJis5, vSearchName, eNameSearchMode, null, nSearchLimit);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, TdbSearchModeConst eNameSearchMode)
		{
			return this.SearchName(eAttr, nJis5, vSearchName, eNameSearchMode, null, -1L);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName)
		{
			return this.SearchName(eAttr, nJis5, vSearchName, TdbSearchModeConst.tdbSmcForward, null, -1L);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, string[] vExcludeName, long nSearchLimit)
		{
			return this.SearchName(eAttr, nJis5, vSearchName, TdbSearchModeConst.tdbSmcForward, vExcludeName, nSearchLimit);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, string[] vExcludeName)
		{
			return this.SearchName(eAttr, nJis5, vSearchName, TdbSearchModeConst.tdbSmcForward, vExcludeName, -1L);
		}

		public long SearchName(TdbAttrConst eAttr, long nJis5, string vSearchName, TdbSearchModeConst eNameSearchMode, string[] vExcludeName, long nSearchLimit)
		{
			if (!this.使用権許諾チェックOK)
			{
				return -1L;
			}
			ArchiveReader primary;
			ArchiveReader secondary;
			// The corporation flag selects the フリガナ dictionaries and records that choice for
			// GetRecordInfo.
			if ((eAttr & TdbAttrConst.tdbAttrScCorporation) != 0)
			{
				primary = this.フリガナ辞書[0];
				secondary = this.フリガナ辞書[1];
				this.使用辞書 = IndexKind.Furigana;
			}
			else
			{
				primary = this.略称辞書[0];
				secondary = this.略称辞書[1];
				this.使用辞書 = IndexKind.Standard;
			}
			// The cap starts at the main reader's count and is lowered only by a positive, smaller
			// nSearchLimit, for example a count of 500 and a limit of 100 give 100, while -1 keeps
			// 500.
			long limit = primary.Count();
			if (nSearchLimit > 0L && limit > nSearchLimit)
			{
				limit = nSearchLimit;
			}
			long fetchLimit = limit;
			// With record-all, the readers get a fetch limit of 0, and 総件数 later receives the full
			// count.
			if ((eAttr & TdbAttrConst.tdbAttrScRecordAll) == TdbAttrConst.tdbAttrScRecordAll)
			{
				fetchLimit = 0L;
			}
			TdbSearchModeConst searchMode = eNameSearchMode;
			// Any mode value outside 1 to 4 is treated as a forward search.
			if ((int)eNameSearchMode < 1 || (int)eNameSearchMode > 4)
			{
				searchMode = TdbSearchModeConst.tdbSmcForward;
			}
			long excludeCount = 0L;
			// Non-empty exclude names are compacted in place in the caller's array and
			// excludeCount says how many are valid, for example {"A", "", "B"} becomes {"A", "B",
			// "B"} with a count of 2.
			if (vExcludeName != null)
			{
				for (int i = 0; i < vExcludeName.Length; i++)
				{
					if (vExcludeName[i] != null && vExcludeName[i].Length != 0)
					{
						vExcludeName[excludeCount] = vExcludeName[i];
						excludeCount++;
					}
				}
			}
			// Slot 0 holds the code count as text and the following slots hold the letters of
			// AddressConverter entries whose flag overlaps eAttr; the scan stops at the entry
			// whose Letter is '0'.
			string[] attrCodes = new string[20];
			int codeCount = 0;
			int entry = -1;
			while (AddressConverter.Entries[++entry].Letter != '0')
			{
				if ((AddressConverter.Entries[entry].Flag & (int)eAttr) != 0L)
				{
					attrCodes[++codeCount] = AddressConverter.Entries[entry].Letter.ToString();
				}
			}
			attrCodes[0] = codeCount.ToString();
			if (secondary.IsLoaded())
			{
				// The difference reader is read up to its capacity; when it reports more hits, it
				// is resized to that count and read again so all of its hits are kept.
				long secondaryCount = secondary.ReadRecords(attrCodes, (int)nJis5, vSearchName, (long)searchMode, vExcludeName, excludeCount, 0L, secondary.Capacity(), 0L);
				if (secondaryCount > secondary.Capacity())
				{
					secondary.Reconfigure((int)secondaryCount);
					secondary.ReadRecords(attrCodes, (int)nJis5, vSearchName, (long)searchMode, vExcludeName, excludeCount, 0L, secondary.Capacity(), 0L);
				}
				this.検索結果件数 = primary.ReadRecords(attrCodes, (int)nJis5, vSearchName, (long)searchMode, vExcludeName, excludeCount, 0L, limit, fetchLimit);
				if (secondary.Count() > 0)
				{
					long total = this.検索結果件数;
					// Merging returns the capped count and writes the uncapped total to total,
					// which replaces the result only for record-all.
					this.検索結果件数 = primary.MergeRecords(secondary.GetPages(), secondary.Count(), limit, ref total);
					if (fetchLimit == 0L)
					{
						this.検索結果件数 = total;
					}
				}
			}
			else
			{
				this.検索結果件数 = primary.ReadRecords(attrCodes, (int)nJis5, vSearchName, (long)searchMode, vExcludeName, excludeCount, 0L, limit, fetchLimit);
			}
			primary.NormalizeRecords();
			if (fetchLimit != 0L)
			{
				this.総件数 = 0L;
				return this.検索結果件数;
			}
			this.総件数 = this.検索結果件数;
			// For example, record-all with 750 hits and a cap of 500 leaves 総件数 at 750 and returns
			// 500.
			if (this.検索結果件数 > limit)
			{
				this.検索結果件数 = limit;
			}
			return this.検索結果件数;
		}

		public int GetRecordInfo(int nIndex, out string KoHoKbn, out string TelNo, out string Name1, out string Name2, out string ZipNo, out string Ken, out string City1, out string City2, out string Twn, out string TwnExt, out string JisCode)
		{
			if (this.使用権許諾チェックOK)
			{
				ArchiveReader reader;
				DictionaryIndex cityIndex = this.市区町村辞書[0];
				if (this.使用辞書 == IndexKind.Standard)
				{
					reader = this.略称辞書[0];
					// KoHoKbn is "0" for the standard dictionary and "1" for the フリガナ dictionary.
					KoHoKbn = "0";
				}
				else
				{
					reader = this.フリガナ辞書[0];
					KoHoKbn = "1";
				}
				// The index must be between 0 and the reader's count minus 1; any other index, or
				// a closed database, yields 0 with every field empty.
				if (nIndex >= 0 && nIndex < reader.Count())
				{
					reader.GetRecordFields(nIndex, out TelNo, out Name1, out Name2, out ZipNo, out Twn, out TwnExt, out JisCode);
					if (JisCode != "")
					{
						// The JIS code is parsed with int.Parse and looked up only in the main
						// city index.
						cityIndex.TryFindPair(int.Parse(JisCode), out Ken, out City1, out City2);
					}
					else
					{
						Ken = "";
						City1 = "";
						City2 = "";
					}
					return 1;
				}
			}
			KoHoKbn = "";
			TelNo = "";
			Name1 = "";
			Name2 = "";
			ZipNo = "";
			Ken = "";
			City1 = "";
			City2 = "";
			Twn = "";
			TwnExt = "";
			JisCode = "";
			return 0;
		}

		/// <summary>
		/// Builtin selects ArchiveReader for both kinds, and Custom selects ConstantParser for 略称辞書
		/// and NameParser for フリガナ辞書.
		/// </summary>
		private enum IndexSource
		{
			Builtin = 0,
			Custom = 1
		}

		private enum IndexKind
		{
			Standard = 0,
			Furigana = 1
		}
    }
}
