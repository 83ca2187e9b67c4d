''' <summary>
''' Hidden-string decoder of the listings (022): Leer(n) would give the n-th text of a string
''' table that this source does not include. No decoder is written: it returns "" and reads
''' nothing, so every statement built from it is empty.
''' </summary>
Partial Public NotInheritable Class Cadenas
    Public Shared Function Leer(indice As Integer) As String
        Return ""
    End Function
End Class
