Imports Utilidades

Namespace HistorialClinico

    ''' <summary>
    ''' The clinical history module's main window, opened by the till for the customer on screen.
    ''' The module is not part of this source: the window only opens for that customer, coloured as
    ''' the program's windows are, and closes.
    ''' </summary>
    Public Class frmPrincipal
        Inherits Form

        Private Shared _instancia As frmPrincipal
        Public ReadOnly CodCliente As Long
        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(312, 60), .Size = New Size(100, 30)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, codCliente As Long)
            Me.CodCliente = codCliente
            Name = "frmPrincipal"
            Text = "Historial clínico"
            ClientSize = New Size(424, 102)
            Controls.Add(cmd_Salir)
            CancelButton = cmd_Salir
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, codCliente As Long) As frmPrincipal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed OrElse _instancia.CodCliente <> codCliente Then _instancia = New frmPrincipal(conexion, disco, proc, tamaño, idioma, codCliente)
                Return _instancia
            End Get
        End Property

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
