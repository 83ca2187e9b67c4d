Partial Public Class frm_DiseñoTicket

    ''' <summary>
    ''' The controls that the window's code uses: the layout's lines (tag and text) in the header
    ''' panel, the line count with its minus button, and the saved notice.
    ''' </summary>
    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        fr_cabecera = New Panel With {.Name = "fr_cabecera", .Dock = DockStyle.Fill, .AutoScroll = True}
        fr_botones = New Panel With {.Name = "fr_botones", .Dock = DockStyle.Bottom, .Height = 48}
        frGrabado = New Panel With {.Name = "frGrabado", .Dock = DockStyle.Bottom, .Height = 8}
        cmdMenos = New Button With {.Name = "cmdMenos", .Text = "-", .Location = New Point(12, 8), .Size = New Size(40, 32)}
        lblNumLineas = New Label With {.Name = "lblNumLineas", .Text = "0", .Location = New Point(64, 16), .AutoSize = True}
        fr_botones.Controls.AddRange({cmdMenos, lblNumLineas})
        ' The line boxes are made in a loop and set into their WithEvents fields by name.
        Dim poner = Sub(caja As TextBox) [GetType]().GetProperty(caja.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Me, caja)
        For i = 0 To 20
            Dim texto As New TextBox With {.Name = "ct_datos_" & i, .Location = New Point(172, 8 + i * 28), .Width = 560}
            poner(texto)
            fr_cabecera.Controls.Add(texto)
            If i <= 16 OrElse i = 20 Then
                Dim etiqueta As New TextBox With {.Name = "lbl_datos_" & i, .Location = New Point(12, 8 + i * 28), .Width = 150}
                poner(etiqueta)
                fr_cabecera.Controls.Add(etiqueta)
            End If
        Next
        Name = "frm_DiseñoTicket"
        ClientSize = New Size(760, 660)
        Controls.AddRange({fr_cabecera, frGrabado, fr_botones})
    End Sub
End Class
