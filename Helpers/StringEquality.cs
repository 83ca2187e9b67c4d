/*
 * Compares two strings by ordinal value; null equals only null and raises no exception.
 */
#nullable enable

namespace Helpers;

internal sealed class StringEquality
{
    internal static bool AreEqual(string first, string second) => first == second;
}
