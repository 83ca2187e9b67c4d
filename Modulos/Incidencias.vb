Imports Utilidades

Namespace Incidencias

    ''' <summary>The window of the incidents that the program records (table Incidencias), which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Incidencias
        Inherits VentanaModulo(Of frm_Incidencias)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
