''' <summary>
''' Shared helpers of the cash listings (022): a setting's value, the identifier of a listing
''' row, the document a payment belongs to, and the period totals of invoiced and unpaid tickets.
''' They read the same tables as the listings (configuracion, cobros, Tickets).
''' </summary>
Partial Public NotInheritable Class Funciones

    Private Shared Function Consulta(bd As ConexionBD, sql As String, ParamArray valores() As Object) As Object
        If bd._conexion.State <> ConnectionState.Open Then bd._conexion.Open()
        Using cmd As New OleDbCommand(sql, bd._conexion)
            For Each v In valores
                cmd.Parameters.Add(New OleDbParameter("", v))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Texto(v As Object) As String
        Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
    End Function

    Private Shared Function Numero(v As Object) As Double
        Return If(v Is Nothing OrElse IsDBNull(v), 0, CDbl(v))
    End Function

    ''' <summary>The value of the setting clave: that column of the settings row (configuracion), as text; "" when unset.</summary>
    Public Shared Function ValorConfiguracion(bd As ConexionBD, clave As String) As String
        Return Texto(Consulta(bd, "SELECT [" & clave & "] FROM configuracion"))
    End Function

    ''' <summary>
    ''' The identifier of a listing row for a record given by its code, its sub-code and its
    ''' description: "code-subcode" (the code alone when there is no sub-code); nombre gets the
    ''' description.
    ''' </summary>
    Public Shared Function ObtenerIdentificador(bd As ConexionBD, codigo As Long, subcodigo As Long, descripcion As String, ByRef nombre As String) As String
        nombre = descripcion
        Return If(subcodigo > 0, codigo & "-" & subcodigo, CStr(codigo))
    End Function

    ''' <summary>The document that a payment with that internal code belongs to: the name of its collection (cobros).</summary>
    Public Shared Function DatosFactura(bd As ConexionBD, codigoInterno As Long) As String
        Return Texto(Consulta(bd, "SELECT nombre FROM cobros WHERE cinterno = ?", codigoInterno))
    End Function

    ''' <summary>The filters of a till ("-1" or "" for all) and an employee ("" for all) over Tickets.</summary>
    Private Shared Function SumaTickets(bd As ConexionBD, condicion As String, desde As Date, hasta As Date, caja As String, empleado As String) As Double
        Dim sql = "SELECT SUM(cantidad) FROM Tickets WHERE " & condicion & " AND Fechaastic BETWEEN ? AND ?"
        Dim valores As New List(Of Object) From {desde.Date, hasta.Date}
        If caja <> "" AndAlso caja <> "-1" Then sql &= " AND prefijo = ?" : valores.Add(caja)
        If Not String.IsNullOrEmpty(empleado) Then sql &= " AND Usuario = ?" : valores.Add(empleado)
        Return Numero(Consulta(bd, sql, valores.ToArray()))
    End Function

    ''' <summary>The total of the tickets turned into invoices (CONFACTURA) in the period, for the till and employee.</summary>
    Public Shared Function CalcularFacturasRapidas(bd As ConexionBD, desde As Date, hasta As Date, caja As String, empleado As String) As Double
        Return SumaTickets(bd, "[Forma Pago] = 'CONFACTURA'", desde, hasta, caja, empleado)
    End Function

    ''' <summary>The total left on the customers' account in the period: tickets with no payment form.</summary>
    Public Shared Function CalcularSaldoClientes(bd As ConexionBD, desde As Date, hasta As Date, caja As String, empleado As String) As Double
        Return SumaTickets(bd, "[Forma Pago] Is Null", desde, hasta, caja, empleado)
    End Function
End Class
