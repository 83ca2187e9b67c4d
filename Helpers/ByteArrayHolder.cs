/*
 * Static byte array slot shared within the assembly; it is null until something assigns it.
 */
#nullable enable

namespace Helpers;

internal sealed class ByteArrayHolder
{
    internal static byte[]? Bytes;
}
