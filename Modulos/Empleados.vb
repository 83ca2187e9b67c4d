Imports Utilidades

Namespace Empleados

    ''' <summary>
    ''' The staff module's main window (employee records), opened from the till's employee picker
    ''' and the maintenance menu. The module is not part of this source: the window only opens,
    ''' coloured as the program's windows are, and closes.
    ''' </summary>
    Public Class frm_Principal
        Inherits Form

        Private Shared _instancia As frm_Principal
        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(312, 60), .Size = New Size(100, 30)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            Name = "frm_Principal"
            Text = "Empleados"
            ClientSize = New Size(424, 102)
            Controls.Add(cmd_Salir)
            CancelButton = cmd_Salir
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frm_Principal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frm_Principal(conexion, disco, proc, tamaño, idioma)
                Return _instancia
            End Get
        End Property

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
