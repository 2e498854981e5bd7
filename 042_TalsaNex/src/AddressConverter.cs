/// <summary>
/// Builds a string by joining a caller's text with one of four stored parts of a lettered table
/// entry, using a separator chosen by a style number. BuildFromTable looks the letter up in the
/// static Entries table, which the static constructor fills once before first use. The entry's Kind
/// decides whether the stored part goes before or after the text. It returns false and hands back
/// the text unchanged when the letter is not in the table or the part index is out of range.
/// </summary>
internal sealed class AddressConverter
{
    /// <summary>
    /// Searched in order by BuildFromTable, so if two entries shared a letter the earlier one would
    /// win. Each shown letter appears once.
    /// </summary>
    internal static readonly AddressConverter.CodeEntry[] Entries;

    internal static bool BuildFromTable(out string result, string text, char letter, int partIndex, int style)
    {
        int index = 0;
        while (index < Entries.Length && Entries[index].Letter != letter)
            index++;

        // The lookup needs a known letter and a part index in 0..3, because Parts always has
        // exactly four slots. Otherwise result is the original text and the return is false, so
        // callers can use result either way.
        if (index >= Entries.Length || partIndex < 0 || partIndex > 3)
        {
            result = text;
            return false;
        }

        // Kind 1 puts the table part first. For example, letter 'C' (index 2, Kind 1) with
        // partIndex 1 and style 0 gives Parts[1] + text. Style 1 or 2 puts its own separator
        // between the two, and any other style adds none.
        if (Entries[index].Kind == 1)
        {
            result = Entries[index].Parts[partIndex];
            if (style == 1)
                result = string.Concat(result, Module.DecodeString("", 6));
            else if (style == 2)
                result = string.Concat(result, Module.DecodeString("", 6));
            result = string.Concat(result, text);
        }
        else
        {
            // For any Kind other than 1 the order is reversed: text, then the style separator if
            // any, then the table part.
            result = text;
            if (style == 1)
                result = string.Concat(result, Module.DecodeString("", 6));
            else if (style == 2)
                result = string.Concat(result, Module.DecodeString("", 6));
            result = string.Concat(result, Entries[index].Parts[partIndex]);
        }
        return true;
    }

    static AddressConverter()
    {
        Entries = new AddressConverter.CodeEntry[]
        {
            new AddressConverter.CodeEntry('A', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 2L),
            new AddressConverter.CodeEntry('B', 0, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 2L),
            new AddressConverter.CodeEntry('C', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 4L),
            new AddressConverter.CodeEntry('D', 0, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 4L),
            new AddressConverter.CodeEntry('E', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 8L),
            new AddressConverter.CodeEntry('F', 0, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 8L),
            new AddressConverter.CodeEntry('G', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 16L),
            new AddressConverter.CodeEntry('H', 0, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 16L),
            new AddressConverter.CodeEntry('I', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 32L),
            new AddressConverter.CodeEntry('J', 0, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 32L),
            new AddressConverter.CodeEntry('K', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 64L),
            new AddressConverter.CodeEntry('L', 1, Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), Module.DecodeString("", 10), 128L),
            new AddressConverter.CodeEntry('0', 0, "", "", "", "", 256L)
        };
    }

    /// <summary>
    /// One table row: the lookup letter, the Kind that sets the join order, four parts chosen by
    /// partIndex, and a Flag value. BuildFromTable does not read Flag.
    /// </summary>
    internal struct CodeEntry
    {
        internal char Letter;
        internal int Kind;
        internal string[] Parts;
        internal long Flag;

        internal CodeEntry(char letter, int kind, string part0, string part1, string part2, string part3, long flag)
        {
            Letter = letter;
            Kind = kind;
            Parts = new string[4];
            Parts[0] = part0;
            Parts[1] = part1;
            Parts[2] = part2;
            Parts[3] = part3;
            Flag = flag;
        }
    }
}
