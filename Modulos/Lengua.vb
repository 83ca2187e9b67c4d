Namespace Lengua
    ''' <summary>The books' languages window that the maintenance menu (024) opens (see VentanaModulo).</summary>
    Public Class frmPrincipal
        Inherits VentanaModulo(Of frmPrincipal)
    End Class
End Namespace
