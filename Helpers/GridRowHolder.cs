/*
 * Static slot for one grid row, null until assigned and shared within the assembly.
 */
using System.Windows.Forms;

#nullable enable

namespace Helpers;

internal sealed class GridRowHolder
{
    internal static DataGridViewRow? GridRow;
}
