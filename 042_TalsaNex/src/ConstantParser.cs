/// <summary>
/// ArchiveReader variant that discards the caller's lookup inputs: FindIndex always looks up one
/// fixed decoded string instead of name, and ReadRecords forwards every other argument unchanged
/// but replaces area with another fixed decoded string.
/// </summary>
internal class ConstantParser : ArchiveReader
{
    internal ConstantParser()
    {
    }

    internal override int FindIndex(string name)
    {
        return base.FindIndex(Module.DecodeString("", 3));
    }

    internal override long ReadRecords(string[] keys, int code, string area, long position, string[] output, long outputStart, long outputCount, long rangeStart, long rangeEnd)
    {
        return base.ReadRecords(keys, code, Module.DecodeString("", 18), position, output, outputStart, outputCount, rangeStart, rangeEnd);
    }
}
