/*
 * Static slot for one memory stream, null until assigned and shared within the assembly.
 */
using System.IO;

#nullable enable

namespace Helpers;

internal sealed class MemoryStreamHolder
{
    internal static MemoryStream? Stream;
}
