Imports Utilidades

Namespace Inicio

    ''' <summary>
    ''' Registration of the licence with the maker's online service: the user types the licence
    ''' number and the window sends it with the machine's disk and processor. The service here is
    ''' the stand-in Licencias.ServidorLicencias, which refuses every registration, so the window
    ''' says so and the copy stays unregistered.
    ''' </summary>
    Public Class frm_RegistroAZ
        Inherits Form

        Private ReadOnly _disco As String
        Private ReadOnly _procAzure As String
        Friend WithEvents lblEstado As New Label With {.Location = New Point(12, 12), .Size = New Size(400, 40), .Name = "lblEstado"}
        Friend WithEvents txtRegistro As New TextBox With {.Location = New Point(12, 60), .Width = 400, .Name = "txtRegistro"}
        Friend WithEvents cmdRegistrar As New Button With {.Text = "Registrar", .Location = New Point(12, 96), .Size = New Size(120, 30), .Name = "cmdRegistrar"}
        Friend WithEvents cmd_Salir As New Button With {.Text = "Salir", .Location = New Point(292, 96), .Size = New Size(120, 30), .Name = "cmd_Salir"}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, procAzure As String, tamaño As Redimensionar, idioma As String, registrado As Boolean)
            _disco = disco
            _procAzure = procAzure
            Name = "frm_RegistroAZ"
            ClientSize = New Size(424, 138)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({lblEstado, txtRegistro, cmdRegistrar, cmd_Salir})
            lblEstado.Text = If(registrado, "Programa registrado.", "Programa sin registrar.")
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        ''' <summary>Sends the licence number to the licence service; on its refusal the window says so and stays open.</summary>
        Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
            If New Licencias.ServidorLicencias().RegistrarLicencia(txtRegistro.Text.Trim(), _disco, _procAzure) Then
                DialogResult = DialogResult.OK
                Close()
            Else
                lblEstado.Text = "El servidor de licencias no ha aceptado el registro."
            End If
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
