' Fetches one text value for an invoice: the reference kind picks which table to query, the query
' runs through the class's shared database connection, and the first row's value comes back, or an
' empty string otherwise.
Imports App.Support
Partial Public Class ImprimirFactura
    Private conexionBD As Utilidades.ConexionBD

    Private Function RecuperarReferenciaFactura(ByVal idFactura As Long, ByVal referencia As String) As String
        Dim resultado As String = ""
        Dim tabla As String = StringTable.GetString(8348)
        Dim consultaSQL As String
        Dim myData As DataTableReader

        ' A reference matching none of these cases keeps the table name set as the default above.
        Select Case referencia
            Case StringTable.GetString(71624)
                tabla = StringTable.GetString(8348)
            Case StringTable.GetString(26247), StringTable.GetString(74675), StringTable.GetString(103744), StringTable.GetString(76574), StringTable.GetString(76529)
                tabla = StringTable.GetString(103764)
            Case StringTable.GetString(103747), StringTable.GetString(103752), StringTable.GetString(76495)
                tabla = StringTable.GetString(103783)
            Case StringTable.GetString(76536), StringTable.GetString(103755)
                tabla = StringTable.GetString(103800)
        End Select

        ' The query text is built by joining the table name and the invoice id.
        consultaSQL = StringTable.GetString(103835) & tabla & StringTable.GetString(103888) & idFactura
        myData = conexionBD.ConsultaBD_DataTableReader(consultaSQL)
        ' Only the first row is read, and the result stays empty when there is no row or the
        ' tested column is null.
        If myData.Read Then
            If IsDBNull(myData.Item(StringTable.GetString(19840))) = False Then
                resultado = myData.Item(StringTable.GetString(103921))
            End If
        End If
        Return resultado
    End Function
End Class
