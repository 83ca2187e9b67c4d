Namespace EnvioMensajes

    ''' <summary>
    ''' The message window of the messaging module, which the debts window (008) opens modally with a
    ''' customer's contacts (phone, e-mail, name, address, mobile), the customer's code and the text
    ''' of the message. The source holds nothing of how the module sends it: the window shows the
    ''' contacts and the text, which may be edited, and closes with its exit button.
    ''' </summary>
    Public Class frmMensaje
        Inherits Form

        Public ReadOnly CodigoCliente As Long
        Friend WithEvents lblNombre As New Label With {.Name = "lblNombre", .Location = New Point(12, 12), .Size = New Size(456, 20)}
        Friend WithEvents lblContacto As New Label With {.Name = "lblContacto", .Location = New Point(12, 36), .Size = New Size(456, 40)}
        Friend WithEvents txtMensaje As New TextBox With {.Name = "txtMensaje", .Multiline = True, .Location = New Point(12, 84), .Size = New Size(456, 120)}
        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(348, 214), .Size = New Size(120, 36), .DialogResult = DialogResult.Cancel}

        Public Sub New(telefono As String, email As String, nombre As String, direccion As String, movil As String, codigoCliente As Long, mensaje As String)
            Me.CodigoCliente = codigoCliente
            Name = "frmMensaje"
            ClientSize = New Size(480, 262)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({lblNombre, lblContacto, txtMensaje, cmd_Salir})
            CancelButton = cmd_Salir
            lblNombre.Text = nombre
            lblContacto.Text = String.Join("  ", {telefono, movil, email, direccion}.Where(Function(t) Not String.IsNullOrEmpty(t)))
            txtMensaje.Text = mensaje
        End Sub
    End Class
End Namespace
