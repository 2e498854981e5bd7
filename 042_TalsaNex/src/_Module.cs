/*
 * Reads and writes single string and integer values in the local-machine registry, and checks an
 * eight-character serial and an activation code against binary key files in a given folder.
 * RegistrySettings pairs each read with a write; key paths and value names come from
 * Module.DecodeString, reads fall back to an empty string or zero on any exception, and writes
 * ignore exceptions. VerifyKeyFile checks the serial's characters and range, picks a key file by
 * the serial's prefix, and seeks to a record whose position comes from the serial. The expected
 * code is rebuilt from chosen characters of that record. LoadTimeRecord parses a header file into
 * a TimeRecord, and timestamps are kept as ticks in the current-user registry.
 */
using System;
using System.IO;
using System.Runtime.CompilerServices;
using Microsoft.Win32;

internal sealed class RegistrySettings
{
    [SpecialName]
	internal static string ReadPrimarySetting()
	{
		string result = "";
		RegistryKey registryKey = null;
		try
		{
			registryKey = Registry.LocalMachine.OpenSubKey(Module.DecodeString("", 9), false);
			result = (string)registryKey.GetValue(Module.DecodeString("", 9), "");
			registryKey.Close();
		}
		catch
		{
		}
		return result;
	}

    [SpecialName]
	internal static void WritePrimarySetting(string value)
	{
		try
		{
			RegistryKey registryKey = Registry.LocalMachine.CreateSubKey(Module.DecodeString("", 3));
			registryKey.SetValue(Module.DecodeString("", 3), value);
			registryKey.Close();
		}
		catch
		{
		}
	}

    [SpecialName]
	internal static int ReadPrimaryCount()
	{
		int result = 0;
		RegistryKey registryKey = null;
		try
		{
			registryKey = Registry.LocalMachine.OpenSubKey(Module.DecodeString("", 5), false);
			result = (int)registryKey.GetValue(Module.DecodeString("", 5), 0);
			registryKey.Close();
		}
		catch
		{
		}
		return result;
	}

    [SpecialName]
	internal static void WritePrimaryCount(int value)
	{
		try
		{
			RegistryKey registryKey = Registry.LocalMachine.CreateSubKey(Module.DecodeString("", 1));
			registryKey.SetValue(Module.DecodeString("", 1), value);
			registryKey.Close();
		}
		catch
		{
		}
	}

    [SpecialName]
	internal static int ReadSecondaryCount()
	{
		int result = 0;
		RegistryKey registryKey = null;
		try
		{
			registryKey = Registry.LocalMachine.OpenSubKey(Module.DecodeString("", 3), false);
			result = (int)registryKey.GetValue(Module.DecodeString("", 3), 0);
			registryKey.Close();
		}
		catch
		{
		}
		return result;
	}

    [SpecialName]
	internal static void WriteSecondaryCount(int value)
	{
		try
		{
			RegistryKey registryKey = Registry.LocalMachine.CreateSubKey(Module.DecodeString("", 0));
			registryKey.SetValue(Module.DecodeString("", 0), value);
			registryKey.Close();
		}
		catch
		{
		}
	}

    [SpecialName]
	internal static string ReadSecondarySetting()
	{
		string result = "";
		RegistryKey registryKey = null;
		try
		{
			registryKey = Registry.LocalMachine.OpenSubKey(Module.DecodeString("", 11), false);
			result = (string)registryKey.GetValue(Module.DecodeString("", 11), "");
			registryKey.Close();
		}
		catch
		{
		}
		return result;
	}

    [SpecialName]
	internal static void WriteSecondarySetting(string value)
	{
		try
		{
			RegistryKey registryKey = Registry.LocalMachine.CreateSubKey(Module.DecodeString("", 6));
			registryKey.SetValue(Module.DecodeString("", 6), value);
			registryKey.Close();
		}
		catch
		{
		}
	}
}

internal sealed class ActivationChecker
{
	/// <summary>
	/// ReadIndexTable fills ValueOffsets and ValueCodes, so the caller must allocate both arrays
	/// first.
	/// </summary>
	private struct IndexTable
	{
		internal const string KeyLengthA = "63";

		internal const string KeyLengthB = "1";

		internal const string KeyLengthC = "3";

		internal const string KeyLengthD = "268";

		internal ulong[] ValueOffsets;

		internal byte Flags;

		internal int[] ValueCodes;
	}

	private struct KeyBlocks
	{
		internal const string FirstLength = "11";

