' Support: the readers of the menu's hidden values, the layout numbers (locations and sizes,
' BlobReader) and the terminal names (StringTable), kept in data that the source does not include.
' They are missing and decode nothing: every number reads as 0 and every text as "", without
' reading anything.
Namespace Support
    Friend NotInheritable Class BlobReader
        Friend Shared Function ReadInt32(posicion As Integer) As Integer
            Return 0
        End Function
    End Class

    Friend NotInheritable Class StringTable
        Friend Shared Function ReadString(posicion As Integer) As String
            Return ""
        End Function
    End Class
End Namespace
