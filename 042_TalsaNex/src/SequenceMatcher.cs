/// <summary>
/// tokens[0] holds a count n as text, and the method matches when any of tokens[1] through
/// tokens[n] equals value.
/// </summary>
internal class SequenceMatcher : TokenMatcher
{
    internal override bool Matches(string[] tokens, string value)
    {
        for (int i = 1; i <= int.Parse(tokens[0]); i++)
        {
            if (tokens[i].CompareTo(value) == 0)
            {
                return true;
            }
        }
        return false;
    }
}
