' The program's messages by number (Lenguaje.get_msg) and the main window's copy of them
' (MDI.lenguaje). The message table is not in the source: no decoder is written, every message is
' empty.
Friend Class Lenguaje
    Public Shared Function get_msg(numero As Integer) As String
        Return ""
    End Function
End Class

''' <summary>The program's main window, as this part reads it: its messages.</summary>
Friend NotInheritable Class MDI
    Public Shared ReadOnly lenguaje As New Lenguaje()
End Class
