/// <summary>
/// Token matcher that accepts every value, ignoring both the tokens and the value.
/// </summary>
internal class AlwaysMatcher : TokenMatcher
{
    internal override bool Matches(string[] tokens, string value)
    {
        return true;
    }
}
