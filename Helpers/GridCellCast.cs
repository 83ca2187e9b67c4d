/*
 * Hard-casts an object to a grid cell; the wrong type throws InvalidCastException, while null
 * yields null.
 */
using System.Windows.Forms;

#nullable enable

namespace Helpers;

internal sealed class GridCellCast
{
    internal static DataGridViewCell AsGridCell(object? value) => (System.Windows.Forms.DataGridViewCell)value!;
}
