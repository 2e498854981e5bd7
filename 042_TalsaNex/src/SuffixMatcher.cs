/// <summary>
/// Matches when value ends with pattern; a pattern longer than value fails early because the start
/// offset goes negative, for example 5 − 7 = −2.
/// </summary>
internal class SuffixMatcher : StringMatcher
{
    internal override bool Matches(string pattern, string value)
    {
        int start = value.Length - pattern.Length;
        if (start < 0)
        {
            return false;
        }
        if (string.Compare(pattern, 0, value, start, pattern.Length) != 0)
        {
            return false;
        }
        return true;
    }
}
