' Compares a chosen date with the sale day for an identifier and, on a mismatch, asks the user in
' a Yes/No box whether to accept it anyway.
Option Explicit On
Option Strict On

Partial Public Class Venta

    Public Function ComprobarFechaVenta(ByVal bd As Utilidades.ConexionBD, identificador As String, ByRef fechaSel As Date) As Boolean
        Dim correcto As Boolean = False
        Dim fechaventa As Date = AsignarDiaVenta(bd, identificador)

        ' Only the date parts are compared, so differing times on the same day still match.
        If fechaSel.Date = fechaventa.Date Then
            correcto = True
        End If

        If correcto = False Then
            ' The five pieces are joined with no separator.
            Dim sMsg(4) As String
            sMsg(0) = CStr(101602)
            sMsg(1) = fechaSel.ToLongDateString
            sMsg(2) = My.Resources.Recursos.cstr(103633)
            sMsg(3) = fechaventa.ToShortDateString
            sMsg(4) = My.Resources.Recursos.cstr(103752)
            Dim msg As MsgBoxResult = MsgBox(Join(sMsg, ""), MsgBoxStyle.YesNo, My.Resources.Recursos.cstr(103815))
            ' Yes accepts the mismatched date; No leaves the result False.
            If msg = MsgBoxResult.Yes Then
                correcto = True
            End If
        End If
        ComprobarFechaVenta = correcto
    End Function

End Class
