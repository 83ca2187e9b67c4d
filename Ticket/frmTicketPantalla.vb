''' <summary>Shows a ticket on screen, in place of printing it when no printer is named.</summary>
Public Class frmTicketPantalla
    Inherits Form

    Friend WithEvents txtTicket As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
    Friend WithEvents cmdCerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.OK}

    Public Sub New(texto As String)
        Name = "frmTicketPantalla"
        ClientSize = New Size(380, 520)
        StartPosition = FormStartPosition.CenterScreen
        txtTicket.Text = texto
        Controls.AddRange({txtTicket, cmdCerrar})
        AcceptButton = cmdCerrar
    End Sub
End Class
