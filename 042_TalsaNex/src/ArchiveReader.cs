/*
 * Looks up records in an archive made of several files that share one path prefix, either by a
 * numeric key or by a text pattern within an area code. Open reads a header and three nested
 * lookup tables into memory: entries own ranges of blocks, and blocks own ranges of index entries.
 * It keeps the code, page and text streams open for later lookups. Every lookup walks entries,
 * then blocks, then index entries, then code positions; each position's 32-bit code gives a page
 * offset, and FillRecord decodes the page into the pages slot at count. Open must succeed before
 * FindIndex and ReadRecords, and FindPage must succeed before ReadRecords returns anything but -2.
 * Results are read back through Count, GetRecordFields, GetPages and MergeRecords, and the TRACE
 * define keeps the Trace.Assert checks compiled.
 */
#define TRACE

using System;
using System.Diagnostics;
using System.IO;
using System.Text;

internal class ArchiveReader
	{
	/// <summary>
	/// Largest value a UInt32 can hold; FindFirst returns it to mean that no code position in the
	/// range carries the wanted code.
	/// </summary>
	private const ulong NotFound = 4294967295ul;

	/// <summary>
	/// Set only after Open has read every table and HasConsistentTables has accepted them; Close
	/// clears it, and every lookup returns -1 while it is false.
	/// </summary>
	private bool loaded;
	/// <summary>
	/// True when the optional extra file exists; in mode 1 the table file must also exist, and any
	/// mode other than 0 or 1 forces it to false.
	/// </summary>
	private bool hasTextFiles;
	/// <summary>
	/// Set only in mode 0. When the header file is missing, Open still returns Success with this
	/// flag set, but loaded stays false, so lookups keep returning -1.
	/// </summary>
	private bool baseReady;
	/// <summary>
	/// Open mode as passed to Open. It is part of every file name as mode + 1; modes 1 and 3 carry
	/// extra page fields, and modes 2 and 3 turn off the read limit in ReadRecords.
	/// </summary>
	private int mode;
	private IndexBuffer indexBuffer;
	/// <summary>
	/// Registry values read at the end of Open and passed to AddressConverter when GetRecordFields
	/// builds a value.
	/// </summary>
	private int primaryCount;
	private int secondaryCount;
	private FileStream codeStream;
	private FileStream pageStream;
	private FileStream extraStream;
	private FileStream textStream;
	private FileStream tableStream;
	private BinaryReader codeReader;
	private BinaryReader pageReader;
	private BinaryReader extraReader;
	private BinaryReader textReader;
	private BinaryReader tableReader;
	private ByteScanner header;
	private RecordEntry[] entries;
	private BlockEntry[] blocks;
	private IndexEntry[] indexEntries;
	/// <summary>
	/// Last code read by ReadCode, shared by FindFirst, the scan loops and FillRecord, which puts
	/// Remainder into the record name; callers rely on it being the code at the position just read.
	/// </summary>
	private Reader current;
	/// <summary>
	/// Last page read by ReadPage; FillRecord parses Data and uses Length as the base of the text
	/// position.
	/// </summary>
	private PageBuffer page;
	/// <summary>
	/// Result slots, one more than capacity; the slot at index count also serves as scratch for the
	/// candidate being tested.
	/// </summary>
	private PageRecord[] pages;
	private int count;
	/// <summary>
	/// Number of FindIndex matches dropped because their value began with the excluded prefix.
	/// </summary>
	private int skipped;
	/// <summary>
	/// Upper bound on take and on the slots a search may fill; Reset and Reconfigure cap it at
	/// 10000.
	/// </summary>
	private int capacity;
	private string basePath;
	/// <summary>
	/// Set by a successful FindPage; ReadRecords returns -2 until it is true.
	/// </summary>
	private bool licensed;
	private long storedOffset;
	/// <summary>
	/// Set when FindPage receives the special name and code pair; NormalizeRecords does nothing
	/// unless it is set.
	/// </summary>
	private bool truncateNames;

	/// <summary>
	/// indexBuffer must be created before Reset, because Reset calls Close, which calls
	/// indexBuffer.ClearState. Reset(101) gives 102 slots.
	/// </summary>
	public ArchiveReader()
		{
		indexBuffer = new IndexBuffer();
		Reset(101);
		basePath = "";
		licensed = false;
		storedOffset = 0L;
		truncateNames = false;
		}

	/// <summary>
	/// Closes everything, then reallocates the result array. For example, Reset(20000) sets
	/// capacity to 10000 and allocates 10001 slots.
	/// </summary>
	private void Reset(int size)
		{
		Close();
		pages = null;
		if (size <= 10000)
			{
			capacity = size;
			}
		else
			{
			capacity = 10000;
			}
		pages = new PageRecord[capacity + 1];
		count = 0;
		}

	/// <summary>
	/// Applies the same cap as Reset but leaves the streams, tables and count as they are; only the
	/// result array is replaced.
	/// </summary>
	internal void Reconfigure(int size)
		{
		pages = null;
		if (size <= 10000)
			{
			capacity = size;
			}
		else
			{
			capacity = 10000;
			}
		pages = new PageRecord[capacity + 1];
		}

	/// <summary>
	/// Releases the streams and readers, then clears the tables, flags, base path and counters;
	/// always returns 0. Open calls it on every failure path.
	/// </summary>
	internal int Close()
		{
		indexBuffer.ClearState();
		if (codeStream != null)
			{
			codeStream.Close();
			}
		if (pageStream != null)
			{
			pageStream.Close();
			}
		if (extraStream != null)
			{
			extraStream.Close();
			}
		if (textStream != null)
			{
			textStream.Close();
			}
		if (codeReader != null)
			{
			codeReader.Close();
			}
		if (pageReader != null)
			{
			pageReader.Close();
			}
		if (extraReader != null)
			{
			extraReader.Close();
			}
		if (textReader != null)
			{
			textReader.Close();
			}
		// Only mode 1 opens the table stream, so only mode 1 closes it.
		if (mode == 1)
			{
			if (tableStream != null)
				{
				tableStream.Close();
				}
			if (tableReader != null)
				{
				tableReader.Close();
				}
			}
		loaded = false;
		hasTextFiles = false;
		baseReady = false;
		entries = null;
		blocks = null;
		indexEntries = null;
		basePath = "";
		count = 0;
		skipped = 0;
		return 0;
		}

	/// <summary>
	/// Returns the live array: entries past Count() can still hold data from earlier searches.
	/// </summary>
	internal PageRecord[] GetPages()
		{
		return pages;
		}

	/// <summary>
	/// Files are checked and opened in a fixed order: header, entries, blocks, index, codes, pages,
	/// the optional extra file, texts, then the table file in mode 1. A required file that is
	/// missing makes Open call Close and return Failure. After the streams are open, the tables are
	/// read, size and consistency checks run, and finally the drive and activation check runs.
	/// </summary>
	internal OpenResult Open(string path, int openMode)
		{
		FileStream headerStream;
		FileStream entryStream;
		FileStream blockStream;
		FileStream indexStream;
		// Stored first so that any Close on a failure path closes the right set of streams.
		mode = openMode;
		if (!indexBuffer.Load(path, openMode))
			{
			return OpenResult.Failure;
			}
		// Common prefix for every file name: the path, a separator from Module.DecodeString and
		// mode + 1; each file then adds its own suffix.
		string prefix = path + Module.DecodeString("", 8) + (mode + 1).ToString();
		// In mode 0 a missing header file is not an error, but nothing is loaded.
		if (mode == 0)
			{
			if (!File.Exists(prefix + Module.DecodeString("", 8)))
				{
				baseReady = true;
				return OpenResult.Success;
				}
			headerStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
			baseReady = true;
			}
		else
			{
			if (!File.Exists(prefix + Module.DecodeString("", 8)))
				{
				Close();
				return OpenResult.Failure;
				}
			headerStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
			}
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		entryStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		blockStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		indexStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		codeStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		codeReader = new BinaryReader(codeStream);
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		pageStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		pageReader = new BinaryReader(pageStream);
		// The extra file is optional; whether it exists decides hasTextFiles.
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			hasTextFiles = false;
			}
		else
			{
			extraStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
			extraReader = new BinaryReader(extraStream);
			hasTextFiles = true;
			}
		if (!File.Exists(prefix + Module.DecodeString("", 8)))
			{
			Close();
			return OpenResult.Failure;
			}
		textStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
		textReader = new BinaryReader(textStream);
		if (mode == 1 && hasTextFiles)
			{
			if (!File.Exists(prefix + Module.DecodeString("", 8)))
				{
				hasTextFiles = false;
				}
			else
				{
				tableStream = new FileStream(prefix + Module.DecodeString("", 8), FileMode.Open, FileAccess.Read);
				tableReader = new BinaryReader(tableStream);
				hasTextFiles = true;
				}
			}
		else if (mode != 0)
			{
			hasTextFiles = false;
			}

		// Header layout: a character run whose length is parsed from a string, a UInt32 version,
		// two UInt16 counts (records and blocks), then four UInt32 values (index count, index
		// offset, data offset, size).
		BinaryReader headerReader = new BinaryReader(headerStream);
		header.Magic = headerReader.ReadChars(int.Parse(Module.DecodeString("8", 8)));
		header.Version = headerReader.ReadUInt32();
		header.Records = headerReader.ReadUInt16();
		header.BlockCount = headerReader.ReadUInt16();
		header.IndexCount = headerReader.ReadUInt32();
		header.IndexOffset = headerReader.ReadUInt32();
		header.DataOffset = headerReader.ReadUInt32();
		header.Size = headerReader.ReadUInt32();
		headerReader.Close();

		// Each entry record takes 27 bytes: a byte, two UInt32, a UInt16, two UInt32 and a double.
		// Each block record below takes 18 bytes. A file shorter than the header claims makes
		// BinaryReader throw.
		entries = new RecordEntry[(int)header.Records];
		BinaryReader entryReader = new BinaryReader(entryStream);
		ulong j = 0ul;
		while (j < header.Records)
			{
			entries[j].Type = entryReader.ReadByte();
			entries[j].Offset = entryReader.ReadUInt32();
			entries[j].Size = entryReader.ReadUInt32();
			entries[j].Index = entryReader.ReadUInt16();
			entries[j].Position = entryReader.ReadUInt32();
			entries[j].Limit = entryReader.ReadUInt32();
			entries[j].Ratio = entryReader.ReadDouble();
			j++;
			}
		entryReader.Close();

		blocks = new BlockEntry[(int)header.BlockCount];
		BinaryReader blockReader = new BinaryReader(blockStream);
		j = 0ul;
		while (j < header.BlockCount)
			{
			blocks[j].Code = blockReader.ReadUInt16();
			blocks[j].Start = blockReader.ReadUInt32();
			blocks[j].End = blockReader.ReadUInt32();
			blocks[j].Link = blockReader.ReadUInt32();
			blocks[j].Span = blockReader.ReadUInt32();
			j++;
			}
		blockReader.Close();

		// Each index record takes 13 bytes (UInt32, byte, UInt32, UInt32). For example, a
		// 1300-byte file holds 100 records, so a header that claims 101 fails here.
		if ((ulong)indexStream.Length / 13ul < header.IndexCount)
			{
			indexStream.Close();
			Close();
			return OpenResult.Failure;
			}
		indexEntries = new IndexEntry[header.IndexCount];
		BinaryReader indexReader = new BinaryReader(indexStream);
		j = 0ul;
		while (j < header.IndexCount)
			{
			indexEntries[j].Key = indexReader.ReadUInt32();
			indexEntries[j].Flags = indexReader.ReadByte();
			indexEntries[j].Offset = indexReader.ReadUInt32();
			indexEntries[j].Length = indexReader.ReadUInt32();
			j++;
			}
		indexReader.Close();
		headerStream.Close();
		entryStream.Close();
		blockStream.Close();
		indexStream.Close();
		// The lookup loops use entry Index and block Link as array bounds, so values past the
		// table sizes are rejected before loaded is set.
		if (!HasConsistentTables())
			{
			Close();
			return OpenResult.Failure;
			}
		loaded = true;

		// Takes the drive letter as the first character of the path and adds a suffix, then asks
		// DriveTypes what kind of drive it is.
		string drive = "";
		drive = path.Substring(0, 1) + Module.DecodeString("", 8);
		DriveTypes.DriveKind kind = DriveTypes.GetDriveKind(drive);
		string registryKey;
		string registryValue;
		string fileKey;
		string fileValue;
		ActivationChecker.TryReadRegistryPair(out registryKey, out registryValue);
		ActivationChecker.ReadEncodedKeyFile(path, out fileKey, out fileValue);
		registryKey += Module.DecodeString("", 8);
		fileKey += Module.DecodeString("", 8);
		// If neither the registry key nor the key file starts with the expected three characters,
		// only removable, fixed or CD-ROM drives are accepted; any other kind closes the archive
		// and fails.
		if (registryKey.Substring(0, 3) != Module.DecodeString("", 8) && fileKey.Substring(0, 3) != Module.DecodeString("", 8))
			{
			switch (kind)
				{
				case DriveTypes.DriveKind.Removable:
				case DriveTypes.DriveKind.Fixed:
				case DriveTypes.DriveKind.CDRom:
					break;
				default:
					Close();
					return OpenResult.Failure;
				}
			}
		primaryCount = RegistrySettings.ReadPrimaryCount();
		secondaryCount = RegistrySettings.ReadSecondaryCount();
		basePath = path;
		return OpenResult.Success;
		}

	/// <summary>
	/// Loads a time record from the folder and falls back to the current directory; if both fail it
	/// returns Missing and leaves licensed and truncateNames unchanged. Otherwise both flags are
	/// reset first, so a later failure withdraws an earlier success.
	/// </summary>
	internal SeekResult FindPage(string name, string code, string folder)
		{
		ActivationChecker.TimeRecord record = new ActivationChecker.TimeRecord();
		record.RecordFlags = 0L;
		record.RecordOffset = 0L;
		record.RecordSize = 0L;
		if (!ActivationChecker.LoadTimeRecord(folder, ref record))
			{
			string directory = Environment.CurrentDirectory;
			if (!ActivationChecker.LoadTimeRecord(directory, ref record))
				{
				return SeekResult.Missing;
				}
			}
		licensed = false;
		truncateNames = false;
		// The special name and code pair skips the key file check and marks results for
		// NormalizeRecords.
		if (name == Module.DecodeString("", 10) && code == Module.DecodeString("", 10))
			{
			truncateNames = true;
			}
		else if (!ActivationChecker.VerifyKeyFile(name, code, folder, 1L))
			{
			return SeekResult.Failed;
			}
		// Bit 0 of the record flags must be set, even for the special pair.
		if ((record.RecordFlags & 1L) != 1L)
			{
			return SeekResult.Failed;
			}
		licensed = true;
		storedOffset = record.RecordOffset;
		// Capacity only grows here. For example, a record size of 500 with capacity 101 leads to
		// 501 slots.
		if (record.RecordSize > Capacity())
			{
			Reconfigure((int)record.RecordSize);
			}
		return SeekResult.Found;
		}

	/// <summary>
	/// Keeps at most 11 accepted characters from the number; only 9 or 10 are valid. The last four
	/// become the code and the rest become the key. For example, kept characters 1234567890 give
	/// code 7890 and key 123456. Returns how many records it kept, or -1.
	/// </summary>
	internal virtual int FindIndex(string number)
		{
		count = 0;
		skipped = 0;
		if (mode == 0 && !baseReady)
			{
			return -1;
			}
		if (!loaded)
			{
			return -1;
			}
		string digits = "";
		int length = 0;
		int position = 0;
		while (position < number.Length && length < 11)
			{
			if (Module.DecodeString("", 5).IndexOf(number.Substring(position, 1)) != -1)
				{
				digits = digits.Insert(length, number.Substring(position, 1));
				length++;
				}
			position++;
			}
		if (length < 9 || length > 10)
			{
			return -1;
			}
		ushort code = ushort.Parse(digits.Substring(length - 4));
		ulong key = ulong.Parse(digits.Substring(0, length - 4));
		count = 0;
		skipped = 0;
		// An entry applies when the key lies in [Offset, Size]. Its blocks run from its Index to
		// the next entry's Index, or to BlockCount for the last entry; block Start/End and Link
		// narrow the range the same way down to the index entries.
		for (int entry = 0; entry < header.Records; entry++)
			{
			if (key < entries[entry].Offset || key > entries[entry].Size)
				{
				continue;
				}
			ushort firstBlock = entries[entry].Index;
			ushort lastBlock;
			if (entry >= header.Records - 1)
				{
				lastBlock = header.BlockCount;
				}
			else
				{
				lastBlock = entries[entry + 1].Index;
				}
			for (int block = firstBlock; block < lastBlock; block++)
				{
				if (key < blocks[block].Start || key > blocks[block].End)
					{
					continue;
					}
				ulong firstIndex = blocks[block].Link;
				ulong lastIndex;
				if (block >= header.BlockCount - 1)
					{
					lastIndex = header.IndexCount;
					}
				else
					{
					lastIndex = blocks[block + 1].Link;
					}
				for (ulong index = firstIndex; index < lastIndex; index++)
					{
					if (key != indexEntries[index].Key)
						{
						continue;
						}
					// A matching index entry owns code positions from its Offset up to the next
					// entry's Offset; the last one ends at header.IndexOffset.
					ulong first = indexEntries[index].Offset;
					ulong last;
					if (index >= header.IndexCount - 1ul)
						{
						last = header.IndexOffset;
						}
					else
						{
						last = indexEntries[index + 1ul].Offset;
						}
					// FindFirst returns the first position in the range whose code remainder
					// equals code; the loop below then walks forward through the equal run.
					ulong found = FindFirst((long)code, first, last);
					if (found == NotFound)
						{
						continue;
						}
					while (true)
						{
						// Page offset is the distance into the entry, scaled by Ratio and
						// truncated, minus the code quotient, plus 275000; Limit is added when
						// reading. For example, found 1010, Position 1000, Ratio 50 and quotient
						// 20 give 275480, which Limit 100 turns into 275580.
						ulong pageOffset = (ulong)((found - entries[entry].Position) * entries[entry].Ratio) - current.Quotient + 275000ul;
						if (ReadPage(pageOffset + entries[entry].Limit))
							{
							FillRecord(entry, block, index);
							// A record whose value begins with the excluded prefix is cleared;
							// count does not advance, so its slot is reused.
							if (!pages[count].Value.StartsWith(Module.DecodeString("", 5)))
								{
								count++;
								// Stops after 101 kept records, whatever the capacity.
								if (count == 101)
									{
									return count;
									}
								}
							else
								{
								pages[count].Kind = 0;
								pages[count].Number = 0;
								pages[count].Name = "";
								pages[count].Source = "";
								pages[count].Checksum = 0ul;
								pages[count].Value = "";
								pages[count].Tag = "";
								pages[count].Text = "";
								pages[count].Note = "";
								pages[count].Width = 0;
								pages[count].Title = "";
								pages[count].Author = "";
								pages[count].Date = "";
								pages[count].Comment = "";
								skipped++;
								}
							}
						// Codes within a range are expected to be sorted by remainder, so the
						// first position with a different remainder ends the run.
						found++;
						if (found >= last)
							{
							break;
							}
						if (!ReadCode(found))
							{
							break;
							}
						if (current.Remainder != code)
							{
							break;
							}
						}
					}
				}
			}
		return count;
		}

	/// <summary>
	/// Binary search over positions [start, end) that keeps remainder(low) &lt; code &lt;=
	/// remainder(high). When high is low + 1, middle equals low and the loop ends; high is then
	/// checked. For example, remainders 3,5,5,8 at positions 10–13 with code 5 give low 10 and high
	/// 13, then high 11, and 11 is returned.
	/// </summary>
	private ulong FindFirst(long code, ulong start, ulong end)
		{
		if (start >= end)
			{
			return NotFound;
			}
		if (!ReadCode(start))
			{
			return NotFound;
			}
		if ((long)current.Remainder > code)
			{
			return NotFound;
			}
		if ((long)current.Remainder == code)
			{
			return start;
			}
		if (!ReadCode(end - 1ul))
			{
			return NotFound;
			}
		if ((long)current.Remainder < code)
			{
			return NotFound;
			}
		ulong low = start;
		ulong high = end - 1ul;
		ulong middle = (high + low) / 2ul;
		while (middle != low)
			{
			if (!ReadCode(middle))
				{
				return NotFound;
				}
			if ((long)current.Remainder >= code)
				{
				high = middle;
				}
			else
				{
				low = middle;
				}
			middle = (high + low) / 2ul;
			}
		middle++;
		if (!ReadCode(middle))
			{
			return NotFound;
			}
		if ((long)current.Remainder == code)
			{
			return middle;
			}
		return NotFound;
		}

	/// <summary>
	/// Each code is a UInt32 at position × 4. For example, 1234567 gives Remainder 4567 and
	/// Quotient 123. It returns true on every call, and a read past the end throws instead.
	/// </summary>
	private bool ReadCode(ulong position)
		{
		ulong offset = position * 4ul;
		codeReader.BaseStream.Seek((long)offset, SeekOrigin.Begin);
		ulong value = codeReader.ReadUInt32();
		current.Remainder = (ushort)(value % 10000ul);
		current.Quotient = value / 10000ul;
		return true;
		}

	/// <summary>
	/// Reads a UInt16 length and up to 512 bytes of page data; ReadBytes returns fewer bytes near
	/// the end of the stream.
	/// </summary>
	private bool ReadPage(ulong position)
		{
		pageReader.BaseStream.Seek((long)position, SeekOrigin.Begin);
		page.Length = pageReader.ReadUInt16();
		page.Data = pageReader.ReadBytes(512);
		return true;
		}

	private void FillRecord(int entry, int block, ulong index)
		{
		// Flags holds two values: the high nibble sets the digit width used to format the key, and
		// the low nibble, when it is 1–5, is where a separator is inserted. For example, Flags
		// 0x63 gives width 6 and split 3.
		int digitCount = indexEntries[index].Flags >> 4;
		int split = indexEntries[index].Flags & 15;
		string name = indexEntries[index].Key.ToString(Module.DecodeString("", 7) + digitCount.ToString(Module.DecodeString("", 7))) + Module.DecodeString("", 7) + current.Remainder.ToString(Module.DecodeString("", 7));
		if (split > 0 && split < 6)
			{
			name = name.Insert(split, Module.DecodeString("", 7));
			}
		pages[count].Kind = 0;
		pages[count].Number = 0;
		pages[count].Name = "";
		pages[count].Source = "";
		pages[count].Checksum = 0ul;
		pages[count].Value = "";
		pages[count].Tag = "";
		pages[count].Text = "";
		pages[count].Note = "";
		pages[count].Width = 0;
		pages[count].Title = "";
		pages[count].Author = "";
		pages[count].Date = "";
		pages[count].Comment = "";
		pages[count].Kind = entries[entry].Type;
		pages[count].Number = blocks[block].Code;
		pages[count].Name = name;
		// Fields are read one after another from page.Data, and each ReadField returns the bytes
		// it consumed. The order must match the page layout: source only in modes 1 and 3, then
		// value, tag and note, then width, title, author and date only in modes 1 and 3, then a
		// last field.
		int offset = 0;
		int read;
		if (mode == 1 || mode == 3)
			{
			string source;
			read = indexBuffer.ReadField(0, out source, page.Data, offset);
			Trace.Assert(read != -1);
			pages[count].Source = source;
			offset += read;
			}
		else
			{
			pages[count].Source = Module.DecodeString("", 7);
			}
		read = indexBuffer.ReadField(1, out pages[count].Value, page.Data, offset);
		pages[count].Value = NativeLocale.MapString(NativeLocale.DefaultLcid(), 8388608u, pages[count].Value);
		Trace.Assert(read != -1);
		offset += read;
		read = indexBuffer.ReadField(1, out pages[count].Tag, page.Data, offset);
		Trace.Assert(read != -1);
		offset += read;
		read = indexBuffer.ReadField(2, out pages[count].Note, page.Data, offset);
		Trace.Assert(read != -1);
		offset += read;
		if (mode == 1 || mode == 3)
			{
			string widthText;
			read = indexBuffer.ReadField(3, out widthText, page.Data, offset);
			pages[count].Width = ushort.Parse(Module.DecodeString("", 7) + widthText);
			Trace.Assert(read != -1);
			offset += read;
			read = indexBuffer.ReadField(4, out pages[count].Title, page.Data, offset);
			Trace.Assert(read != -1);
			offset += read;
			read = indexBuffer.ReadField(4, out pages[count].Author, page.Data, offset);
			Trace.Assert(read != -1);
			offset += read;
			read = indexBuffer.ReadField(5, out pages[count].Date, page.Data, offset);
			Trace.Assert(read != -1);
			offset += read;
			}
		// Recombines the area code used by ReadRecords. For example, Kind 12 and Number 345 give
		// 12345.
		int comment = pages[count].Kind * 1000 + pages[count].Number;
		pages[count].Comment = comment.ToString(Module.DecodeString("", 7));
		string rest;
		read = indexBuffer.ReadField(6, out rest, page.Data, offset);
		Trace.Assert(read != -1);
		offset += read;
		pages[count].Checksum = 0ul;
		pages[count].Text = "";
		// The text record sits at page.Length plus the index entry's Length. It starts with a size
		// byte and three checksum bytes; the fourth checksum byte stays zero, so the checksum
		// never exceeds 0xFFFFFF.
		long textPosition = page.Length + (long)indexEntries[index].Length;
		// If the seek does not land on the requested position, the record keeps checksum 0 and
		// empty text.
		if (textReader.BaseStream.Seek(textPosition, SeekOrigin.Begin) != textPosition)
			{
			return;
			}
		byte size = textReader.ReadByte();
		byte[] checksum = new byte[4];
		checksum[0] = textReader.ReadByte();
		checksum[1] = textReader.ReadByte();
		checksum[2] = textReader.ReadByte();
		pages[count].Checksum = BitConverter.ToUInt32(checksum, 0);
		// The size includes the four leading bytes. For example, size 10 leaves 6 text bytes, and
		// a size below 4 reads nothing.
		byte[] text = textReader.ReadBytes(Math.Max(size - 4, 0));
		pages[count].Text = Encoding.GetEncoding("iso-8859-1").GetString(text);
		}

	/// <summary>
	/// Returns 0 with every output empty when position is not below count, otherwise 1. Source must
	/// be a single character, because char.Parse throws on any other length. A source in A–L makes
	/// AddressConverter rebuild the value using the registry counts.
	/// </summary>
	internal int GetRecordFields(int position, out string name, out string value, out string tag, out string checksum, out string text, out string note, out string comment)
		{
		if (count <= position)
			{
			name = "";
			value = "";
			tag = "";
			checksum = "";
			text = "";
			note = "";
			comment = "";
			return 0;
			}
		name = pages[position].Name;
		char source = char.Parse(pages[position].Source);
		if (source < 'A' || source > 'L')
			{
			value = pages[position].Value;
			}
		else
			{
			AddressConverter.BuildFromTable(out value, pages[position].Value, source, primaryCount, secondaryCount);
			}
		tag = pages[position].Tag;
		checksum = pages[position].Checksum.ToString(Module.DecodeString("", 9));
		text = pages[position].Text;
		note = pages[position].Note;
		comment = pages[position].Comment;
		return 1;
		}

	internal int Count()
		{
		return count;
		}

	internal int SkippedCount
		{
		get { return skipped; }
		}

	internal bool IsLoaded()
		{
		return loaded;
		}

	internal long Capacity()
		{
		return capacity;
		}

	internal long StoredOffset
		{
		get { return storedOffset; }
		}

	/// <summary>
	/// Scans every code position of every index entry in the blocks that match the area, without
	/// using a key. The area splits into entry Type = area / 1000 and block Code = area % 1000; for
	/// example, 12345 selects type 12, code 345. The range 1000–47999 is enforced.
	/// </summary>
	private long ReadRecordsPlain(string[] sources, int area, string pattern, long matchMode, string[] excluded, long excludedLength, long skip, long take, long maximum)
		{
		long found = 0L;
		int limit = 0;
		StringMatcher matcher = null;
		TokenMatcher sourceMatcher = null;
		LimitedMatcher excludeMatcher = null;
		if (mode == 0 && !baseReady)
			{
			return -1L;
			}
		if (!loaded)
			{
			return -1L;
			}
		found = 0L;
		count = 0;
		skipped = 0;
		if (area < 1000)
			{
			return -1L;
			}
		if (area > 47999)
			{
			return -1L;
			}
		if (pattern == null)
			{
			return -1L;
			}
		if (pattern.Length <= 0)
			{
			return -1L;
			}
		if (pattern.CompareTo(Module.DecodeString("", 9)) == 0)
			{
			return 0L;
			}
		// Exact matching reads at most pattern length + 1, prefix matching reads pattern length,
		// and all other cases read without a limit (-1). Exclusions, and modes 2 and 3, also
		// remove the limit.
		limit = -1;
		if (matchMode == 1L)
			{
			matcher = new ExactMatcher();
			limit = pattern.Length + 1;
			}
		else if (matchMode == 2L)
			{
			matcher = new PrefixMatcher();
			limit = pattern.Length;
			}
		else if (matchMode == 3L)
			{
			matcher = new SuffixMatcher();
			}
		else if (matchMode == 4L)
			{
			matcher = new ContainsMatcher();
			}
		else
			{
			return -1L;
			}
		// A first source of 0 accepts every source; int.Parse throws if it is not a number.
		if (int.Parse(sources[0]) == 0)
			{
			sourceMatcher = new AlwaysMatcher();
			}
		else
			{
			sourceMatcher = new SequenceMatcher();
			}
		if (excluded == null || excludedLength <= 0L)
			{
			excludeMatcher = new NeverMatcher();
			}
		else
			{
			excludeMatcher = new CharSetMatcher();
			limit = -1;
			}
		if (skip < 0L)
			{
			return -1L;
			}
		// A take that is negative or larger than capacity is clamped to capacity.
		if (take > Capacity() || take < 0L)
			{
			take = Capacity();
			}
		if (mode == 2 || mode == 3)
			{
			limit = -1;
			}
		for (int entry = 0; entry < header.Records; entry++)
			{
			if (entries[entry].Type != area / 1000)
				{
				continue;
				}
			ushort firstBlock = entries[entry].Index;
			ushort lastBlock;
			if (entry >= header.Records - 1)
				{
				lastBlock = header.BlockCount;
				}
			else
				{
				lastBlock = entries[entry + 1].Index;
				}
			for (int block = firstBlock; block < lastBlock; block++)
				{
				if (blocks[block].Code != area - area / 1000 * 1000)
					{
					continue;
					}
				ulong firstIndex = blocks[block].Link;
				ulong lastIndex;
				if (block >= header.BlockCount - 1)
					{
					lastIndex = header.IndexCount;
					}
				else
					{
					lastIndex = blocks[block + 1].Link;
					}
				for (ulong index = firstIndex; index < lastIndex; index++)
					{
					ulong first = indexEntries[index].Offset;
					ulong last;
					if (index >= header.IndexCount - 1ul)
						{
						last = header.IndexOffset;
						}
					else
						{
						last = indexEntries[index + 1ul].Offset;
						}
					ulong position = first;
					if (!ReadCode(position))
						{
						continue;
						}
					while (true)
						{
						ulong pageOffset = (ulong)((position - entries[entry].Position) * entries[entry].Ratio) - current.Quotient + 275000ul;
						if (ReadPage(pageOffset + entries[entry].Limit))
							{
							int offset = 0;
							int read;
							if (mode == 1 || mode == 3)
								{
								string source;
								read = indexBuffer.ReadField(0, out source, page.Data, offset);
								Trace.Assert(read != -1);
								pages[count].Source = source;
								offset += read;
								}
							else
								{
								pages[count].Source = Module.DecodeString("", 9);
								}
							for (int field = 0; field < 1; field++)
								{
								// The value is read into the scratch slot at count; FillRecord
								// later rereads every field into the same slot if the candidate is
								// kept.
								read = indexBuffer.ReadField(1, out pages[count].Value, page.Data, offset, limit);
								if (pages[count].Value.StartsWith(Module.DecodeString("", 9)))
									{
									pages[count].Value = pages[count].Value.Substring(Module.DecodeString("", 9).Length);
									}
								pages[count].Value = NativeLocale.MapString(NativeLocale.DefaultLcid(), 8388608u, pages[count].Value);
								Trace.Assert(read != -1);
								offset += read;
								}
							if (matcher.Matches(pattern, pages[count].Value)
								&& sourceMatcher.Matches(sources, pages[count].Source)
								&& !excludeMatcher.MatchesWithLimit(excluded, excludedLength, pages[count].Value))
								{
								// found counts every match, but slots fill only after skip
								// matches. For example, skip 20 and take 10 keep matches 20–29 and
								// return 10, because a nonzero skip returns count; skip 0 returns
								// the total found, and maximum above 0 stops at that total.
								if (maximum > 0L && maximum <= found)
									{
									if (skip != 0L)
										{
										return count;
										}
									return found;
									}
								if (skip <= found && count < take)
									{
									FillRecord(entry, block, index);
									count++;
									// With a nonzero skip the scan stops as soon as every slot is
									// full.
									if (Capacity() == count && skip != 0L)
										{
										return count;
										}
									}
								found++;
								}
							}
						position++;
						if (position >= last)
							{
							break;
							}
						if (!ReadCode(position))
							{
							break;
							}
						}
					}
				}
			}
		if (skip != 0L)
			{
			return count;
			}
		return found;
		}

	/// <summary>
	/// Works like ReadRecordsPlain but requires licensed (otherwise -2). When this mode's key file
	/// exists and yields text for the area, it reads only the positions that text lists; otherwise
	/// it falls back to the plain scan.
	/// </summary>
	internal virtual long ReadRecords(string[] sources, int area, string pattern, long matchMode, string[] excluded, long excludedLength, long skip, long take, long maximum)
		{
		long found = 0L;
		int limit = 0;
		StringMatcher matcher = null;
		TokenMatcher sourceMatcher = null;
		LimitedMatcher excludeMatcher = null;
		if (mode == 0 && !baseReady)
			{
			return -1L;
			}
		if (!loaded)
			{
			return -1L;
			}
		if (!licensed)
			{
			return -2L;
			}
		found = 0L;
		count = 0;
		skipped = 0;
		if (area < 1000)
			{
			return -1L;
			}
		if (area > 47999)
			{
			return -1L;
			}
		if (pattern == null)
			{
			return -1L;
			}
		if (pattern.Length <= 0)
			{
			return -1L;
			}
		if (pattern.CompareTo(Module.DecodeString("", 8)) == 0)
			{
			return 0L;
			}
		limit = -1;
		if (matchMode == 1L)
			{
			matcher = new ExactMatcher();
			limit = pattern.Length + 1;
			}
		else if (matchMode == 2L)
			{
			matcher = new PrefixMatcher();
			limit = pattern.Length;
			}
		else if (matchMode == 3L)
			{
			matcher = new SuffixMatcher();
			}
		else if (matchMode == 4L)
			{
			matcher = new ContainsMatcher();
			}
		else
			{
			return -1L;
			}
		if (int.Parse(sources[0]) == 0)
			{
			sourceMatcher = new AlwaysMatcher();
			}
		else
			{
			sourceMatcher = new SequenceMatcher();
			}
		if (excluded == null || excludedLength <= 0L)
			{
			excludeMatcher = new NeverMatcher();
			}
		else
			{
			excludeMatcher = new CharSetMatcher();
			limit = -1;
			}
		if (skip < 0L)
			{
			return -1L;
			}
		if (take > Capacity() || take < 0L)
			{
			take = Capacity();
			}
		if (mode == 2 || mode == 3)
			{
			limit = -1;
			}

		int searchFrom = -1;
		string keyText = "";
		sbyte key = 0;
		bool decoded = false;
		string keyPath = basePath + Module.DecodeString("", 8) + (mode + 1).ToString() + Module.DecodeString("", 8);
		if (File.Exists(keyPath))
			{
			ulong length = 0ul;
			FileStream keyStream = new FileStream(keyPath, FileMode.Open, FileAccess.Read);
			BinaryReader keyReader = new BinaryReader(keyStream);
			ulong sectionOffset = 0ul;
			// The key file starts with three UInt32 values. The first, minus a parsed constant,
			// must equal the header version, and the second must equal the header data offset.
			ulong stamp = keyReader.ReadUInt32();
			ulong dataOffset = keyReader.ReadUInt32();
			ulong mask = keyReader.ReadUInt32();
			ulong version = stamp - ulong.Parse(Module.DecodeString("", 8));
			if (header.Version == version && header.DataOffset == dataOffset)
				{
				// Subtracts DataOffset % version, then XORs with 57 down to 48; those ten XORs
				// cancel to a single XOR with 1. The low byte is the key.
				mask -= dataOffset % version;
				for (ulong bit = 57ul; bit >= 48ul; bit--)
					{
					mask ^= bit;
					}
				key = (sbyte)mask;
				if (IsValidKey((int)key))
					{
					// The area type picks a UInt32 slot in the key file. For example, type 12
					// reads offset 4 × 14 = 56.
					keyReader.BaseStream.Seek((long)(4 * (area / 1000 - 1 + 3)), SeekOrigin.Begin);
					sectionOffset = keyReader.ReadUInt32();
					}
				}
			// The section table must start far enough from the end to leave room for its 4-byte
			// count.
			if (sectionOffset > 0ul && sectionOffset <= (ulong)keyReader.BaseStream.Length - 4ul)
				{
				keyReader.BaseStream.Seek((long)sectionOffset, SeekOrigin.Begin);
				ulong sections = keyReader.ReadUInt32();
				// Each section is a UInt16 code, a UInt32 length and that many bytes. Sections for
				// other block codes are skipped by seeking past them, and a length longer than the
				// rest of the file ends the scan.
				for (ulong section = 0ul; section < sections; section++)
					{
					ushort code = keyReader.ReadUInt16();
					length = keyReader.ReadUInt32();
					if (length > (ulong)(keyReader.BaseStream.Length - keyReader.BaseStream.Position))
						{
						break;
						}
					if (area % 1000 != code)
						{
						keyReader.BaseStream.Seek((long)length, SeekOrigin.Current);
						continue;
						}
					if (length == 0ul)
						{
						break;
						}
					byte[] data = new byte[length + 1ul];
					keyReader.ReadBytes((int)length).CopyTo(data, 0);
					// Only the first length − 1 bytes are reversed. For example, with length 4,
					// bytes 0–2 swap order and byte 3 stays.
					Array.Reverse(data, 0, (int)(length - 1ul));
					for (ulong i = 0ul; i < length; i++)
						{
						// Bytes equal to the key stay as they are, and all others are XORed with
						// it. For example, with key 0x21, 0x41 becomes 0x60 while 0x21 stays 0x21.
						if (data[i] != (byte)key)
							{
							data[i] ^= (byte)key;
							}
						}
					// The array was sized length + 1, so the value 69 is placed after the section
					// data before the text is built.
					data[length] = 69;
					keyText = Encoding.GetEncoding(Module.DecodeString("", 8)).GetString(data);
					decoded = true;
					break;
					}
				}
			keyReader.Close();
			keyStream.Close();
			searchFrom = 0;
			}
		if (!decoded)
			{
			return ReadRecordsPlain(sources, area, pattern, matchMode, excluded, excludedLength, skip, take, maximum);
			}

		for (int entry = 0; entry < header.Records; entry++)
			{
			if (entries[entry].Type != area / 1000)
				{
				continue;
				}
			ushort firstBlock = entries[entry].Index;
			ushort lastBlock;
			if (entry >= header.Records - 1)
				{
				lastBlock = header.BlockCount;
				}
			else
				{
				lastBlock = entries[entry + 1].Index;
				}
			for (int block = firstBlock; block < lastBlock; block++)
				{
				// start is the first code position of the block's first index entry; the numbers
				// in the key text are offsets from it, counted across every index entry in the
				// block.
				long start = -1L;
				if (blocks[block].Code != area - area / 1000 * 1000)
					{
					continue;
					}
				ulong firstIndex = blocks[block].Link;
				ulong lastIndex;
				if (block >= header.BlockCount - 1)
					{
					lastIndex = header.IndexCount;
					}
				else
					{
					lastIndex = blocks[block + 1].Link;
					}
				ulong wanted = 0ul;
				// searchFrom carries over between blocks, so the numbers in the key text are
				// consumed in order across the whole scan.
				searchFrom = FindNumber(ref keyText, searchFrom, pattern, out wanted);
				if (searchFrom == -1)
					{
					break;
					}
				for (ulong index = firstIndex; index < lastIndex; index++)
					{
					ulong first = indexEntries[index].Offset;
					ulong last;
					if (index >= header.IndexCount - 1ul)
						{
						last = header.IndexOffset;
						}
					else
						{
						last = indexEntries[index + 1ul].Offset;
						}
					ulong position = first;
					if (start == -1L)
						{
						start = (long)first;
						}
					if (!ReadCode(position))
						{
						continue;
						}
					while (true)
						{
						// Only the position the key text asks for reads a page; after each hit the
						// next number is fetched.
						if ((long)position - start == (long)wanted)
							{
							ulong pageOffset = (ulong)((position - entries[entry].Position) * entries[entry].Ratio) - current.Quotient + 275000ul;
							if (ReadPage(pageOffset + entries[entry].Limit))
								{
								int offset = 0;
								int read;
								if (mode == 1 || mode == 3)
									{
									string source;
									read = indexBuffer.ReadField(0, out source, page.Data, offset);
									Trace.Assert(read != -1);
									pages[count].Source = source;
									offset += read;
									}
								else
									{
									pages[count].Source = Module.DecodeString("", 8);
									}
								for (int field = 0; field < 1; field++)
									{
									read = indexBuffer.ReadField(1, out pages[count].Value, page.Data, offset, limit);
									if (pages[count].Value.StartsWith(Module.DecodeString("", 8)))
										{
										pages[count].Value = pages[count].Value.Substring(Module.DecodeString("", 8).Length);
										}
									pages[count].Value = NativeLocale.MapString(NativeLocale.DefaultLcid(), 8388608u, pages[count].Value);
									Trace.Assert(read != -1);
									offset += read;
									}
								if (matcher.Matches(pattern, pages[count].Value)
									&& sourceMatcher.Matches(sources, pages[count].Source)
									&& !excludeMatcher.MatchesWithLimit(excluded, excludedLength, pages[count].Value))
									{
									if (maximum > 0L && maximum <= found)
										{
										if (skip != 0L)
											{
											return count;
											}
										return found;
										}
									if (skip <= found && count < take)
										{
										FillRecord(entry, block, index);
										count++;
										if (Capacity() == count && skip != 0L)
											{
											return count;
											}
										}
									found++;
									}
								}
							searchFrom = FindNumber(ref keyText, searchFrom, pattern, out wanted);
							if (searchFrom == -1)
								{
								break;
								}
							}
						position++;
						if (position >= last)
							{
							break;
							}
						if (!ReadCode(position))
							{
							break;
							}
						}
					}
				}
			}
		if (skip != 0L)
			{
			return count;
			}
		return found;
		}

	/// <summary>
	/// Equal values are allowed and give an empty range; the order of the tables and the index
	/// entry offsets are not checked.
	/// </summary>
	private bool HasConsistentTables()
		{
		for (int i = 0; i < entries.Length; i++)
			{
			if (entries[i].Index > header.BlockCount)
				{
				return false;
				}
			}
		for (int i = 0; i < blocks.Length; i++)
			{
			if (blocks[i].Link > header.IndexCount)
				{
				return false;
				}
			}
		return true;
		}

	/// <summary>
	/// Returns false at or below the first threshold, true below the second or above the third, and
	/// false otherwise; each threshold is computed from constants parsed from strings.
	/// </summary>
	private bool IsValidKey(int value)
		{
		if (value <= int.Parse(Module.DecodeString("", 14)) / int.Parse(Module.DecodeString("", 14)) % int.Parse(Module.DecodeString("", 14)))
			{
			return false;
			}
		if (int.Parse(Module.DecodeString("", 14)) % int.Parse(Module.DecodeString("", 14)) > value)
			{
			return true;
			}
		if (value > int.Parse(Module.DecodeString("", 14)) - int.Parse(Module.DecodeString("", 14)))
			{
			return true;
			}
		return false;
		}

	/// <summary>
	/// For each kept record, keeps the name up to and including the last separator and pads the
	/// rest with '0' to the original length. For example, with the separator at index 6 of a
	/// 10-character name, the last three characters become zeros. Text and Note are always cleared,
	/// and a separator at index 0 or no separator leaves the name unchanged.
	/// </summary>
	internal void NormalizeRecords()
		{
		if (!truncateNames)
			{
			return;
			}
		for (long i = 0L; i < Count(); i++)
			{
			int position = pages[i].Name.LastIndexOf(Module.DecodeString("", 8));
			if (position > 0)
				{
				pages[i].Name = pages[i].Name.Substring(0, position + 1).PadRight(pages[i].Name.Length, '0');
				}
			pages[i].Text = "";
			pages[i].Note = "";
			}
		}

	/// <summary>
	/// Merges incoming records into the current results. Current records with a duplicate name are
	/// first marked with a marker name, which lowers kept and total. Each incoming record is then
	/// put into the next marked, empty or null slot. For example, 5 current and 3 incoming records
	/// with one duplicate give kept 7 and total +2 net.
	/// </summary>
	internal long MergeRecords(PageRecord[] records, long recordCount, long maximum, ref long total)
		{
		long kept = Count();
		long size = Capacity() + recordCount;
		PageRecord[] merged = new PageRecord[size];
		merged.Initialize();
		if (Count() > 0)
			{
			Array.Copy(pages, 0, merged, 0, Count());
			}
		long used = kept;
		for (long i = 0L; i < recordCount; i++)
			{
			for (long j = 0L; j < Count(); j++)
				{
				if (string.Compare(records[i].Name, merged[j].Name) == 0)
					{
					merged[j].Name = Module.DecodeString("", 15);
					kept--;
					total = total - 1L;
					}
				}
			}
		long slot = 0L;
		for (long i = 0L; i < recordCount; i++)
			{
			// Incoming records with a null name, or a value that starts with the marker, are not
			// added.
			if (records[i].Name == null || records[i].Value.StartsWith(Module.DecodeString("", 15)))
				{
				continue;
				}
			while (slot < size)
				{
				if (string.Compare(merged[slot].Name, Module.DecodeString("", 15)) == 0
					|| string.Compare(merged[slot].Name, "") == 0
					|| merged[slot].Name == null)
					{
					merged[slot] = records[i];
					kept++;
					total = total + 1L;
					break;
					}
				slot++;
				}
			}
		// The sort must cover every slot that may hold data: the original count or the last slot
		// filled, whichever is larger.
		if (used < slot + 1L)
			{
			used = slot + 1L;
			}
		Array.Sort(merged, 0, (int)used, new EntryComparer());
		pages.Initialize();
		// Keeps at most maximum records after sorting with EntryComparer; count follows the copied
		// total.
		if (kept > maximum)
			{
			kept = maximum;
			}
		Array.Copy(merged, 0L, pages, 0L, kept);
		count = (int)kept;
		skipped = 0;
		merged = null;
		return kept;
		}

	/// <summary>
	/// Finds pattern at or after start, then scans from the character after the match's first
	/// character. It skips characters outside the accepted set until one is found, collects
	/// consecutive accepted characters, and returns the position of the first character that ends
	/// them. That position becomes the next search start.
	/// </summary>
	private int FindNumber(ref string text, int start, string pattern, out ulong number)
		{
		number = 0ul;
		int position = text.IndexOf(pattern, start);
		// IndexOf returns -1 when the pattern is absent, which is below any valid start.
		if (position < start)
			{
			return -1;
			}
		StringBuilder digits = new StringBuilder("", 20);
		int length = 0;
		while (true)
			{
			position++;
			// Reaching the end of the text returns -1, even when digits were already collected.
			if (position >= text.Length)
				{
				return -1;
				}
			string character = text.Substring(position, 1);
			if (Module.DecodeString("", 10).IndexOf(character) != -1)
				{
				digits.Append(character);
				length++;
				}
			else if (length > 0)
				{
				number = ulong.Parse(digits.ToString());
				return position;
				}
			}
		}

	internal enum OpenResult : int
		{
		Success = 0,
		Failure = -1,
		}

	/// <summary>
	/// Found grants access, Missing means no time record was found, and Failed means a check was
	/// rejected.
	/// </summary>
	internal enum SeekResult : int
		{
		Found = 0,
		Missing = -1,
		Failed = -2,
		}

	/// <summary>
	/// Holds one 13-byte on-disk record, widened in memory: Key is matched exactly, Flags sets the
	/// name format, Offset starts the record's code positions, and Length places its text record.
	/// </summary>
	private struct IndexEntry
		{
		internal ulong Key;
		internal byte Flags;
		internal ulong Offset;
		internal ulong Length;
		}

	/// <summary>
	/// One decoded result, filled by FillRecord and read back by GetRecordFields, NormalizeRecords
	/// and MergeRecords.
	/// </summary>
	internal struct PageRecord
		{
		internal byte Kind;
		internal ushort Number;
		internal string Name;
		internal string Source;
		internal ulong Checksum;
		internal string Value;
		internal string Tag;
		internal string Text;
		internal string Note;
		internal ushort Width;
		internal string Title;
		internal string Author;
		internal string Date;
		internal string Comment;
		}

	/// <summary>
	/// One code split by 10000: Remainder is compared with the lookup code, and Quotient is
	/// subtracted when computing the page offset.
	/// </summary>
	private struct Reader
		{
		internal ushort Remainder;
		internal ulong Quotient;
		}

	/// <summary>
	/// Header fields: the counts size the three tables, and IndexOffset ends the last index entry's
	/// code range.
	/// </summary>
	private struct ByteScanner
		{
		internal char[] Magic;
		internal ulong Version;
		internal ushort Records;
		internal ushort BlockCount;
		internal ulong IndexCount;
		internal ulong IndexOffset;
		internal ulong DataOffset;
		internal ulong Size;
		}

	/// <summary>
	/// Start and End bound the keys in the block, Code is matched against area % 1000, and Link is
	/// the first index entry it owns.
	/// </summary>
	private struct BlockEntry
		{
		internal ushort Code;
		internal ulong Start;
		internal ulong End;
		internal ulong Link;
		internal ulong Span;
		}

	private struct PageBuffer
		{
		internal ushort Length;
		internal byte[] Data;
		}

	/// <summary>
	/// Offset and Size bound the keys in the entry, Type is matched against area / 1000, Index is
	/// the first block it owns, and Position, Ratio and Limit feed the page offset.
	/// </summary>
	private struct RecordEntry
		{
		internal byte Type;
		internal ulong Offset;
		internal ulong Size;
		internal ushort Index;
		internal ulong Position;
		internal ulong Limit;
		internal double Ratio;
		}
	}
