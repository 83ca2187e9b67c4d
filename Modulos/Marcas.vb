Namespace Marcas
    ''' <summary>The brands window that the maintenance menu (024) opens.</summary>
    Public Class frm_Principal
        Inherits Mantenimiento.VentanaMantenimiento(Of frm_Principal)
    End Class
End Namespace
