/// <summary>
/// ArchiveReader variant that checks its inputs before deferring to the base class. FindIndex keeps
/// at most 11 characters of name that occur in a decoded character set. With fewer than 2 kept, or
/// a kept string that doesn't start with that set, it looks up the set string itself; otherwise it
/// looks up the unfiltered name. ReadRecords keeps the caller's area only for codes 13101 through
/// 13123, so code 13100 gets a fixed decoded area.
/// </summary>
internal class NameParser : ArchiveReader
{
    internal NameParser()
    {
    }

    internal override int FindIndex(string name)
    {
        string filtered = "";
        int kept = 0;
        for (int i = 0; i < name.Length && kept < 11; i++)
        {
            if (Module.DecodeString("", 1).IndexOf(name.Substring(i, 1)) != -1)
            {
                filtered = filtered.Insert(kept, name.Substring(i, 1));
                kept++;
            }
        }
        if (kept < 2 || !filtered.StartsWith(Module.DecodeString("", 1)))
        {
            return base.FindIndex(Module.DecodeString("", 1));
        }
        return base.FindIndex(name);
    }

    internal override long ReadRecords(string[] keys, int code, string area, long position, string[] output, long outputStart, long outputCount, long rangeStart, long rangeEnd)
    {
        if (code < 13101 || code > 13123)
        {
            return base.ReadRecords(keys, code, Module.DecodeString("", 6), position, output, outputStart, outputCount, rangeStart, rangeEnd);
        }
        return base.ReadRecords(keys, code, area, position, output, outputStart, outputCount, rangeStart, rangeEnd);
    }
}
