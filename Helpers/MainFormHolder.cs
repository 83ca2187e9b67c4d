/*
 * Static slot holding a frm_Principal instance, null until some code assigns it.
 */
#nullable enable

namespace Helpers;

internal sealed class MainFormHolder
{
    internal static Proveedores.frm_Principal? MainForm;
}
