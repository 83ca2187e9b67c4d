Imports Utilidades

Namespace Visor

    ''' <summary>The window of the settings of the customer display, which 009's settings open (see VentanaModulo).</summary>
    Public Class frmPrincipal
        Inherits VentanaModulo(Of frmPrincipal)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
