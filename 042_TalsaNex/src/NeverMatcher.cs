/// <summary>
/// Limited matcher that rejects every input, ignoring tokens, count and text.
/// </summary>
internal class NeverMatcher : LimitedMatcher
{
    internal override bool MatchesWithLimit(string[] tokens, long count, string text)
    {
        return false;
    }
}
