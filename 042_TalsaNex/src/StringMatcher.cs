/// <summary>
/// Abstract contract for deciding whether a single pattern matches a value.
/// </summary>
internal abstract class StringMatcher
{
    internal abstract bool Matches(string pattern, string value);
}
