Namespace DatabaseHelpers
''' <summary>
''' Loads one embedded manifest resource, decrypts it with ResourceDecryptor.Decrypt and key 97, and
''' keeps the bytes in StringData. ReadString then reads length-prefixed UTF-16 strings from that
''' shared buffer at offsets the caller supplies.
''' </summary>
Friend Class ResourceStrings
    Friend Shared ReadOnly StringData As Byte()

    Shared Sub New()
        If StringData Is Nothing Then
            Dim resourceName As String = "TWFzY290YXMk"
            ' The resource name is stored Base64-encoded and converted back to a UTF-8 string
            ' before the lookup.
            Dim bytes As Byte() = Convert.FromBase64String(resourceName)
            resourceName = System.Text.Encoding.UTF8.GetString(bytes, 0, bytes.Length)
            Dim stream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            StringData = ResourceDecryptor.Decrypt(97L, stream)
        End If
    End Sub

    Friend Shared Function ReadString(offset As Integer) As String
        Dim length As Integer = 0
        ' The first byte picks the prefix size: high bit clear gives a one-byte length (0–127),
        ' bits 10 give two bytes, and bits 11 give four bytes.
        If (CInt(StringData(offset)) And 128) = 0 Then
            length = StringData(offset)
            offset += 1
        ElseIf (CInt(StringData(offset)) And 64) = 0 Then
            ' For example, bytes 0x81 0x02 give (1 << 8) Or 2 = 258.
            length = (CInt(StringData(offset)) And -129) << 8
            length = length Or CInt(StringData(offset + 1))
            offset += 2
        Else
            length = (CInt(StringData(offset)) And -193) << 24
            length = length Or (CInt(StringData(offset + 1)) << 16)
            length = length Or (CInt(StringData(offset + 2)) << 8)
            length = length Or CInt(StringData(offset + 3))
            offset += 4
        End If
        If length < 1 Then Return String.Empty
        ' The length counts bytes, not characters, so 258 bytes decode to 129 UTF-16 characters.
        Dim text As String = System.Text.Encoding.Unicode.GetString(StringData, offset, length)
        Return String.Intern(text)
    End Function
End Class
End Namespace
