Imports Utilidades

Namespace Retiradas

    ''' <summary>The window of the cash withdrawals from the till, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Retiradas
        Inherits VentanaModulo(Of frm_Retiradas)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
