/// <summary>
/// Stand-in. The program keeps some of its strings encoded, and ib turns a key into its string.
/// Nothing is decoded here: ib returns String.Empty for every key.
/// </summary>
internal static class StringLookup
{
    internal static string ib(int key)
    {
        return string.Empty;
    }
}