		internal const string SecondLength = "1";

		internal const string ThirdLength = "14";

		internal const string FourthLength = "26";

		internal char[] PrimaryChars;

		internal char[] SecondaryChars;

		internal char[] TertiaryChars;
	}

	/// <summary>
	/// LoadTimeRecord zeroes all three fields first and sets bit 1 of RecordFlags only on success.
	/// </summary>
	internal struct TimeRecord
	{
		internal long RecordFlags;

		internal long RecordOffset;

		internal long RecordSize;
	}
	
	/// <summary>
	/// Each null argument skips its SetValue call; there is no catch, so registry errors propagate,
	/// and otherwise the result is true.
	/// </summary>
	internal static bool TryWriteRegistryPair(string firstValue, string secondValue)
	{
		RegistryKey registryKey = Registry.LocalMachine.CreateSubKey(Module.DecodeString("", 8));
		if (firstValue != null)
		{
			registryKey.SetValue(Module.DecodeString("", 8), firstValue);
		}
		if (secondValue != null)
		{
			registryKey.SetValue(Module.DecodeString("", 8), secondValue);
		}
		registryKey.Close();
		return true;
	}
	
	/// <summary>
	/// Both outputs start empty and stay empty when the key is missing; the result is true unless
	/// an exception propagates.
	/// </summary>
	public static bool TryReadRegistryPair(out string firstValue, out string secondValue)
	{
		firstValue = "";
		secondValue = "";
		RegistryKey registryKey = Registry.LocalMachine.OpenSubKey(Module.DecodeString("", 11), false);
		if (registryKey != null)
		{
			firstValue = (string)registryKey.GetValue(Module.DecodeString("", 11), "");
			secondValue = (string)registryKey.GetValue(Module.DecodeString("", 11), "");
			registryKey.Close();
		}
		return true;
	}

	public static bool VerifyKeyFile(string serial, string activationCode, string folder)
	{
		// Mode 0 takes the general branch of every mode test.
		return VerifyKeyFile(serial, activationCode, folder, 0L);
	}

