/// <summary>
/// Matches when value begins with pattern, comparing the first pattern.Length characters with
/// culture-sensitive string.Compare.
/// </summary>
internal class PrefixMatcher : StringMatcher
{
    internal override bool Matches(string pattern, string value)
    {
        if (string.Compare(pattern, 0, value, 0, pattern.Length) == 0)
        {
            return true;
        }
        return false;
    }
}
