Imports Utilidades

Namespace Precios

    ''' <summary>The window of the prices of the items and services, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Precios
        Inherits VentanaModulo(Of frm_Precios)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
