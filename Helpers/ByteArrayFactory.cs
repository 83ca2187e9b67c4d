/*
 * Allocates a zero-filled byte array of the requested length; a negative length throws
 * OverflowException.
 */
#nullable enable

namespace Helpers;

internal sealed class ByteArrayFactory
{
    internal static byte[] CreateByteArray(int length) => new byte[length];
}
