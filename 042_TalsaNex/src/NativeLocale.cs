/*
 * Builds Windows language and locale identifiers and maps strings through LCMapStringW. MapString
 * calls the API twice, first with a null buffer to learn the required length and then with a
 * buffer of that size; if either call returns zero, it throws with the Win32 error code.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;

internal sealed class NativeLocale
{
    [DllImport("kernel32.dll", EntryPoint = "LCMapStringW", CharSet = CharSet.Unicode, ExactSpelling = true, SetLastError = true)]
    private static extern int LCMapString(uint locale, uint flags, [MarshalAs(UnmanagedType.LPTStr)] string source, int sourceLength, [MarshalAs(UnmanagedType.LPTStr)] StringBuilder destination, int destinationLength);

    public static ushort MakeLangId(ushort primaryLanguage, ushort subLanguage)
    {
        // The primary language fills the low 10 bits and the sublanguage sits above them, so
        // arguments (0, 2) give 2 << 10 = 0x0800.
        return (ushort)(subLanguage << 10 | primaryLanguage);
    }

    public static uint MakeLcid(ushort languageId, ushort sortId)
    {
        // The sort id goes in bits 16 and up, and the language id in the low 16 bits.
        return (uint)sortId << 16 | languageId;
    }

    public static ushort DefaultLanguage
    {
        get { return MakeLangId(0, 2); }
    }

    public static uint DefaultLcid()
    {
        return MakeLcid(DefaultLanguage, 0);
    }

    internal static string MapString(uint locale, uint flags, string source)
    {
        // Empty input is returned as is, without calling the API.
        if (source == "")
        {
            return source;
        }
        int length = LCMapString(locale, flags, source, source.Length, null, 0);
        if (length == 0)
        {
            throw new Exception(string.Format(Module.DecodeString("", 3), Marshal.GetLastWin32Error()));
        }
        StringBuilder result = new StringBuilder(length);
        length = LCMapString(locale, flags, source, source.Length, result, length);
        if (length == 0)
        {
            throw new Exception(string.Format(Module.DecodeString("", 3), Marshal.GetLastWin32Error()));
        }
        // The result is trimmed to the character count that the second call reports.
        return result.ToString(0, length);
    }
}