	public static bool VerifyKeyFile(string serial, string activationCode, string folder, long mode)
	{
		// A null serial throws here instead of returning false.
		if (serial.Length != 8)
		{
			return false;
		}
		// Every character must occur in the decoded allowed set; one outsider rejects the serial.
		for (int i = 0; i < serial.Length; i++)
		{
			if (Module.DecodeString("", 9).IndexOf(serial.Substring(i, 1)) == -1)
			{
				return false;
			}
		}
		if (mode == 1L)
		{
			// Both bounds are inclusive: a serial equal to either one passes.
			if (long.Parse(serial) < long.Parse(Module.DecodeString("", 9)))
			{
				return false;
			}
			if (long.Parse(serial) > long.Parse(Module.DecodeString("", 9)))
			{
				return false;
			}
		}
		else
		{
			if (long.Parse(serial) < long.Parse(Module.DecodeString("", 9)))
			{
				return false;
			}
			if (long.Parse(serial) > long.Parse(Module.DecodeString("", 9)))
			{
				return false;
			}
		}
		string[] prefixes = new string[5]
		{
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9)
		};
		string[] fileNames = new string[5]
		{
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9),
			Module.DecodeString("", 9)
		};
		int firstIndex;
		int lastIndex;
		// Any mode other than 1 searches prefix entries 0 to 3; mode 1 searches only entry 4, so
		// its serials map to one file.
		if (mode != 1L)
		{
			firstIndex = 0;
			lastIndex = 3;
		}
		else
		{
			firstIndex = 4;
			lastIndex = 4;
		}
		int fileIndex = -1;
		// The first prefix equal to the serial's leading characters decides the file.
		for (int i = firstIndex; i <= lastIndex; i++)
		{
			if (prefixes[i] == serial.Substring(0, int.Parse(Module.DecodeString("", 9))))
			{
				fileIndex = i;
				break;
			}
		}
		if (fileIndex == -1)
		{
			return false;
		}
		string path = folder + Module.DecodeString("", 9) + fileNames[fileIndex] + Module.DecodeString("", 9);
		if (!File.Exists(path))
		{
			return false;
		}
		// ReadChars counts decoded characters, and the reader's default encoding is UTF-8, so the
		// bytes consumed depend on content.
		FileStream fileStream = new FileStream(path, FileMode.Open, FileAccess.Read);
		BinaryReader binaryReader = new BinaryReader(fileStream);
		KeyBlocks blocks = default(KeyBlocks);
		blocks.PrimaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
		blocks.SecondaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
		blocks.TertiaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
		string offsetText = "";
		int position = 0;
		// Keeps 8 of the 11 primary characters, indices 0, 2, 3, 4, 5, 7, 8 and 10, each shifted
		// by a decoded amount; inserting at position appends.
		for (int i = 0; i < 11; i++)
		{
			if (i != 1 && i != 6 && i != 9)
			{
				char c = (char)(blocks.PrimaryChars[i] + int.Parse(Module.DecodeString("", 9)));
				offsetText = offsetText.Insert(position, c.ToString());
				position++;
			}
		}
		// int.Parse throws if the shifted characters are not digits. Only a positive difference
		// moves on: the seek goes to the record size times blockIndex, while zero or below keeps
		// the first record.
		long blockIndex = int.Parse(serial) - int.Parse(offsetText);
		if (blockIndex > 0L)
		{
			binaryReader.BaseStream.Seek(int.Parse(Module.DecodeString("", 9)) * blockIndex, SeekOrigin.Begin);
			blocks.PrimaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
			blocks.SecondaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
			blocks.TertiaryChars = binaryReader.ReadChars(int.Parse(Module.DecodeString("", 9)));
		}
		binaryReader.Close();
		fileStream.Close();
		// A record cut short at end of file yields a short block, rejected here before it is
		// indexed.
		if (blocks.TertiaryChars.Length < int.Parse(Module.DecodeString("", 9)))
		{
			return false;
		}
		string expectedCode = "";
		position = 0;
		// Six characters, at indices 1, 4, 7, 8, 9 and 12, each raised by 4; for example '0' (48)
		// becomes '4' (52). The result must equal activationCode exactly.
		for (int i = 0; i < 14; i++)
		{
			if (i == 1 || i == 4 || i == 7 || i == 8 || i == 9 || i == 12)
			{
				char c = (char)(blocks.TertiaryChars[i] + 4);
				expectedCode = expectedCode.Insert(position, c.ToString());
				position++;
			}
		}
		if (expectedCode != activationCode)
		{
			return false;
		}
		return true;
	}

	/// <summary>
	/// Returns false only when the file is absent; otherwise both outputs are filled and the result
	/// is true.
	/// </summary>
	public static bool ReadEncodedKeyFile(string folder, out string serialNumber, out string activationCode)
	{
		serialNumber = "";
		activationCode = "";
		string text = folder + Module.DecodeString("", 7);
		if (!File.Exists(text))
		{
			return false;
		}
		FileStream fileStream = new FileStream(text, FileMode.Open, FileAccess.Read);
		BinaryReader binaryReader = new BinaryReader(fileStream);
		binaryReader.BaseStream.Seek((long)int.Parse(Module.DecodeString("", 7)), SeekOrigin.Begin);
		ulong serialValue = 0UL;
		int num = 0;
		while (num < int.Parse(Module.DecodeString("", 7)))
		{
			// Each pass overwrites serialValue, so the serial is the decimal text of the last
			// 32-bit value read.
			serialValue = binaryReader.ReadUInt32();
			if (num == int.Parse(Module.DecodeString("", 7)))
			{
				break;
			}
			num++;
		}
		serialNumber = serialValue.ToString();
		binaryReader.BaseStream.Seek((long)(int.Parse(Module.DecodeString("", 7)) * 2), SeekOrigin.Begin);
		ulong[] array = new ulong[int.Parse(Module.DecodeString("", 7)) + 3];
		for (num = 0; num < int.Parse(Module.DecodeString("", 7)) + 3; num++)
		{
			array[num] = binaryReader.ReadUInt32();
		}
		string code = "";
		// The index starts at the decoded count and grows by count plus one each step; each
		// selected value minus a decoded constant becomes one code character.
		for (num = 0; num < int.Parse(Module.DecodeString("", 7)); num++)
		{
			char c = (char)(array[(num + 1) * int.Parse(Module.DecodeString("", 7)) + num] - ulong.Parse(Module.DecodeString("", 7)));
			code = code + c.ToString();
		}
		binaryReader.Close();
		fileStream.Close();
		activationCode = code;
		return true;
	}

	/// <summary>
	/// Reads count unsigned values, skips one 32-bit value, then reads count signed values. Any
	/// exception, such as end of stream, returns false and leaves the table partly filled.
	/// </summary>
	private static bool ReadIndexTable(ref BinaryReader reader, ref IndexTable table)
	{
		try
		{
			for (int i = 0; i < int.Parse(Module.DecodeString("", 3)); i++)
			{
				table.ValueOffsets[i] = reader.ReadUInt32();
			}
			reader.ReadInt32();
			for (int i = 0; i < int.Parse(Module.DecodeString("", 3)); i++)
			{
				table.ValueCodes[i] = reader.ReadInt32();
			}
			return true;
		}
		catch (Exception)
		{
			return false;
		}
	}

    internal static bool LoadTimeRecord(string folder, ref TimeRecord record)
	{
		bool result = false;
		string checkText = "";
		string text = "";
		record.RecordFlags = 0L;
		record.RecordOffset = 0L;
		record.RecordSize = 0L;
		text = folder + Module.DecodeString("", 12);
		if (!File.Exists(text))
		{
			return result;
		}
		FileStream fileStream = new FileStream(text, FileMode.Open, FileAccess.Read);
		BinaryReader reader = new BinaryReader(fileStream);
		IndexTable header = default(IndexTable);
		header.ValueOffsets = new ulong[int.Parse(Module.DecodeString("", 12))];
		header.ValueCodes = new int[int.Parse(Module.DecodeString("", 12))];
		// The same header is read three times in a row and each read overwrites the arrays, so
		// values needed later are first copied into locals.
		bool flag = ReadIndexTable(ref reader, ref header);
		// The subtraction is unsigned, so a code larger than the offset wraps around instead of
		// going negative.
		ulong size = header.ValueOffsets[int.Parse(Module.DecodeString("", 12))] - (ulong)header.ValueCodes[int.Parse(Module.DecodeString("", 12))];
		ulong sizeCheck = header.ValueOffsets[int.Parse(Module.DecodeString("", 12))] - (ulong)header.ValueCodes[int.Parse(Module.DecodeString("", 12))];
		// Short-circuiting means the second table is read only after the first read succeeded.
		if (size == sizeCheck && flag && ReadIndexTable(ref reader, ref header))
		{
			int code = header.ValueCodes[int.Parse(Module.DecodeString("", 12))];
			long offset = (long)(header.ValueOffsets[int.Parse(Module.DecodeString("", 12))] - ulong.Parse(Module.DecodeString("", 12))) - header.ValueCodes[int.Parse(Module.DecodeString("", 12))] - header.ValueCodes[int.Parse(Module.DecodeString("", 12))];
			if (ReadIndexTable(ref reader, ref header))
			{
				ulong lastValue = header.ValueOffsets[11];
				long offsetCheck = (long)header.ValueOffsets[int.Parse(Module.DecodeString("", 12))] - code;
				long checkValue = (long)lastValue - code;
				checkText = checkValue.ToString();
				// CompareTo is culture-sensitive; both this match and the offset match are needed
				// before the record is filled.
				if (checkText.CompareTo(Module.DecodeString("", 12)) == 0 && offset == offsetCheck)
				{
					record.RecordFlags |= 1L;
					record.RecordOffset = offset;
					record.RecordSize = (long)size;
					result = true;
				}
			}
		}
		reader.Close();
		fileStream.Close();
		return result;
	}

	internal static bool TrySaveTimestamp(DateTime timestamp)
	{
		try
		{
			RegistryKey registryKey = Registry.CurrentUser.CreateSubKey(Module.DecodeString("", 6));
			// SetValue stores a long as its decimal string, which is why TryLoadTimestamp reads
			// the value back as a string.
			registryKey.SetValue(Module.DecodeString("", 6), timestamp.Ticks);
			registryKey.Close();
		}
		catch
		{
			return false;
		}
		return true;
	}

	/// <summary>
	/// A missing key returns true with a zero-tick timestamp; a failed cast or parse returns false
	/// and leaves it at zero ticks.
	/// </summary>
	internal static bool TryLoadTimestamp(out DateTime timestamp)
	{
		timestamp = new DateTime(0L);
		try
		{
			RegistryKey registryKey = Registry.CurrentUser.OpenSubKey(Module.DecodeString("", 17), false);
			if (registryKey != null)
			{
				string value = (string)registryKey.GetValue(Module.DecodeString("", 17), Module.DecodeString("", 17));
				timestamp = new DateTime(long.Parse(value));
				registryKey.Close();
			}
		}
		catch
		{
			return false;
		}
		return true;
	}
}
