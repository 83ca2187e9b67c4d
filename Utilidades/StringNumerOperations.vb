''' <summary>
''' Numeric constants of the forms (010 frmCajaInicial imports it): cero, and policia, the empty
''' event arguments that a handler is called with from code.
''' </summary>
Partial Public NotInheritable Class StringNumerOperations
    Public Const cero As Integer = 0
    Public Shared ReadOnly policia As EventArgs = EventArgs.Empty
End Class
