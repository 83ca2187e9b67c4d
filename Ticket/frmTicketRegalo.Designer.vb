Partial Public Class frmTicketRegalo

    ''' <summary>The window's frame: no code of the window uses its controls, so none are made.</summary>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Name = "frmTicketRegalo"
        ClientSize = New Size(800, 600)
    End Sub
End Class
