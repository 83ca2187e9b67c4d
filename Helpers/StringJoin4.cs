/*
 * Concatenates four strings in argument order; a null argument adds nothing to the result.
 */
#nullable enable

namespace Helpers;

internal sealed class StringJoin4
{
    internal static string Join4(string first, string second, string third, string fourth) => first + second + third + fourth;
}
