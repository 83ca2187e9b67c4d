/*
 * Returns an array's element count as nuint; a null array throws NullReferenceException.
 */
using System;

#nullable enable

namespace Helpers;

internal sealed class ByteLengthReader
{
    internal static nuint GetByteLength(byte[] bytes) => (nuint)bytes.Length;
}
