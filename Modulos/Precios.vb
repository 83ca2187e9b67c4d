Namespace Precios
    ''' <summary>The window of the prices of the items and services, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Precios
        Inherits VentanaModulo(Of frm_Precios)
    End Class
End Namespace
