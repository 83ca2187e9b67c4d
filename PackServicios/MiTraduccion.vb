' MiTraduccion: the decoder of the window's hidden values (numbers, flags, texts and the grid
' filter's format, kept by key in a table that the source does not include). It is missing and
' decodes nothing: every value reads as the empty value, Nothing, without reading anything.
Partial Public Class frm_Principal
    Private Shared Function MiTraduccion(clave As String) As Object
        Return Nothing
    End Function
End Class
