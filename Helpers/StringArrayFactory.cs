/*
 * Allocates a string array of the given length with every element starting as null.
 */
#nullable enable

namespace Helpers;

internal sealed class StringArrayFactory
{
    internal static string[] CreateStringArray(int length) => new string[length];
}
