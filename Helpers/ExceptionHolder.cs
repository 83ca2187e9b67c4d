/*
 * Static slot holding a single exception, null until assigned; each assignment replaces the
 * previous one.
 */
using System;

#nullable enable

namespace Helpers;

internal sealed class ExceptionHolder
{
    internal static System.Exception? Error;
}
