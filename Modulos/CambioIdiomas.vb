Imports Utilidades

Namespace CambioIdiomas

    ''' <summary>The window of the language of the program, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Idiomas
        Inherits VentanaModulo(Of frm_Idiomas)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
