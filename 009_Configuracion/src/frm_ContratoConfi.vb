Imports Utilidades

''' <summary>The window of the service contract, which the settings open (see Modulos' VentanaModulo).</summary>
Public Class frm_ContratoConfi
    Inherits VentanaModulo(Of frm_ContratoConfi)

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        MyBase.New(conexion, disco, proc, tamaño, idioma)
    End Sub
End Class
