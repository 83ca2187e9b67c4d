Partial Public Class frm_DisTicketOnOff

    ''' <summary>The window's frame: no code of the window uses its controls, so none are made.</summary>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Name = "frm_DisTicketOnOff"
        ClientSize = New Size(800, 600)
    End Sub
End Class
