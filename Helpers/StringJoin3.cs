/*
 * Concatenates three strings in argument order; a null argument adds nothing to the result.
 */
#nullable enable

namespace Helpers;

internal sealed class StringJoin3
{
    internal static string Join3(string first, string second, string third) => first + second + third;
}
