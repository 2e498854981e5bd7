/// <summary>
/// Reports a match when any of the first count tokens occurs as a substring of text, skipping empty
/// tokens, which IndexOf would always find; count must not exceed tokens.Length, and a count of
/// zero gives false.
/// </summary>
internal class CharSetMatcher : LimitedMatcher
{
    internal override bool MatchesWithLimit(string[] tokens, long count, string text)
    {
        for (int i = 0; i < count; i++)
        {
            if (tokens[i].CompareTo("") == 0)
            {
                continue;
            }
            if (text.IndexOf(tokens[i]) != -1)
            {
                return true;
            }
        }
        return false;
    }
}
