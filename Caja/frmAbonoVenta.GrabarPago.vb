' Saves three payment amounts for a sale, choosing between two storage paths by text found in the
' lowercased connection string. One path builds a query with culture-invariant numbers for
' Update_BD_Local. The other joins text fragments and values into one statement for GrabacionBD.
Imports App
Imports System.Globalization

Partial Public Class frmAbonoVenta
    Inherits Form

    Private Sub SaveSalePayment(bsaldo As Double, bsabono As Double, bsalSaldo As Double)

        ' Lowercasing makes the match case-insensitive on the connection side, and either fragment
        ' selects the first path.
        If LCase(SalesGlobals.Database._conexion.ConnectionString).Contains(StringTable.GetText(6049)) Or LCase(SalesGlobals.Database._conexion.ConnectionString).Contains(StringTable.GetText(6058)) Then
            Dim consulta As String = ""

            ' InvariantCulture fixes the decimal point whatever the regional settings, so 1234.5
            ' is written as "1234.5".
            consulta = StringTable.GetText(6073) & bsaldo.ToString(CultureInfo.InvariantCulture) & StringTable.GetText(5479)
            consulta = consulta & StringTable.GetText(6098) & bsabono.ToString(CultureInfo.InvariantCulture) & StringTable.GetText(5479)
            consulta = consulta & StringTable.GetText(6135) & bsalSaldo.ToString(CultureInfo.InvariantCulture) & StringTable.GetText(5479)
            ' DefaultRate is appended to a text fragment, and the boolean flags come from numeric
            ' constants compared with zero.
            SalesGlobals.Database.Update_BD_Local(StringTable.GetText(6180), consulta, "", NumericConstants.GetValue(1808) <> 0, StringTable.GetText(6223) & CStr(SalesGlobals.DefaultRate), NumericConstants.GetValue(1812) <> 0, "", "", "", NumericConstants.GetValue(1816))
        Else
            ' Text fragments and values alternate in the array.
            Dim sqlComando As String() = StringArrayFactory.NewStringArray(NumericConstants.GetValue(1820))

            sqlComando(NumericConstants.GetValue(1824)) = StringTable.GetText(6242)
            ' CStr formats with the current culture, so separators here follow regional settings.
            sqlComando(NumericConstants.GetValue(1828)) = CStr(bsaldo)

            sqlComando(NumericConstants.GetValue(1832)) = StringTable.GetText(6335)
            sqlComando(NumericConstants.GetValue(1836)) = CStr(bsabono)

            sqlComando(NumericConstants.GetValue(1840)) = StringTable.GetText(6450)
            sqlComando(NumericConstants.GetValue(1844)) = CStr(bsalSaldo)

            sqlComando(NumericConstants.GetValue(1848)) = StringTable.GetText(6573)
            sqlComando(NumericConstants.GetValue(1852)) = CStr(SalesGlobals.DefaultRate)

            ' String.Concat joins the slots in index order with no separators.
            Dim sql As String = String.Concat(sqlComando)
            SalesGlobals.Database.GrabacionBD(sql)
        End If
    End Sub

End Class
