Namespace PermisosUsuarios
    ''' <summary>The window of the users' permissions on the program's windows, which 009's settings open (see VentanaModulo).</summary>
    Public Class frmPrincipal
        Inherits VentanaModulo(Of frmPrincipal)
    End Class
End Namespace
