Namespace DatabaseHelpers
''' <summary>
''' The decoder of this part's hidden strings (the encrypted resource that ResourceStrings reads).
''' Neither that resource nor its key is part of this source: it decodes nothing and reads nothing
''' from the stream. What it returns is an empty string table, all bytes zero and no text, in
''' which every string ReadString is asked for is empty; it is as long as the offsets the part
''' reads, so that the screens still open.
''' </summary>
Friend Module ResourceDecryptor
    Friend Function Decrypt(clave As Long, datos As IO.Stream) As Byte()
        Return New Byte(8191) {}
    End Function
End Module
End Namespace
