Imports Utilidades

''' <summary>The window that changes the management password, which the settings open (see Modulos' VentanaModulo).</summary>
Public Class frm_CambioPWDireccion
    Inherits VentanaModulo(Of frm_CambioPWDireccion)

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        MyBase.New(conexion, disco, proc, tamaño, idioma)
    End Sub
End Class
