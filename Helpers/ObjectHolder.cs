/*
 * Static slot for one object of any type, null until assigned; each assignment replaces the
 * previous value.
 */
#nullable enable

namespace Helpers;

internal sealed class ObjectHolder
{
    internal static object? Value;
}
