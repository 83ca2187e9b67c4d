''' <summary>Key-press filters: each returns the typed key, or Nothing when the key is refused.</summary>
Public Class Comprobaciones
    ''' <summary>Digits, control keys and one decimal separator (when decimals are allowed), up to decimales digits after it.</summary>
    Public Function textoNumerico(c As Char, sender As Object, Optional decimales As Integer = 2) As Char
        If Char.IsControl(c) OrElse Char.IsDigit(c) AndAlso Not DecimalesLlenos(sender, decimales) Then Return c
        Dim texto = CStr(sender.Text)
        If (c = "."c OrElse c = ","c) AndAlso decimales > 0 AndAlso texto.IndexOfAny({"."c, ","c}) < 0 Then
            Return Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
        End If
        If c = "-"c AndAlso CInt(sender.SelectionStart) = 0 AndAlso Not texto.Contains("-") Then Return c
        Return Nothing
    End Function

    Private Shared Function DecimalesLlenos(caja As Object, decimales As Integer) As Boolean
        Dim texto = CStr(caja.Text)
        Dim p = texto.IndexOfAny({"."c, ","c})
        Return p >= 0 AndAlso CInt(caja.SelectionLength) = 0 AndAlso CInt(caja.SelectionStart) > p AndAlso texto.Length - p - 1 >= decimales
    End Function

    Public Function textoSoloNumeros(c As Char) As Char
        Return If(Char.IsDigit(c) OrElse Char.IsControl(c), c, Nothing)
    End Function

    Public Function textoNumericoDosDecimales(c As Char, caja As TextBox) As Char
        Return textoNumerico(c, caja, 2)
    End Function
End Class
