/*
 * Opens a family of binary index files that share one base path and answers numeric lookups
 * against them. OpenIndex reads the header, loads the chunk table and, when both optional files
 * exist, the range table into memory, and keeps readers open on the data, position, index, text,
 * page and extra streams for later seeks. The search methods find a starting record by binary
 * search over ascending keys and walk forward, filling fixed-capacity arrays and the shared count,
 * or the single result. The Get methods then read one slot back, and GetNeighbor reuses the key
 * stored by MatchKey. Calls must therefore run in order: open, then search, then read back, with
 * state such as count and the static window bounds carried between calls.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Text;

/// <summary>
/// Instances do not keep fully separate state: mhleft and mhrigt are static, so a range search on
/// one instance changes the window that another instance's next search reads.
/// </summary>
internal class DictionaryIndex
{
  #region data

  /// <summary>
  /// Decodes text fields out of byte payloads. ReadField takes a 0 or 1 selector that the callers
  /// alternate, plus a start offset, and returns the number of bytes it consumed, which the callers
  /// add to their offset; a return of -1 trips the Trace.Assert that follows each call.
  /// </summary>
  ArchiveReader archive;
  /// <summary>
  /// Used only by SplitKey.
  /// </summary>
  LookupTable lookupTable;

  /// <summary>
  /// Each stream is opened on the base path plus a per-file suffix. The chunk, range and header
  /// streams are read in full inside OpenIndex and closed there, while the rest stay open so the
  /// searches can seek by record number.
  /// </summary>
  FileStream dataStream;
  FileStream chunkStream;
  /// <summary>
  /// Range and position files are opened only as a pair, and only when both exist; that pair is
  /// what turns m_bMultiBuild on.
  /// </summary>
  FileStream rangeStream;
  FileStream positionStream;
  FileStream indexStream;
  FileStream textStream;
  FileStream headerStream;
  FileStream pageStream;
  FileStream extraStream;

  /// <summary>
  /// These readers wrap the long-lived streams. positionReader is constructed only in multi-build
  /// mode and is null otherwise, so only code paths that first check m_bMultiBuild may use it.
  /// </summary>
  BinaryReader dataReader;
  BinaryReader positionReader;
  BinaryReader indexReader;
  BinaryReader textReader;
  BinaryReader pageReader;
  BinaryReader extraReader;

  /// <summary>
  /// Set near the end of OpenIndex. The search and getter methods test it first and return -1 while
  /// it is false, but TakeResult does not test it.
  /// </summary>
  bool m_bOpen;
  IndexHeader header;
  DataRecord dataRecord;
  BlockRecord blockRecord;
  IndexRecord indexRecord;
  /// <summary>
  /// Kept in ascending Key order, which the binary searches in CollectMatches, SearchWords,
  /// MatchKey and GetNeighbor rely on. Key / 1000 is treated as a group number.
  /// </summary>
  ChunkEntry[] chunks;
  /// <summary>
  /// Ascending by Key. Start and End give an inclusive span of position-record numbers, and Index
  /// gives a single position record.
  /// </summary>
  RangeEntry[] ranges;
  PositionRecord positionRecord;
  /// <summary>
  /// Reallocated on every range search with room for the whole mhleft..mhrigt window.
  /// </summary>
  SortEntry[] sortEntries;
  /// <summary>
  /// Holds spellings of non-zero-kind text records already taken by SearchTexts, so that later
  /// positions stop instead of adding them again.
  /// </summary>
  ByteDecoder[] seenTexts;
  int textGroupCount;
  int seenTextCount;
  /// <summary>
  /// Result buffers sized in the constructor. Their capacities of 47, 1000, 1000, 2000 and 2000
  /// match the limits that the searches and getters test.
  /// </summary>
  WordEntry[] words;
  ContentEntry[] contents;
  TextEntry[] texts;
  PhraseEntry[] phrases;
  DetailEntry[] details;
  /// <summary>
  /// One summary record, filled by SearchShort, SearchMedium, SearchLong and MatchKey and returned
  /// by TakeResult; Id or Count in range marks it as valid.
  /// </summary>
  LookupResult result;
  /// <summary>
  /// Number of usable slots from the most recent search. It is shared by every search, so after one
  /// search the other arrays keep their old contents.
  /// </summary>
  int count;
  /// <summary>
  /// Number parsed by the latest MatchKey call, which GetNeighbor repeats its lookup with.
  /// </summary>
  int lastKey;
  bool m_bMultiBuild;
  /// <summary>
  /// How many consecutive data records may fail to match before a forward scan in SearchShort,
  /// SearchMedium or SearchLong gives up. It is 250 unless the header carries a value after
  /// tableLength.
  /// </summary>
  ulong MHLIMIT;

  /// <summary>
  /// Inclusive window of position-record numbers set by the FindRange methods and walked by
  /// CollectMatches, SearchWords and SearchTexts.
  /// </summary>
  static ulong mhleft, mhrigt;

  /// <summary>
  /// One hit from the Query searches. Headword through Sense come from the chunk whose Key equals
  /// the data record Id, and Example through Source come from the data record's text payload.
  /// </summary>
  private struct DetailEntry
  {
    public ulong Code;
    public ulong Rank;
    public string Headword;
    public string Pronunciation;
    public string Gloss;
    public string Sense;
    public string Example;
    public string Note;
    public string Category;
    public string Source;
    public string Tag;
    public string Alternate;
  }

  /// <summary>
  /// Every count is read from the file as a 32-bit unsigned value and widened. blockCount bounds
  /// the index stream, pageCount the page stream, indexCount the extra stream, and dataCount the
  /// data stream.
  /// </summary>
  private struct IndexHeader
  {
    internal char[] signature;
    internal ulong version;
    internal ulong chunkCount;
    internal ulong rangeCount;
    internal ulong dataCount;
    internal ulong blockCount;
    internal ulong pageCount;
    internal ulong indexCount;
    internal ulong checksum;
    internal ulong bodyLength;
    internal ulong tableLength;
  }

  private struct LookupResult
  {
    public ulong Id;
    public ulong Count;
    public string Kanji;
    public string Kana;
    public string Romaji;
    public string Meaning;
    public string Notes;
    public string Reference;
  }

  /// <summary>
  /// On disk this is 44 bytes: a 4-byte Id, a 4-byte Position and a 36-byte payload. Position is
  /// the data-record number where the forward scan for this Id starts.
  /// </summary>
  private struct IndexRecord
  {
    internal const ulong RecordSize = 44UL;
    internal ulong Id;
    internal ulong Position;
    internal byte[] Payload;
  }

  /// <summary>
  /// Four 32-bit values on disk, read in this field order.
  /// </summary>
  private struct RangeEntry
  {
    internal ulong Key;
    internal ulong Start;
    internal ulong End;
    internal ulong Index;
  }

  private struct ByteDecoder
  {
    internal string Text;
  }

  /// <summary>
  /// On disk this is 13 bytes: 4-byte Id, 4-byte Rank, 1-byte Kind and 4-byte Offset. Offset is a
  /// byte position in the text stream, which holds a 32-bit length followed by that many payload
  /// bytes.
  /// </summary>
  private struct DataRecord
  {
    internal const ulong RecordSize = 13UL;
    internal ulong Id;
    internal ulong Rank;
    internal byte Kind;
    internal ulong Offset;
  }

  private struct TextEntry
  {
    public ulong Order;
    public string Spelling;
    public string Reading;
    public string Translation;
    public string Reference;
  }

  internal enum Outcome : int
  {
    Success = 0,
    Failure = -1,
  }

  /// <summary>
  /// Sixteen bytes on disk, as four 32-bit values. The readers treat Length as a data-record number
  /// and Offset as the weight that the FindRangeBy methods maximise.
  /// </summary>
  private struct PositionRecord
  {
    internal const ulong RecordSize = 16UL;
    internal ulong Start;
    internal ulong End;
    internal ulong Offset;
    internal ulong Length;
  }

  private struct PhraseEntry
  {
    public ulong Order;
    public string Phrase;
    public string Detail;
  }

  private struct ContentEntry
  {
    public ulong Key;
    public string Term;
    public string Definition;
  }

  /// <summary>
  /// Fifty-six bytes on disk: a 4-byte Key, a 4-byte Remaining and a 48-byte payload. This layout
  /// is shared by page-stream and extra-stream records, and Remaining gives the index-record number
  /// where that key's entries begin.
  /// </summary>
  private struct BlockRecord
  {
    internal const ulong RecordSize = 56UL;
    internal ulong Key;
    internal ulong Remaining;
    internal byte[] Payload;
  }

  /// <summary>
  /// Loaded from the chunk stream as a 4-byte Key, a 4-byte Position and a fixed-length Data block.
  /// Data holds alternating fields that ReadField decodes.
  /// </summary>
  private struct ChunkEntry
  {
    internal ulong Key;
    internal ulong Position;
    internal byte[] Data;
  }

  private struct WordEntry
  {
    public ulong Id;
    public string Headword;
    public string Meaning;
  }

  /// <summary>
  /// A copy of one position record in which Key holds the data-record number, so sorting by Key
  /// orders reads by position in the data file.
  /// </summary>
  private struct SortEntry
  {
    internal ulong Start;
    internal ulong End;
    internal ulong Count;
    internal ulong Key;
    internal ulong Index;
  }

  #endregion

  /// <summary>
  /// Array.Sort comparer that orders SortEntry values by their Key field. If neither argument is a
  /// SortEntry, it throws ArgumentException.
  /// </summary>
  private class NumberSplitter : IComparer
  {
    public int Compare(object x, object y)
    {
      if (x is SortEntry || y is SortEntry)
      {
        return (int)(((SortEntry)x).Key - ((SortEntry)y).Key);
      }

      throw new ArgumentException("parameter is invalid type");
    }
  }

  /// <summary>
  /// Allocates the result buffers once; they are reused by every search. MHLIMIT starts at 250 so
  /// it has a value before any header is read.
  /// </summary>
  public DictionaryIndex()
  {
    archive = new ArchiveReader();
    lookupTable = new LookupTable();
    m_bOpen = false;
    words = new WordEntry[47];
    contents = new ContentEntry[1000];
    texts = new TextEntry[1000];
    phrases = new PhraseEntry[2000];
    details = new DetailEntry[2000];
    MHLIMIT = 250;
  }

  ~DictionaryIndex()
  {
  }

  /// <summary>
  /// Opens the archive and every companion file, then parses the header and loads the chunk and
  /// range tables. Any missing required file returns Failure at once. The data, chunk, index, text,
  /// header, page and extra files are required; the range and position files are optional together.
  /// After loading, a settings check and a drive check decide between Success and a
  /// CloseStreams-then-Failure result.
  /// </summary>
  internal Outcome OpenIndex(string strpFilepath)
  {
    if (!archive.Open(strpFilepath, 0))
    {
      return Outcome.Failure;
    }

    string strFilepath = strpFilepath;
    // The working path is the given path plus a fixed suffix, and each file name below adds a
    // second suffix to it.
    strFilepath = strFilepath.Insert(strFilepath.Length, Module.DecodeString("", 8));

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    dataStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    chunkStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    // Both optional files must exist. With either one absent, m_bMultiBuild is false, ranges stays
    // null, and CollectMatches, SearchWords and SearchTexts return 0.
    if (File.Exists(strFilepath + Module.DecodeString("", 8))
      && File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      rangeStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
      positionStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
      m_bMultiBuild = true;
    }
    else
    {
      m_bMultiBuild = false;
    }

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    indexStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    textStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    headerStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    pageStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    if (!File.Exists(strFilepath + Module.DecodeString("", 8)))
    {
      return Outcome.Failure;
    }
    extraStream = new FileStream(strFilepath + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);

    BinaryReader headerReader = new BinaryReader(headerStream);
    // The signature length comes from a numeric string that is parsed before the read.
    header.signature = headerReader.ReadChars(int.Parse(Module.DecodeString("", 8)));
    // The order of these reads fixes the header layout: the signature, then ten 32-bit values from
    // version through tableLength.
    header.version = headerReader.ReadUInt32();
    header.chunkCount = headerReader.ReadUInt32();
    header.rangeCount = headerReader.ReadUInt32();
    header.dataCount = headerReader.ReadUInt32();
    header.blockCount = headerReader.ReadUInt32();
    header.pageCount = headerReader.ReadUInt32();
    header.indexCount = headerReader.ReadUInt32();
    header.checksum = headerReader.ReadUInt32();
    header.bodyLength = headerReader.ReadUInt32();
    header.tableLength = headerReader.ReadUInt32();

    // An optional trailing limit. When the header ends after tableLength, ReadUInt32 throws at end
    // of stream and the catch restores 250.
    try
    {
      MHLIMIT = headerReader.ReadUInt32();
    }
    catch (Exception)
    {
      MHLIMIT = 250;
    }

    headerReader.Close();

    // The whole chunk table goes into memory because the searches index it directly and scan it
    // linearly.
    chunks = new ChunkEntry[header.chunkCount];
    BinaryReader chunkReader = new BinaryReader(chunkStream);

    for (ulong i = 0; i < header.chunkCount; i++)
    {
      chunks[i].Key = chunkReader.ReadUInt32();
      chunks[i].Position = chunkReader.ReadUInt32();
      // Every chunk's Data block has the same length, given by a parsed numeric string.
      chunks[i].Data = chunkReader.ReadBytes(int.Parse(Module.DecodeString("", 8)));
    }

    chunkReader.Close();

    if (m_bMultiBuild)
    {
      // The range table is built only in multi-build mode, which is why every caller of the
      // FindRange methods first returns when m_bMultiBuild is false.
      ranges = new RangeEntry[header.rangeCount];
      BinaryReader rangeReader = new BinaryReader(rangeStream);

      for (ulong i = 0; i < header.rangeCount; i++)
      {
        ranges[i].Key = rangeReader.ReadUInt32();
        ranges[i].Start = rangeReader.ReadUInt32();
        ranges[i].End = rangeReader.ReadUInt32();
        ranges[i].Index = rangeReader.ReadUInt32();
      }

      rangeReader.Close();
    }

    // Closing the reader already closed these one-shot streams; calling FileStream.Close again
    // does no harm.
    chunkStream.Close();
    if (rangeStream != null)
    {
      rangeStream.Close();
    }
    headerStream.Close();

    // The long-lived readers are created only after every file has opened and the tables are
    // loaded.
    dataReader = new BinaryReader(dataStream);
    if (positionStream != null)
    {
      positionReader = new BinaryReader(positionStream);
    }
    indexReader = new BinaryReader(indexStream);
    textReader = new BinaryReader(textStream);
    pageReader = new BinaryReader(pageStream);
    extraReader = new BinaryReader(extraStream);

    m_bOpen = true;

    // The drive root is formed from the first character of the path plus a suffix, then passed to
    // the native drive-kind query.
    string strDrive = strpFilepath.Substring(0, 1) + Module.DecodeString("", 8);
    DriveTypeNative.DriveKind driveKind = DriveTypeNative.GetDriveKind(strDrive);

    string strRegistryKey;
    string strRegistryValue;
    string strFileKey;
    string strFileValue;

    // Two settings sources are read: one machine-wide pair and one tied to the opened path.
    SettingsStore.ReadRegistryPair(out strRegistryKey, out strRegistryValue);
    SettingsStore.ReadIndexedFile(strpFilepath, out strFileKey, out strFileValue);

    // A suffix is appended to each key before its first three characters are compared.
    strRegistryKey += Module.DecodeString("", 8);
    strFileKey += Module.DecodeString("", 8);

    // A matching prefix from either source returns Success without consulting the drive kind.
    if (strRegistryKey.Substring(0, 3) == Module.DecodeString("", 8))
    {
      return Outcome.Success;
    }

    if (strFileKey.Substring(0, 3) == Module.DecodeString("", 8))
    {
      return Outcome.Success;
    }

    // Otherwise only removable, fixed and CD-ROM drives succeed. Any other kind closes the
    // long-lived streams and returns Failure.
    switch (driveKind)
    {
      case DriveTypeNative.DriveKind.Removable:
      case DriveTypeNative.DriveKind.Fixed:
      case DriveTypeNative.DriveKind.CDRom:
        return Outcome.Success;
    }

    CloseStreams();
    return Outcome.Failure;
  }

  /// <summary>
  /// Resets the archive and closes every long-lived stream and reader. Each one is null-checked, so
  /// this can run after OpenIndex stopped partway. It leaves m_bOpen and the loaded tables as they
  /// are.
  /// </summary>
  internal void CloseStreams()
  {
    if (archive != null)
    {
      archive.Reset();
    }

    if (dataStream != null)
    {
      dataStream.Close();
    }

    if (positionStream != null)
    {
      positionStream.Close();
    }

    if (indexStream != null)
    {
      indexStream.Close();
    }

    if (textStream != null)
    {
      textStream.Close();
    }

    if (pageStream != null)
    {
      pageStream.Close();
    }

    if (extraStream != null)
    {
      extraStream.Close();
    }

    if (dataReader != null)
    {
      dataReader.Close();
    }

    if (positionReader != null)
    {
      positionReader.Close();
    }

    if (indexReader != null)
    {
      indexReader.Close();
    }

    if (textReader != null)
    {
      textReader.Close();
    }

    if (pageReader != null)
    {
      pageReader.Close();
    }

    if (extraReader != null)
    {
      extraReader.Close();
    }
  }

  /// <summary>
  /// Fills words and returns how many it filled. It returns -1 when not open and 0 when
  /// single-build. With bRange false it lists groups from the whole chunk table; otherwise it lists
  /// one word per two-character id prefix among the data records that FindRange selects.
  /// </summary>
  internal virtual int CollectMatches(string strpText, bool bSpan, bool bRange)
  {
    ulong rangeKey = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    if (!m_bMultiBuild)
    {
      return 0;
    }

    if (!bRange)
    {
      // Takes the first chunk of each run of equal Key / 1000. For keys 1001, 1002 and 2001, the
      // groups are 1, 1 and 2, which yields two entries built from chunks 1001 and 2001.
      int lastGroup = -1;
      // Starts at -1 so that the first new group is written to slot 0; the increment after the
      // loop turns the last slot index into a count.
      count = -1;

      for (ulong i = 0; i < header.chunkCount; i++)
      {
        int group = (int)(chunks[i].Key / 1000);

        if (group != lastGroup)
        {
          count++;
          words[count].Id = chunks[i].Key;
          // The headword and meaning are the first two fields of the chunk payload. The offset
          // returned by the first read places the second.
          int offset = archive.ReadField(0, out words[count].Headword, chunks[i].Data, 0);
          archive.ReadField(1, out words[count].Meaning, chunks[i].Data, offset);
        }

        lastGroup = group;
      }

      count++;
      return count;
    }

    // FindRange sets rangeKey and the window. A key absent from the range table yields 0 rather
    // than -1 here.
    if (FindRange(strpText, ref rangeKey, bSpan) < 0)
    {
      return 0;
    }

    count = 0;
    int entries = 0;
    // Sized for the full window, but the loop below stops at the first position record whose Start
    // differs from rangeKey, so entries may be smaller than the window.
    sortEntries = new SortEntry[mhrigt - mhleft + 1];
    ulong position = mhleft;

    while (position <= mhrigt)
    {
      positionReader.BaseStream.Seek((long)(position * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      if (positionRecord.Start != rangeKey)
      {
        break;
      }

      sortEntries[entries].Start = positionRecord.Start;
      sortEntries[entries].End = positionRecord.End;
      sortEntries[entries].Count = positionRecord.Offset;
      sortEntries[entries].Key = positionRecord.Length;
      sortEntries[entries++].Index = position++;
    }

    // Sorts only the filled prefix of the array, ordering reads by data-record number.
    Array.Sort(sortEntries, 0, entries, new NumberSplitter());

    string strLastPrefix = "";

    for (int i = 0; i < entries; i++)
    {
      dataReader.BaseStream.Seek((long)(sortEntries[i].Key * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      // Keeps one word per two-character prefix of the formatted Id. Because the data records are
      // visited in sorted order, an equal prefix is skipped only when it repeats the previous
      // accepted one.
      string strId = dataRecord.Id.ToString(Module.DecodeString("", 14));
      string strPrefix = strId.Substring(0, 2);

      if (strPrefix == strLastPrefix)
      {
        continue;
      }

      // The invariant is chunks[low].Key < Id <= chunks[high].Key. The loop ends when mid equals
      // low, so mid + 1 is the first key not below Id. With keys 10, 20, 30, 40 and Id 30, mid
      // goes 1, 2, 1 and stops, so mid + 1 = 2. The check against chunks[0] covers index 0, which
      // mid + 1 can never reach.
      ulong low = 0;
      ulong high = header.chunkCount - 1;
      ulong mid = (high + low) / 2;

      if (chunks[0].Key == dataRecord.Id)
      {
        mid = 0;
        low = 0;
      }
      else
      {
        while (mid != low)
        {
          if (chunks[mid].Key >= dataRecord.Id)
          {
            high = mid;
          }
          else
          {
            low = mid;
          }

          mid = (high + low) / 2;
        }

        mid++;
      }

      // A data record without an exact chunk match makes the whole call return -1, although slots
      // already written keep their data.
      if (chunks[mid].Key != dataRecord.Id)
      {
        return -1;
      }

      words[count].Id = chunks[mid].Key;
      int offset = archive.ReadField(0, out words[count].Headword, chunks[mid].Data, 0);
      archive.ReadField(1, out words[count].Meaning, chunks[mid].Data, offset);

      // Once count reaches 46, the entry just written to slot 46 is not counted and 46 is
      // returned, so at most 46 entries are reported.
      if (count + 1 >= 47)
      {
        return count;
      }

      count++;
      strLastPrefix = strPrefix;
    }

    return count;
  }

  /// <summary>
  /// Copies one words slot out. It accepts indexes 0 to 46 without comparing them to count, so
  /// slots past the last search still hold older or default values. The code is the first two
  /// characters of the formatted Id.
  /// </summary>
  internal int GetWord(int iIndex, out string strpCode, out string strpHeadword, out string strpMeaning)
  {
    strpCode = "";
    strpHeadword = "";
    strpMeaning = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (iIndex >= 47)
    {
      return -1;
    }

    if (iIndex < 0)
    {
      return -1;
    }

    strpCode = words[iIndex].Id.ToString(Module.DecodeString("", 13)).Substring(0, 2);
    strpHeadword = words[iIndex].Headword;
    strpMeaning = words[iIndex].Meaning;
    return 1;
  }

  /// <summary>
  /// Fills contents for one two-character group code and returns its count, or -1 if not open or on
  /// a lookup miss. The code is left-padded with zeros, so "7" becomes "07". With bRange false it
  /// scans chunks directly; otherwise it walks the window from FindRange or FindRangeByGroup.
  /// </summary>
  internal virtual int SearchWords(string strpText, bool bSpan, string strpCode, bool bRange)
  {
    string strCode = strpCode.PadLeft(2, '0');
    string strLastGroup = "";
    ulong rangeKey = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    if (!m_bMultiBuild)
    {
      return 0;
    }

    if (!bRange)
    {
      // Same -1 start as CollectMatches, with a final increment that turns the last slot index
      // into a count.
      count = -1;

      for (ulong i = 0; i < header.chunkCount; i++)
      {
        ulong group = chunks[i].Key / 1000;

        // Compares each chunk's group number, formatted as a string, with the padded code.
        if (group.ToString(Module.DecodeString("", 0)) == strCode)
        {
          count++;
          contents[count].Key = chunks[i].Key;

          string strSkipped;
          int offset = 0;
          // The first two fields are read only to move the offset forward; the term and definition
          // are the third and fourth fields.
          int read = archive.ReadField(0, out strSkipped, chunks[i].Data, offset);
          offset += read;
          read = archive.ReadField(1, out strSkipped, chunks[i].Data, offset);
          offset += read;
          read = archive.ReadField(0, out contents[count].Term, chunks[i].Data, offset);
          offset += read;
          archive.ReadField(1, out contents[count].Definition, chunks[i].Data, offset);
        }
        else if (count > 0)
        {
          break;
        }
      }

      count++;
      return count;
    }

    // bSpan uses the whole span of the range entry. Otherwise FindRangeByGroup narrows the window
    // to the single position with the highest weight for this group.
    if (bSpan)
    {
      if (FindRange(strpText, ref rangeKey, bSpan) < 0)
      {
        return -1;
      }
    }
    else
    {
      if (FindRangeByGroup(strpText, strCode) < 0)
      {
        return -1;
      }
    }

    count = 0;
    int entries = 0;
    // Unlike CollectMatches, every position in the window is taken with no Start check, and the
    // whole array is sorted. Index is set to 0 and never read.
    sortEntries = new SortEntry[mhrigt - mhleft + 1];
    ulong position = mhleft;

    while (position <= mhrigt)
    {
      positionReader.BaseStream.Seek((long)(position++ * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      sortEntries[entries].Start = positionRecord.Start;
      sortEntries[entries].End = positionRecord.End;
      sortEntries[entries].Count = positionRecord.Offset;
      sortEntries[entries].Key = positionRecord.Length;
      sortEntries[entries++].Index = 0;
    }

    Array.Sort(sortEntries, new NumberSplitter());

    for (int i = 0; i < entries; i++)
    {
      dataReader.BaseStream.Seek((long)(sortEntries[i].Key * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      // The formatted Id is split into a two-character group and a three-character subgroup.
      // Records from other groups are skipped, and so are repeats of the previous accepted
      // subgroup.
      string strId = dataRecord.Id.ToString(Module.DecodeString("", 0));
      string strGroup = strId.Substring(0, 2);
      string strSubGroup = strId.Substring(2, 3);

      if (strCode != strGroup)
      {
        continue;
      }

      if (strSubGroup == strLastGroup)
      {
        continue;
      }

      ulong low = 0;
      ulong high = header.chunkCount - 1;
      ulong mid = (high + low) / 2;

      if (chunks[0].Key == dataRecord.Id)
      {
        mid = 0;
        low = 0;
      }
      else
      {
        while (mid != low)
        {
          if (chunks[mid].Key >= dataRecord.Id)
          {
            high = mid;
          }
          else
          {
            low = mid;
          }

          mid = (high + low) / 2;
        }

        mid++;
      }

      if (chunks[mid].Key != dataRecord.Id)
      {
        return -1;
      }

      contents[count].Key = chunks[mid].Key;

      string strSkipped;
      int offset = 0;
      int read = archive.ReadField(0, out strSkipped, chunks[mid].Data, offset);
      offset += read;
      read = archive.ReadField(1, out strSkipped, chunks[mid].Data, offset);
      offset += read;
      read = archive.ReadField(0, out contents[count].Term, chunks[mid].Data, offset);
      offset += read;
      archive.ReadField(1, out contents[count].Definition, chunks[mid].Data, offset);

      // Same limit pattern as CollectMatches: the slot at index 999 is written but not counted, so
      // at most 999 entries are reported.
      if (count + 1 >= 1000)
      {
        return count;
      }

      count++;
      strLastGroup = strSubGroup;
    }

    return count;
  }

  /// <summary>
  /// Copies one contents slot out for indexes 0 to 999. The key is formatted with its own format
  /// string.
  /// </summary>
  internal int GetContent(int iIndex, out string strpKey, out string strpTerm, out string strpDefinition)
  {
    strpKey = "";
    strpTerm = "";
    strpDefinition = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (iIndex >= 1000)
    {
      return -1;
    }

    if (iIndex < 0)
    {
      return -1;
    }

    strpKey = contents[iIndex].Key.ToString(Module.DecodeString("", 7));
    strpTerm = contents[iIndex].Term;
    strpDefinition = contents[iIndex].Definition;
    return 1;
  }

  /// <summary>
  /// Fills texts for the code in strpCode and returns the count, or -1 if not open or when the
  /// range lookup misses. With bRange false it reads the run of data records whose Id equals the
  /// code. Otherwise it follows each position in the range window into the data file and reads
  /// consecutive records with that code.
  /// </summary>
  internal virtual int SearchTexts(string strpText, bool bSpan, string strpCode, bool bRange)
  {
    ulong rangeKey = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    if (!m_bMultiBuild)
    {
      return 0;
    }

    if (!bRange)
    {
      // The code is parsed as unsigned, so a non-numeric code throws FormatException here.
      ulong target = uint.Parse(strpCode);
      count = 0;
      ulong low = 0;
      ulong high = header.dataCount - 1;
      ulong mid = (high + low) / 2;

      // Record 0 is tested separately because the binary search below always leaves the first
      // candidate at mid + 1. That record is compared as a formatted string, while the loop
      // compares numbers.
      dataReader.BaseStream.Seek(0, SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      bool bAdvance = true;

      if (dataRecord.Id.ToString(Module.DecodeString("", 12)) == strpCode)
      {
        mid = 0;
        low = 0;
        bAdvance = false;
      }
      else
      {
        // This is a disk-based version of the lower-bound search: each probe seeks to mid × 13 in
        // the data stream. It ends with mid equal to low, and mid + 1 is the first record whose Id
        // is at least the target.
        while (mid != low)
        {
          dataReader.BaseStream.Seek((long)(mid * DataRecord.RecordSize), SeekOrigin.Begin);
          dataRecord.Id = dataReader.ReadUInt32();
          dataRecord.Rank = dataReader.ReadUInt32();
          dataRecord.Kind = dataReader.ReadByte();
          dataRecord.Offset = dataReader.ReadUInt32();

          if (dataRecord.Id >= target)
          {
            high = mid;
          }
          else
          {
            low = mid;
          }

          mid = (high + low) / 2;
        }
      }

      // bAdvance skips the first increment when record 0 already matched, so that record is
      // processed rather than stepped past.
      while (true)
      {
        if (bAdvance)
        {
          mid++;
        }
        else
        {
          bAdvance = true;
        }

        // The bound check comes before the seek, so a run that reaches the last data record ends
        // cleanly.
        if (header.dataCount - 1 < mid)
        {
          return count;
        }

        dataReader.BaseStream.Seek((long)(mid * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        if (target != dataRecord.Id)
        {
          return count;
        }

        // The payload is a 32-bit length followed by that many bytes, taken from the record's text
        // offset.
        textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
        ulong length = textReader.ReadUInt32();
        byte[] bytes = textReader.ReadBytes((int)length);
        string strSkipped;
        int offset = 0;
        int read;

        // A Kind 0 record keeps its Rank as the order. Other kinds get order 0 and are dropped
        // when their first field repeats the spelling of the previous entry.
        if (dataRecord.Kind == 0)
        {
          texts[count].Order = dataRecord.Rank;
        }
        else
        {
          // This read does not advance offset, so the spelling below is read again from offset 0.
          read = archive.ReadField(0, out strSkipped, bytes, offset);
          Trace.Assert(read != -1);

          if (count != 0 && texts[count - 1].Spelling == strSkipped)
          {
            continue;
          }

          texts[count].Order = 0;
        }

        // The payload holds six fields: spelling, reading, two fields that are skipped,
        // translation and reference.
        read = archive.ReadField(0, out texts[count].Spelling, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out texts[count].Reading, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out strSkipped, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out strSkipped, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out texts[count].Translation, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out texts[count].Reference, bytes, offset);
        Trace.Assert(read != -1);

        // The slot at index 999 is written but not counted, so at most 999 entries are reported.
        if (count + 1 >= 1000)
        {
          return count;
        }

        count++;
      }
    }

    if (bSpan)
    {
      if (FindRange(strpText, ref rangeKey, bSpan) < 0)
      {
        return -1;
      }
    }
    else
    {
      if (FindRangeByCode(strpText, strpCode) < 0)
      {
        return -1;
      }
    }

    // The first pass counts positions whose data record carries this code, to size seenTexts; the
    // second pass collects entries.
    count = 0;
    textGroupCount = 0;
    seenTextCount = 0;

    for (ulong position = mhleft; position <= mhrigt; position++)
    {
      positionReader.BaseStream.Seek((long)(position * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      dataReader.BaseStream.Seek((long)(positionRecord.Length * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      // The code is compared with the Id formatted as a string, so both must have the same width.
      if (strpCode == dataRecord.Id.ToString(Module.DecodeString("", 12)))
      {
        textGroupCount++;
      }
    }

    if (textGroupCount > 0)
    {
      seenTexts = new ByteDecoder[textGroupCount + 1];
    }

    for (ulong position = mhleft; position <= mhrigt; position++)
    {
      positionReader.BaseStream.Seek((long)(position * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      ulong next = positionRecord.Length;
      bool bStarted = false;

      // Starting at the position's data record, this walks forward through consecutive records
      // with the same code. After the first record, it stops as soon as the spelling or the rank
      // differs from the entry just stored.
      while (next <= header.dataCount - 1)
      {
        dataReader.BaseStream.Seek((long)(next++ * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        if (strpCode != dataRecord.Id.ToString(Module.DecodeString("", 12)))
        {
          break;
        }

        textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
        ulong length = textReader.ReadUInt32();
        byte[] bytes = textReader.ReadBytes((int)length);
        string strSpelling;
        int offset = 0;
        int read = archive.ReadField(0, out strSpelling, bytes, offset);
        Trace.Assert(read != -1);

        if (bStarted)
        {
          if (texts[count - 1].Spelling != strSpelling)
          {
            break;
          }

          // Non-zero-kind entries store order 0, so this comparison ends their run at the next
          // record unless that record's Rank is also 0.
          if (texts[count - 1].Order != dataRecord.Rank)
          {
            break;
          }
        }

        bStarted = true;

        if (dataRecord.Kind == 0)
        {
          texts[count].Order = dataRecord.Rank;
        }
        else
        {
          // A non-zero-kind spelling already taken from an earlier position ends the walk for this
          // position, so such a spelling is listed once.
          bool bSeen = false;

          for (int i = 0; i < seenTextCount; i++)
          {
            if (seenTexts[i].Text == strSpelling)
            {
              bSeen = true;
              break;
            }
          }

          if (bSeen)
          {
            break;
          }

          seenTexts[seenTextCount].Text = strSpelling;
          seenTextCount++;
          texts[count].Order = 0;
        }

        string strSkipped;
        read = archive.ReadField(0, out texts[count].Spelling, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out texts[count].Reading, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out strSkipped, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out strSkipped, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out texts[count].Translation, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        // The post-increment advances count as the last field of the slot is filled.
        read = archive.ReadField(1, out texts[count++].Reference, bytes, offset);
        Trace.Assert(read != -1);

        // Unlike the other capacity checks, this one returns the full 1000.
        if (count >= 1000)
        {
          return count;
        }
      }
    }

    return count;
  }

  /// <summary>
  /// Copies one texts slot out. An order of 0, which marks a non-zero-kind entry, comes back as an
  /// empty string.
  /// </summary>
  internal int GetText(int iIndex, out string strpOrder, out string strpSpelling, out string strpReading, out string strpTranslation, out string strpReference)
  {
    strpOrder = "";
    strpSpelling = "";
    strpReading = "";
    strpTranslation = "";
    strpReference = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (iIndex >= 1000)
    {
      return -1;
    }

    if (texts[iIndex].Order != 0)
    {
      strpOrder = texts[iIndex].Order.ToString(Module.DecodeString("", 14));
    }
    else
    {
      strpOrder = "";
    }

    strpSpelling = texts[iIndex].Spelling;
    strpReading = texts[iIndex].Reading;
    strpTranslation = texts[iIndex].Translation;
    strpReference = texts[iIndex].Reference;
    return 1;
  }

  /// <summary>
  /// Fills phrases with the Kind 1 records whose Id equals strpNumber and whose first field equals
  /// strpWord, and returns the count. It uses only the data and text streams, so it works without
  /// multi-build files.
  /// </summary>
  internal virtual int SearchRanges(string strpText, bool bSpan, string strpWord, string strpNumber, bool bFirstOnly)
  {
    if (!m_bOpen)
    {
      return -1;
    }

    count = 0;
    // The number is parsed as unsigned; a non-numeric value throws FormatException.
    ulong target = uint.Parse(strpNumber);
    ulong low = 0;
    ulong high = header.dataCount - 1;
    ulong mid = (high + low) / 2;

    // Same lower-bound search over data records as SearchTexts, with record 0 checked first.
    dataReader.BaseStream.Seek(0, SeekOrigin.Begin);
    dataRecord.Id = dataReader.ReadUInt32();
    dataRecord.Rank = dataReader.ReadUInt32();
    dataRecord.Kind = dataReader.ReadByte();
    dataRecord.Offset = dataReader.ReadUInt32();

    bool bAdvance = true;

    if (dataRecord.Id == target)
    {
      mid = 0;
      low = 0;
      bAdvance = false;
    }
    else
    {
      while (mid != low)
      {
        dataReader.BaseStream.Seek((long)(mid * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        if (dataRecord.Id >= target)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    while (true)
    {
      if (bAdvance)
      {
        mid++;
      }
      else
      {
        bAdvance = true;
      }

      dataReader.BaseStream.Seek((long)(mid * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
      ulong length = textReader.ReadUInt32();
      byte[] bytes = textReader.ReadBytes((int)length);
      string strWord;
      int offset = 0;
      int read = archive.ReadField(0, out strWord, bytes, offset);
      Trace.Assert(read != -1);

      // Both the numeric Id and the first payload field must match. Records with the right Id but
      // another word are passed over without ending the scan.
      if (target == dataRecord.Id && strpWord == strWord)
      {
        if (dataRecord.Kind == 1)
        {
          phrases[count].Order = dataRecord.Rank;

          offset = 0;
          read = archive.ReadField(0, out strWord, bytes, offset);
          Trace.Assert(read != -1);
          offset += read;
          read = archive.ReadField(1, out strWord, bytes, offset);
          Trace.Assert(read != -1);
          offset += read;
          // The phrase and detail are the third and fourth fields of the payload.
          read = archive.ReadField(0, out phrases[count].Phrase, bytes, offset);
          Trace.Assert(read != -1);
          offset += read;
          read = archive.ReadField(1, out phrases[count].Detail, bytes, offset);
          Trace.Assert(read != -1);
          count++;

          // With bSpan false and bFirstOnly true, the first hit ends the search.
          if (!bSpan && bFirstOnly)
          {
            return count;
          }

          // Returns once count reaches 1998, so at most 1998 phrases are kept.
          if (count + 2 >= 2000)
          {
            return count;
          }
        }
      }
      else
      {
        // After at least one hit, the first non-matching record ends the run. Before any hit, only
        // an Id above the target ends the scan.
        if (count > 0)
        {
          return count;
        }

        if (target < dataRecord.Id)
        {
          return count;
        }
      }

      // Stops after the record at index dataCount - 1 has been read.
      if (mid > header.dataCount - 2)
      {
        return count;
      }
    }
  }

  /// <summary>
  /// Copies one phrases slot out, with the order formatted by its own format string.
  /// </summary>
  internal int GetPhrase(int iIndex, out string strpOrder, out string strpPhrase, out string strpDetail)
  {
    strpOrder = "";
    strpPhrase = "";
    strpDetail = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (iIndex >= 2000)
    {
      return -1;
    }

    strpOrder = phrases[iIndex].Order.ToString(Module.DecodeString("", 6));
    strpPhrase = phrases[iIndex].Phrase;
    strpDetail = phrases[iIndex].Detail;
    return 1;
  }

  /// <summary>
  /// Keeps only the digit characters of strpText, appends a fixed suffix, and parses the first six
  /// characters into rangeKey; for example, "12-34" keeps "1234" before the suffix. It then finds
  /// the range entry with exactly that key. It returns -1 when no entry has that key; otherwise it
  /// sets mhleft and mhrigt and returns 0.
  /// </summary>
  private int FindRange(string strpText, ref ulong rangeKey, bool bSpan)
  {
    StringBuilder digits = new StringBuilder(32);

    for (int i = 0; strpText.Length > i; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        digits.Append(strpText.Substring(i, 1));
      }
    }

    digits.Append(Module.DecodeString("", 1));
    // Fewer than six characters after the suffix makes Substring throw.
    rangeKey = uint.Parse(digits.ToString().Substring(0, 6));

    // Resets the shared count and the static window before the lookup, so a miss leaves the window
    // at 0..0.
    count = 0;
    mhleft = 0;
    mhrigt = 0;

    ulong low = 0;
    ulong high = header.rangeCount - 1;
    ulong mid = (high + low) / 2;

    if (ranges[0].Key == rangeKey)
    {
      mid = 0;
      low = 0;
    }
    else
    {
      // When the key is the last entry, starting mid at rangeCount - 2 makes the loop stop at once
      // with mid equal to low, so mid + 1 lands on the last entry. With a range count of 2, the
      // loop is skipped and mid + 1 = 1.
      if (ranges[header.rangeCount - 1].Key == rangeKey)
      {
        mid = header.rangeCount - 2;
      }

      while (mid != low)
      {
        if (ranges[mid].Key >= rangeKey)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }

      mid++;
    }

    if (ranges[mid].Key != rangeKey)
    {
      return -1;
    }

    // bSpan uses the entry's span of position records; otherwise the window is the entry's single
    // Index.
    if (bSpan)
    {
      mhleft = ranges[mid].Start;
      mhrigt = ranges[mid].End;
    }
    else
    {
      mhleft = ranges[mid].Index;
      mhrigt = ranges[mid].Index;
    }

    return 0;
  }

  /// <summary>
  /// Same key lookup as FindRange, with its own suffix. It then picks, within the entry's span, the
  /// one position whose data-record group (Id / 1000, formatted) equals strpCode and has the
  /// largest Offset.
  /// </summary>
  private int FindRangeByGroup(string strpText, string strpCode)
  {
    StringBuilder digits = new StringBuilder(32);

    for (int i = 0; strpText.Length > i; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        digits.Append(strpText.Substring(i, 1));
      }
    }

    digits.Append(Module.DecodeString("", 13));
    ulong rangeKey = uint.Parse(digits.ToString().Substring(0, 6));

    mhleft = 0;
    mhrigt = 0;

    ulong low = 0;
    ulong high = header.rangeCount - 1;
    ulong mid = (high + low) / 2;

    if (ranges[0].Key == rangeKey)
    {
      mid = 0;
      low = 0;
    }
    else
    {
      if (ranges[header.rangeCount - 1].Key == rangeKey)
      {
        mid = header.rangeCount - 2;
      }

      while (mid != low)
      {
        if (ranges[mid].Key >= rangeKey)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }

      mid++;
    }

    if (ranges[mid].Key != rangeKey)
    {
      return -1;
    }

    // A strict comparison keeps the earliest position on ties. If no position matches, the method
    // still returns 0 with the window left at position 0.
    ulong best = 0;
    ulong position = ranges[mid].Start;

    while (position <= ranges[mid].End)
    {
      positionReader.BaseStream.Seek((long)(position++ * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      dataReader.BaseStream.Seek((long)(positionRecord.Length * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      ulong group = dataRecord.Id / 1000;

      if (strpCode == group.ToString(Module.DecodeString("", 13)) && best < positionRecord.Offset)
      {
        best = positionRecord.Offset;
        // The subtraction undoes the post-increment made at the seek, so the window names the
        // record just read.
        mhleft = position - 1;
        mhrigt = position - 1;
      }
    }

    return 0;
  }

  /// <summary>
  /// Like FindRangeByGroup, but it compares the full formatted data-record Id with strpCode instead
  /// of its thousands group.
  /// </summary>
  private int FindRangeByCode(string strpText, string strpCode)
  {
    StringBuilder digits = new StringBuilder(32);

    for (int i = 0; strpText.Length > i; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        digits.Append(strpText.Substring(i, 1));
      }
    }

    digits.Append(Module.DecodeString("", 10));
    ulong rangeKey = uint.Parse(digits.ToString().Substring(0, 6));

    mhleft = 0;
    mhrigt = 0;

    ulong low = 0;
    ulong high = header.rangeCount - 1;
    ulong mid = (high + low) / 2;

    if (ranges[0].Key == rangeKey)
    {
      mid = 0;
      low = 0;
    }
    else
    {
      if (ranges[header.rangeCount - 1].Key == rangeKey)
      {
        mid = header.rangeCount - 2;
      }

      while (mid != low)
      {
        if (ranges[mid].Key >= rangeKey)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }

      mid++;
    }

    if (ranges[mid].Key != rangeKey)
    {
      return -1;
    }

    ulong best = 0;
    ulong position = ranges[mid].Start;

    while (position <= ranges[mid].End)
    {
      positionReader.BaseStream.Seek((long)(position++ * PositionRecord.RecordSize), SeekOrigin.Begin);
      positionRecord.Start = positionReader.ReadUInt32();
      positionRecord.End = positionReader.ReadUInt32();
      positionRecord.Offset = positionReader.ReadUInt32();
      positionRecord.Length = positionReader.ReadUInt32();

      dataReader.BaseStream.Seek((long)(positionRecord.Length * DataRecord.RecordSize), SeekOrigin.Begin);
      dataRecord.Id = dataReader.ReadUInt32();
      dataRecord.Rank = dataReader.ReadUInt32();
      dataRecord.Kind = dataReader.ReadByte();
      dataRecord.Offset = dataReader.ReadUInt32();

      if (strpCode == dataRecord.Id.ToString(Module.DecodeString("", 10)) && best < positionRecord.Offset)
      {
        best = positionRecord.Offset;
        mhleft = position - 1;
        mhrigt = position - 1;
      }
    }

    return 0;
  }

  /// <summary>
  /// Sends a query to a search by its total character count, not its digit count. Three characters
  /// go to SearchShort, five or six to SearchMedium, and seven or eight to SearchLong. Null, empty
  /// and any other length return 0 without resetting result.
  /// </summary>
  internal int Query(string strpText)
  {
    if (!m_bOpen)
    {
      return -1;
    }

    if (strpText == null)
    {
      return 0;
    }

    int length = strpText.Length;

    if (length == 0)
    {
      return 0;
    }

    if (length == 3)
    {
      return SearchShort(strpText);
    }

    if (length == 5 || length == 6)
    {
      return SearchMedium(strpText);
    }

    if (length == 7 || length == 8)
    {
      return SearchLong(strpText);
    }

    return 0;
  }

  /// <summary>
  /// Copies one details slot out for indexes below 2000, with the rank formatted. Slots past the
  /// last search's count keep older values.
  /// </summary>
  internal int GetDetail(int iIndex, out string strpHeadword, out string strpPronunciation, out string strpGloss, out string strpSense, out string strpExample, out string strpNote, out string strpCategory, out string strpSource, out string strpTag, out string strpAlternate, out string strpRank)
  {
    strpHeadword = "";
    strpPronunciation = "";
    strpGloss = "";
    strpSense = "";
    strpExample = "";
    strpNote = "";
    strpCategory = "";
    strpSource = "";
    strpTag = "";
    strpAlternate = "";
    strpRank = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (iIndex >= 2000)
    {
      return -1;
    }

    strpHeadword = details[iIndex].Headword;
    strpPronunciation = details[iIndex].Pronunciation;
    strpGloss = details[iIndex].Gloss;
    strpSense = details[iIndex].Sense;
    strpExample = details[iIndex].Example;
    strpNote = details[iIndex].Note;
    strpCategory = details[iIndex].Category;
    strpSource = details[iIndex].Source;
    strpTag = details[iIndex].Tag;
    strpAlternate = details[iIndex].Alternate;
    strpRank = details[iIndex].Rank.ToString(Module.DecodeString("", 13));
    return 1;
  }

  /// <summary>
  /// Builds a seven-digit key from the digits of strpText plus a fixed suffix and finds the index
  /// records with that Id. It collects data records whose Rank equals the key into details. It
  /// fills result with two fields from the matched index record and four from the chunk of the
  /// first hit. It returns the hit count.
  /// </summary>
  private int SearchLong(string strpText)
  {
    long firstCode = -1L;
    int offset;
    int read;

    result.Id = 0;
    result.Count = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    StringBuilder digits = new StringBuilder(32);

    for (int i = 0; strpText.Length > i; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        digits.Append(strpText.Substring(i, 1));
      }
    }

    digits.Append(Module.DecodeString("", 2));
    ulong key = uint.Parse(digits.ToString().Substring(0, 7));

    count = 0;
    ulong low = 0;
    // blockCount is used as the number of 44-byte index records.
    ulong high = header.blockCount - 1;
    ulong mid = (high + low) / 2;

    // Record 0 is tested separately because the lower-bound loop always leaves its candidate at
    // mid + 1.
    indexReader.BaseStream.Seek(0, SeekOrigin.Begin);
    indexRecord.Id = indexReader.ReadUInt32();
    indexRecord.Position = indexReader.ReadUInt32();
    indexRecord.Payload = indexReader.ReadBytes(36);

    bool bAdvance = true;

    if (indexRecord.Id == key)
    {
      mid = 0;
      low = 0;
      bAdvance = false;
    }
    else
    {
      while (mid != low)
      {
        indexReader.BaseStream.Seek((long)(mid * IndexRecord.RecordSize), SeekOrigin.Begin);
        indexRecord.Id = indexReader.ReadUInt32();
        indexRecord.Position = indexReader.ReadUInt32();
        indexRecord.Payload = indexReader.ReadBytes(36);

        if (indexRecord.Id >= key)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    while (true)
    {
      if (bAdvance)
      {
        mid++;
      }
      else
      {
        bAdvance = true;
      }

      if (header.blockCount - 1 < mid)
      {
        break;
      }

      indexReader.BaseStream.Seek((long)(mid * IndexRecord.RecordSize), SeekOrigin.Begin);
      indexRecord.Id = indexReader.ReadUInt32();
      indexRecord.Position = indexReader.ReadUInt32();
      indexRecord.Payload = indexReader.ReadBytes(36);

      ulong next = indexRecord.Position;

      // On an exact Id match, romaji and reference come from the index record's payload, and
      // firstCode is set to 0 as a marker that the first hit's Id should be captured.
      if (indexRecord.Id == key)
      {
        result.Id = indexRecord.Id;
        firstCode = 0L;
        offset = 0;
        read = archive.ReadField(0, out result.Romaji, indexRecord.Payload, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out result.Reference, indexRecord.Payload, offset);
        Trace.Assert(read != -1);
      }

      if (indexRecord.Id > key)
      {
        break;
      }

      // Counts consecutive misses. With MHLIMIT at 250, the 250th miss in a row ends the walk, and
      // each hit resets the counter to 250.
      int remaining = (int)MHLIMIT;

      while (next <= header.dataCount - 1)
      {
        dataReader.BaseStream.Seek((long)(next++ * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        // Rank, not Id, links a data record to the query key.
        if (dataRecord.Rank != key)
        {
          remaining--;

          if (remaining > 0)
          {
            continue;
          }

          break;
        }

        remaining = (int)MHLIMIT;
        details[count].Code = dataRecord.Id;
        details[count].Rank = dataRecord.Rank;

        if (firstCode == 0L)
        {
          firstCode = (long)dataRecord.Id;
        }

        // The chunk is found by a linear scan. If no chunk matches, the slot keeps the
        // headword-to-sense values it held before.
        for (ulong i = 0; i < header.chunkCount; i++)
        {
          if (dataRecord.Id == chunks[i].Key)
          {
            offset = 0;
            read = archive.ReadField(0, out details[count].Headword, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Pronunciation, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(0, out details[count].Gloss, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Sense, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            break;
          }
        }

        textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
        ulong length = textReader.ReadUInt32();
        byte[] bytes = textReader.ReadBytes((int)length);

        // The text payload supplies six fields in this order: example, note, tag, alternate,
        // category and source.
        offset = 0;
        read = archive.ReadField(0, out details[count].Example, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Note, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Tag, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Alternate, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Category, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count++].Source, bytes, offset);
        Trace.Assert(read != -1);

        if (count >= 2000)
        {
          break;
        }
      }

      // Any hits from one index record end the outer loop, so later index records add nothing.
      if (count > 0)
      {
        break;
      }
    }

    if (count <= 0)
    {
      return count;
    }

    // firstCode stays -1 when no index record had exactly this key, and result then keeps only
    // what was set above.
    if (firstCode <= 0L)
    {
      return count;
    }

    for (ulong i = 0; i < header.chunkCount; i++)
    {
      if (firstCode == (long)chunks[i].Key)
      {
        offset = 0;
        read = archive.ReadField(0, out result.Kanji, chunks[i].Data, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out result.Meaning, chunks[i].Data, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out result.Kana, chunks[i].Data, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out result.Notes, chunks[i].Data, offset);
        Trace.Assert(read != -1);
        break;
      }
    }

    return count;
  }

  /// <summary>
  /// Uses the first three digits of strpText as a page key. It fills result from the matching page
  /// record, then walks index records starting at that record's Remaining while Id / 10000 equals
  /// the key; for key 123, that means Ids 1230000 to 1239999. Every data record whose Rank equals
  /// the index Id goes into details.
  /// </summary>
  private int SearchShort(string strpText)
  {
    int digitCount = 0;
    int offset;
    int read;

    result.Id = 0;
    result.Count = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    string strKey = "";

    for (int i = 0; strpText.Length > i && digitCount < 3; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        strKey = strKey.Insert(digitCount, strpText.Substring(i, 1));
        digitCount++;
      }
    }

    if (digitCount == 0)
    {
      return 0;
    }

    // Fewer than three digits still parse; for example, "a7b" gives key 7.
    ulong key = uint.Parse(strKey);
    count = 0;
    ulong low = 0;
    // The binary search probes the page stream by record number, with 56 bytes per record.
    ulong high = header.pageCount - 1;
    ulong mid = (high + low) / 2;

    pageReader.BaseStream.Seek(0, SeekOrigin.Begin);
    blockRecord.Key = pageReader.ReadUInt32();
    blockRecord.Remaining = pageReader.ReadUInt32();
    blockRecord.Payload = pageReader.ReadBytes(48);

    if (blockRecord.Key == key)
    {
      mid = 0;
      low = 0;
    }
    else
    {
      while (mid != low)
      {
        pageReader.BaseStream.Seek((long)(mid * BlockRecord.RecordSize), SeekOrigin.Begin);
        blockRecord.Key = pageReader.ReadUInt32();
        blockRecord.Remaining = pageReader.ReadUInt32();
        blockRecord.Payload = pageReader.ReadBytes(48);

        // Unlike the other lower-bound loops, this one stops as soon as it lands on the exact key.
        if (blockRecord.Key == key)
        {
          break;
        }

        if (blockRecord.Key >= key)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    // If the search ended short of the key, reading continues sequentially from the stream's
    // current position until it finds the key or reaches the end.
    while (blockRecord.Key != key)
    {
      if (pageReader.BaseStream.Length == pageReader.BaseStream.Position)
      {
        break;
      }

      blockRecord.Key = pageReader.ReadUInt32();
      blockRecord.Remaining = pageReader.ReadUInt32();
      blockRecord.Payload = pageReader.ReadBytes(48);
    }

    if (blockRecord.Key == key)
    {
      result.Id = blockRecord.Key;
      offset = 0;
      read = archive.ReadField(0, out result.Kanji, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Meaning, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(0, out result.Kana, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Notes, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      result.Romaji = "";
      result.Reference = "";
    }

    // The decrement and the loop's leading increment cancel out, so the first index record read is
    // the one at Remaining. A Remaining of 0 wraps around to ulong.MaxValue and back to 0.
    blockRecord.Remaining--;
    mid = blockRecord.Remaining;

    while (true)
    {
      mid++;

      if (header.blockCount - 1 < mid)
      {
        return count;
      }

      indexReader.BaseStream.Seek((long)(mid * IndexRecord.RecordSize), SeekOrigin.Begin);
      indexRecord.Id = indexReader.ReadUInt32();
      indexRecord.Position = indexReader.ReadUInt32();
      indexRecord.Payload = indexReader.ReadBytes(36);

      if (indexRecord.Id / 10000 != key)
      {
        return count;
      }

      ulong next = indexRecord.Position;
      ulong code = indexRecord.Id;
      // Same consecutive-miss limit as in SearchLong; here the index record's Id is matched
      // against each data record's Rank.
      int remaining = (int)MHLIMIT;

      while (next <= header.dataCount - 1)
      {
        dataReader.BaseStream.Seek((long)(next++ * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        if (dataRecord.Rank != code)
        {
          remaining--;

          if (remaining > 0)
          {
            continue;
          }

          break;
        }

        remaining = (int)MHLIMIT;
        details[count].Code = dataRecord.Id;
        details[count].Rank = dataRecord.Rank;

        for (ulong i = 0; i < header.chunkCount; i++)
        {
          if (dataRecord.Id == chunks[i].Key)
          {
            offset = 0;
            read = archive.ReadField(0, out details[count].Headword, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Pronunciation, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(0, out details[count].Gloss, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Sense, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            break;
          }
        }

        textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
        ulong length = textReader.ReadUInt32();
        byte[] bytes = textReader.ReadBytes((int)length);

        offset = 0;
        read = archive.ReadField(0, out details[count].Example, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Note, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Tag, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Alternate, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Category, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count++].Source, bytes, offset);
        Trace.Assert(read != -1);

        if (count >= 2000)
        {
          break;
        }
      }

      // A full details array ends the whole search, not just the current index record.
      if (count >= 2000)
      {
        return count;
      }
    }
  }

  /// <summary>
  /// Uses up to six digits as a key in the extra stream and fills all six result fields from the
  /// matching record. It then walks index records starting at that record's Remaining while Id /
  /// 100 equals the key; for key 123456, that means Ids 12345600 to 12345699. It collects details
  /// the same way SearchShort does.
  /// </summary>
  private int SearchMedium(string strpText)
  {
    int digitCount = 0;
    int offset;
    int read;

    result.Id = 0;
    result.Count = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    string strKey = "";

    for (int i = 0; strpText.Length > i && digitCount < 6; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        strKey = strKey.Insert(digitCount, strpText.Substring(i, 1));
        digitCount++;
      }
    }

    if (digitCount == 0)
    {
      return 0;
    }

    ulong key = uint.Parse(strKey);
    count = 0;
    ulong low = 0;
    // indexCount is used as the number of 56-byte records in the extra stream.
    ulong high = header.indexCount - 1;
    ulong mid = (high + low) / 2;

    extraReader.BaseStream.Seek(0, SeekOrigin.Begin);
    blockRecord.Key = extraReader.ReadUInt32();
    blockRecord.Remaining = extraReader.ReadUInt32();
    blockRecord.Payload = extraReader.ReadBytes(48);

    if (blockRecord.Key == key)
    {
      mid = 0;
      low = 0;
    }
    else
    {
      while (mid != low)
      {
        extraReader.BaseStream.Seek((long)(mid * BlockRecord.RecordSize), SeekOrigin.Begin);
        blockRecord.Key = extraReader.ReadUInt32();
        blockRecord.Remaining = extraReader.ReadUInt32();
        blockRecord.Payload = extraReader.ReadBytes(48);

        if (blockRecord.Key == key)
        {
          break;
        }

        if (blockRecord.Key >= key)
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    // When the search did not land on the key, only the one record that follows is tried, unlike
    // the open-ended scan in SearchShort.
    if (blockRecord.Key != key)
    {
      blockRecord.Key = extraReader.ReadUInt32();
      blockRecord.Remaining = extraReader.ReadUInt32();
      blockRecord.Payload = extraReader.ReadBytes(48);
    }

    if (blockRecord.Key == key)
    {
      result.Id = blockRecord.Key;
      offset = 0;
      // The payload holds six fields: kanji, meaning, kana, notes, romaji and reference.
      read = archive.ReadField(0, out result.Kanji, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Meaning, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(0, out result.Kana, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Notes, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(0, out result.Romaji, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Reference, blockRecord.Payload, offset);
      Trace.Assert(read != -1);
    }

    blockRecord.Remaining--;
    mid = blockRecord.Remaining;

    while (true)
    {
      mid++;

      if (header.blockCount - 1 < mid)
      {
        return count;
      }

      indexReader.BaseStream.Seek((long)(mid * IndexRecord.RecordSize), SeekOrigin.Begin);
      indexRecord.Id = indexReader.ReadUInt32();
      indexRecord.Position = indexReader.ReadUInt32();
      indexRecord.Payload = indexReader.ReadBytes(36);

      if (indexRecord.Id / 100 != key)
      {
        return count;
      }

      ulong next = indexRecord.Position;
      ulong code = indexRecord.Id;
      int remaining = (int)MHLIMIT;

      while (next <= header.dataCount - 1)
      {
        dataReader.BaseStream.Seek((long)(next++ * DataRecord.RecordSize), SeekOrigin.Begin);
        dataRecord.Id = dataReader.ReadUInt32();
        dataRecord.Rank = dataReader.ReadUInt32();
        dataRecord.Kind = dataReader.ReadByte();
        dataRecord.Offset = dataReader.ReadUInt32();

        if (dataRecord.Rank != code)
        {
          remaining--;

          if (remaining > 0)
          {
            continue;
          }

          break;
        }

        remaining = (int)MHLIMIT;
        details[count].Code = dataRecord.Id;
        details[count].Rank = dataRecord.Rank;

        for (ulong i = 0; i < header.chunkCount; i++)
        {
          if (dataRecord.Id == chunks[i].Key)
          {
            offset = 0;
            read = archive.ReadField(0, out details[count].Headword, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Pronunciation, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(0, out details[count].Gloss, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            offset += read;
            read = archive.ReadField(1, out details[count].Sense, chunks[i].Data, offset);
            Trace.Assert(read != -1);
            break;
          }
        }

        textReader.BaseStream.Seek((long)dataRecord.Offset, SeekOrigin.Begin);
        ulong length = textReader.ReadUInt32();
        byte[] bytes = textReader.ReadBytes((int)length);

        offset = 0;
        read = archive.ReadField(0, out details[count].Example, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Note, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Tag, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count].Alternate, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(0, out details[count].Category, bytes, offset);
        Trace.Assert(read != -1);
        offset += read;
        read = archive.ReadField(1, out details[count++].Source, bytes, offset);
        Trace.Assert(read != -1);

        if (count >= 2000)
        {
          break;
        }
      }

      if (count >= 2000)
      {
        return count;
      }
    }
  }

  /// <summary>
  /// Takes one or two characters, parses their digits, and asks lookupTable for two strings. It
  /// returns 1 on a hit and 0 for longer, empty or digit-free input or a miss.
  /// </summary>
  internal int SplitKey(string strpText, out string strpFirst, out string strpSecond)
  {
    strpFirst = "";
    strpSecond = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (strpText.Length > 2)
    {
      return 0;
    }

    if (strpText.Length == 0)
    {
      return 0;
    }

    int digitCount = 0;
    string strDigits = "";

    for (int i = 0; i < strpText.Length; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        strDigits = strDigits.Insert(digitCount, strpText.Substring(i, 1));
        digitCount++;
      }
    }

    if (digitCount == 0)
    {
      return 0;
    }

    int number = int.Parse(strDigits);

    if (!lookupTable.TryGetEntry(number, out strpFirst, out strpSecond))
    {
      return 0;
    }

    return 1;
  }

  /// <summary>
  /// Counts the chunks whose formatted key shares a prefix with the number in strpText, and fills
  /// result from the first of them. The number is stored in lastKey for GetNeighbor. It returns the
  /// match count, 0 for input outside 1 to 47999, or -1 when not open or the chunk table is empty.
  /// </summary>
  internal int MatchKey(string strpText)
  {
    int matches = 0;
    int length = 2;

    lastKey = 0;
    result.Id = 0;
    result.Count = 0;

    if (!m_bOpen)
    {
      return -1;
    }

    if (header.chunkCount <= 0)
    {
      return -1;
    }

    int digitCount = 0;
    string strDigits = "";

    for (int i = 0; i < strpText.Length; i++)
    {
      if (char.IsNumber(strpText, i))
      {
        strDigits = strDigits.Insert(digitCount, strpText.Substring(i, 1));
        digitCount++;
      }
    }

    if (digitCount == 0)
    {
      return 0;
    }

    int number = int.Parse(strDigits);

    if (number <= 0)
    {
      return 0;
    }

    if (number > 47999)
    {
      return 0;
    }

    lastKey = number;
    ulong low = 0;
    // high starts at chunkCount, one past the last index, unlike the other searches.
    ulong high = header.chunkCount;
    ulong mid = (high + low) / 2;
    ulong first = 0;
    string strKey = chunks[0].Key.ToString(Module.DecodeString("", 14));
    string strTarget;

    // Numbers above 47 compare the first five characters of the formatted form. Numbers up to 47
    // have a suffix appended and compare only the first two characters, which matches a whole
    // group.
    if (number > 47)
    {
      strTarget = number.ToString(Module.DecodeString("", 14));
      length = 5;
    }
    else
    {
      strTarget = number.ToString(Module.DecodeString("", 14)) + Module.DecodeString("", 14);
    }

    bool bAdvance = true;

    // A match at chunk 0 is processed without the first increment, as in the data-stream searches.
    if (strKey.Substring(0, length) == strTarget.Substring(0, length))
    {
      mid = 0;
      low = 0;
      bAdvance = false;
    }
    else
    {
      while (mid != low)
      {
        // The bound is the numeric value of the target string, suffix included.
        if (chunks[mid].Key >= ulong.Parse(strTarget))
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    ulong total = (ulong)chunks.Length;

    // Counts the run of consecutive chunks whose prefix matches and remembers where the run
    // starts.
    while (true)
    {
      if (bAdvance)
      {
        mid++;
      }
      else
      {
        bAdvance = true;
      }

      if (mid >= total)
      {
        break;
      }

      strKey = chunks[mid].Key.ToString(Module.DecodeString("", 14));

      if (strKey.Substring(0, length) != strTarget.Substring(0, length))
      {
        break;
      }

      matches++;

      if (matches == 1)
      {
        first = mid;
      }
    }

    if (matches <= 0)
    {
      return matches;
    }

    // Count carries the number, which lets TakeResult accept this result even though Id is 0.
    result.Count = (ulong)number;
    int offset = 0;
    int read = archive.ReadField(0, out result.Kanji, chunks[first].Data, offset);
    Trace.Assert(read != -1);
    offset += read;
    read = archive.ReadField(1, out result.Meaning, chunks[first].Data, offset);
    Trace.Assert(read != -1);
    offset += read;

    // Only five-character matches also take kana and notes from the chunk.
    if (length != 5)
    {
      result.Kana = "";
      result.Notes = "";
    }
    else
    {
      read = archive.ReadField(0, out result.Kana, chunks[first].Data, offset);
      Trace.Assert(read != -1);
      offset += read;
      read = archive.ReadField(1, out result.Notes, chunks[first].Data, offset);
      Trace.Assert(read != -1);
    }

    result.Romaji = "";
    result.Reference = "";
    return matches;
  }

  /// <summary>
  /// Repeats MatchKey's lookup using lastKey and reads the chunk iOffset places after the first
  /// match: 0 is the first match and 2 is the third. It returns the key from its third character
  /// on, plus the chunk's third and fourth fields. It returns 0 when the first candidate does not
  /// share the prefix.
  /// </summary>
  internal int GetNeighbor(int iOffset, out string strpCode, out string strpFirst, out string strpSecond)
  {
    int length = 2;
    strpCode = "";
    strpFirst = "";
    strpSecond = "";

    if (!m_bOpen)
    {
      return -1;
    }

    if (header.chunkCount <= 0)
    {
      return -1;
    }

    int number = lastKey;
    int low = 0;
    int high = (int)header.chunkCount;
    int mid = (high + low) / 2;
    string strKey = chunks[0].Key.ToString(Module.DecodeString("", 1));
    string strTarget;

    // Unlike MatchKey, a lastKey below 1 also takes the five-character path; this includes the 0
    // left by a MatchKey call that rejected its input.
    if (number < 1 || number > 47)
    {
      strTarget = number.ToString(Module.DecodeString("", 1));
      length = 5;
    }
    else
    {
      strTarget = number.ToString(Module.DecodeString("", 1)) + Module.DecodeString("", 1);
    }

    bool bAdvance = true;

    if (strKey.Substring(0, length) == strTarget.Substring(0, length))
    {
      mid = 0;
      low = 0;
      bAdvance = false;
    }
    else
    {
      while (mid != low)
      {
        if (chunks[mid].Key >= ulong.Parse(strTarget))
        {
          high = mid;
        }
        else
        {
          low = mid;
        }

        mid = (high + low) / 2;
      }
    }

    // Mirrors MatchKey: unless chunk 0 matched, the first candidate is mid + 1.
    if (bAdvance)
    {
      mid++;
    }

    strKey = chunks[mid].Key.ToString(Module.DecodeString("", 1));

    // Only the first candidate is checked against the prefix. The offset chunk is read without
    // checking whether it still belongs to the run.
    if (strKey.Substring(0, length) != strTarget.Substring(0, length))
    {
      return 0;
    }

    strKey = chunks[mid + iOffset].Key.ToString(Module.DecodeString("", 1));
    strpCode = strKey.Substring(2);

    string strSkipped;
    int offset = 0;
    int read = archive.ReadField(0, out strSkipped, chunks[mid + iOffset].Data, offset);
    Trace.Assert(read != -1);
    offset += read;
    read = archive.ReadField(1, out strSkipped, chunks[mid + iOffset].Data, offset);
    Trace.Assert(read != -1);
    offset += read;
    read = archive.ReadField(0, out strpFirst, chunks[mid + iOffset].Data, offset);
    Trace.Assert(read != -1);
    offset += read;
    read = archive.ReadField(1, out strpSecond, chunks[mid + iOffset].Data, offset);
    Trace.Assert(read != -1);
    return 1;
  }

  /// <summary>
  /// Returns result when its Id is between 1 and 9999999, as set by the Query searches, or its
  /// Count is between 1 and 99999, as set by MatchKey. Both reset these to 0 at the start, so a
  /// failed search gives -1 and empty strings.
  /// </summary>
  internal int TakeResult(out string strpKanji, out string strpMeaning, out string strpKana, out string strpNotes, out string strpRomaji, out string strpReference)
  {
    if ((result.Id >= 1 && result.Id <= 9999999) || (result.Count >= 1 && result.Count <= 99999))
    {
      strpKanji = result.Kanji;
      strpMeaning = result.Meaning;
      strpKana = result.Kana;
      strpNotes = result.Notes;
      strpRomaji = result.Romaji;
      strpReference = result.Reference;
      return 1;
    }

    strpKanji = "";
    strpMeaning = "";
    strpKana = "";
    strpNotes = "";
    strpRomaji = "";
    strpReference = "";
    return -1;
  }
}
