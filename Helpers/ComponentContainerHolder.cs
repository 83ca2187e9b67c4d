/*
 * Static slot for one component container, null until assigned and shared by every caller.
 */
#nullable enable

namespace Helpers;

internal sealed class ComponentContainerHolder
{
    internal static System.ComponentModel.IContainer? Container;
}
