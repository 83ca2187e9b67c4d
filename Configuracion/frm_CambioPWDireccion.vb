''' <summary>The window that changes the management password, which the settings open (see Modulos' VentanaModulo).</summary>
Public Class frm_CambioPWDireccion
    Inherits VentanaModulo(Of frm_CambioPWDireccion)
End Class
