/*
 * Joins the string forms of two objects; a null argument adds nothing to the result.
 */
#nullable enable

namespace Helpers;

internal sealed class ObjectConcat
{
    internal static string? ConcatObjects(object? first, object? second) => string.Concat(first, second);
}
