/// <summary>
/// Transforms each character by XOR-ing its low and high bytes with a key-derived seed that
/// increments per byte, swaps them, and interns the result.
/// </summary>
internal class Module
{
    internal static string DecodeString(string value, int key)
    {
        char[] chars = value.ToCharArray();
        int seed = 862024644 + key;
        for (int i = 0; i < chars.Length; i++)
        {
            short code = (short)chars[i];
            byte low = (byte)((code & 255) ^ seed++);
            byte high = (byte)((code >> 8) ^ seed++);
            chars[i] = (char)(low << 8 | high);
        }
        return string.Intern(new string(chars));
    }
}
