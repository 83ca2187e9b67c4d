Namespace Retiradas
    ''' <summary>The window of the cash withdrawals from the till, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Retiradas
        Inherits VentanaModulo(Of frm_Retiradas)
    End Class
End Namespace
