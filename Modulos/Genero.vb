Namespace Genero
    ''' <summary>The books' genres window that the maintenance menu (024) opens.</summary>
    Public Class frmPrincipal
        Inherits Mantenimiento.VentanaMantenimiento(Of frmPrincipal)
    End Class
End Namespace
