''' <summary>The on-screen keypad of the sale and refund windows (Buttons 1 to 12).</summary>
Friend Module Teclado
    ''' <summary>
    ''' Writes the key's value (the button's Tag) into the text box that has the focus on the key's
    ''' window, in place of its selected text. A read-only box, or no box with the focus, takes nothing.
    ''' </summary>
    Public Sub EscribirTeclado(ByVal tecla As Object)
        Dim boton As Control = CType(tecla, Control)
        Dim caja As TextBox = TryCast(boton.FindForm().ActiveControl, TextBox)
        If caja Is Nothing OrElse caja.ReadOnly Then Return
        caja.SelectedText = CStr(boton.Tag)
    End Sub
End Module
