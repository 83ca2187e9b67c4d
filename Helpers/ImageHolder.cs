/*
 * Static slot for one image, null until assigned; each assignment replaces the earlier image.
 */
#nullable enable

namespace Helpers;

internal sealed class ImageHolder
{
    internal static System.Drawing.Image? Picture;
}
