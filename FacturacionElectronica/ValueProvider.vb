''' <summary>
''' The decoder of this part's hidden strings, whose table this source does not include. It
''' decodes nothing: every string it is asked for is empty, and it reads nothing.
''' </summary>
Friend Module ValueProvider
    Public Function GetString(clave As Integer) As String
        Return ""
    End Function
End Module
