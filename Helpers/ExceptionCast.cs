/*
 * Casts any object to Exception, giving null when the value is null or another type.
 */
using System;

#nullable enable

namespace Helpers;

internal sealed class ExceptionCast
{
    internal static Exception? AsException(object? value) => value as System.Exception;
}
