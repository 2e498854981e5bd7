/// <summary>
/// Matches when pattern occurs anywhere in value, using culture-sensitive IndexOf; an empty pattern
/// always matches.
/// </summary>
internal class ContainsMatcher : StringMatcher
{
    internal override bool Matches(string pattern, string value)
    {
        if (value.IndexOf(pattern) >= 0)
        {
            return true;
        }
        return false;
    }
}
