Namespace Talleres
    ''' <summary>The workshops window that the maintenance menu (024) opens (see VentanaModulo).</summary>
    Public Class frm_Principal
        Inherits VentanaModulo(Of frm_Principal)
    End Class
End Namespace
