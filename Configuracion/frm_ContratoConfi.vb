''' <summary>The window of the service contract, which the settings open (see Modulos' VentanaModulo).</summary>
Public Class frm_ContratoConfi
    Inherits VentanaModulo(Of frm_ContratoConfi)
End Class
