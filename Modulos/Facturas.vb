Namespace Facturas
    ''' <summary>The invoices window, which 009's settings open where the new invoices are in use (see VentanaModulo).</summary>
    Public Class frm_Facturas
        Inherits VentanaModulo(Of frm_Facturas)
    End Class

    ''' <summary>The older invoice register, which 009's settings open otherwise (see VentanaModulo).</summary>
    Public Class frm_RegistroFacturas
        Inherits VentanaModulo(Of frm_RegistroFacturas)
    End Class
End Namespace
