''' <summary>
''' Text constants of the forms (010 frmCajaInicial imports it). puntos and dospuntos are the
''' separators their names say; claves is a table of hidden keys that this source does not
''' include: its entries are empty.
''' </summary>
Partial Public NotInheritable Class CadenasConstantes
    Public Shared ReadOnly puntos As String = "."
    Public Shared ReadOnly dospuntos As String = ":"
    Public Shared ReadOnly claves As String() = Enumerable.Repeat("", 37).ToArray()
End Class
