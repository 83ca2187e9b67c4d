''' <summary>
''' Hidden-string decoder of the listings (022): Desencriptar(n) would decrypt the n-th text of a
''' string table that this source does not include. No decoder is written: it returns "" and
''' reads nothing.
''' </summary>
Partial Public NotInheritable Class ClaseEncriptarString
    Public Shared Function Desencriptar(indice As Integer) As String
        Return ""
    End Function
End Class
