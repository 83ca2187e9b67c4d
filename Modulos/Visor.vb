Namespace Visor
    ''' <summary>The window of the settings of the customer display, which 009's settings open (see VentanaModulo).</summary>
    Public Class frmPrincipal
        Inherits VentanaModulo(Of frmPrincipal)
    End Class
End Namespace
