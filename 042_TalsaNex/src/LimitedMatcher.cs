/// <summary>
/// Abstract contract for testing text against tokens, with count limiting how many tokens are
/// consulted.
/// </summary>
internal abstract class LimitedMatcher
{
    internal abstract bool MatchesWithLimit(string[] tokens, long count, string text);
}
