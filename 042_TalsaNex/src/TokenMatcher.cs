/// <summary>
/// Abstract contract for deciding whether a value matches an array of tokens.
/// </summary>
internal abstract class TokenMatcher
{
    internal abstract bool Matches(string[] tokens, string value);
}
