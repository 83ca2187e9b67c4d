/*
 * Static slot for an array of Type objects, null until assigned and shared within the assembly.
 */
#nullable enable

namespace Helpers;

internal sealed class TypeArrayHolder
{
    internal static System.Type[]? Types;
}
