''' <summary>
''' The reader of this part's hidden strings. Their table is not part of this source, so it reads
''' nothing and every string is empty.
''' </summary>
Friend Module Textos
    Friend Function ver(indice As Integer) As String
        Return ""
    End Function
End Module
