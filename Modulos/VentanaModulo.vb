Imports Utilidades

''' <summary>
''' A window of one of the program's other modules that the parts only open, through
''' Instance(conexion, disco, proc, tamaño, idioma) and Show or ShowDialog; the source holds none of
''' them, nor what they show. Each is coloured as the program's windows are, keeps one open copy
''' (a closed one is made anew) and closes with its exit button.
''' </summary>
Public Class VentanaModulo(Of T As {VentanaModulo(Of T), New})
    Inherits Form

    Private Shared _instancia As T
    Friend WithEvents cmd_Salir As New Button With {.Text = "Salir", .Name = "cmd_Salir", .Location = New Point(12, 12), .Size = New Size(120, 40)}

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As T
        Get
            If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                _instancia = New T()
                _instancia.Preparar(conexion, disco, proc)
            End If
            Return _instancia
        End Get
    End Property

    Private Sub Preparar(conexion As OleDbConnection, disco As String, proc As String)
        Name = GetType(T).Name
        ClientSize = New Size(400, 64)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(cmd_Salir)
        Dim colorear As New Colorear(conexion, disco, proc, GetType(T).Assembly.GetName.Name & "." & GetType(T).ToString)
        colorear.ColorearFormulario(Me)
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub
End Class
