/// <summary>
/// Matches only when pattern and value compare equal under culture-sensitive CompareTo.
/// </summary>
internal class ExactMatcher : StringMatcher
{
    internal override bool Matches(string pattern, string value)
    {
        if (pattern.CompareTo(value) == 0)
        {
            return true;
        }
        return false;
    }
}
