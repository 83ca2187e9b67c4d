Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The lookups that the listings call from the program's module Principal, which is missing from
''' this source: whether the report table holds rows, whether a booked service was used, which
''' program types sell services, and an item's section, cost, size and colour, and voucher sessions.
''' </summary>
Module Principal

    ''' <summary>The first value that sql gives with the ? values in order, or Nothing with no row.</summary>
    Private Function Valor(bd As ConexionBD, sql As String, ParamArray valores() As Object) As Object
        Using cmd As New OleDbCommand(sql, bd._conexion)
            For Each v In valores
                cmd.Parameters.Add(New OleDbParameter("", v))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function Vacio(v As Object) As Boolean
        Return v Is Nothing OrElse IsDBNull(v)
    End Function

    ''' <summary>Whether the report table informes holds any row.</summary>
    Public Function HayDatos(bdInformes As ConexionBD) As Boolean
        Return CInt(Valor(bdInformes, "SELECT COUNT(*) FROM informes")) > 0
    End Function

    ''' <summary>
    ''' Whether the customer used the booked service on the day of the appointment: an invoice of
    ''' that customer and day with a line of that service, paid (S) or taken from a voucher (CB, CBF).
    ''' </summary>
    Public Function CitaUtilizada(bd As ConexionBD, cliente As Object, fecha As Object, servicio As Object) As Boolean
        Return CInt(Valor(bd, "SELECT COUNT(*) FROM cabecera_factura INNER JOIN detalle_factura ON cabecera_factura.numero = detalle_factura.num_factura " &
                              "WHERE cabecera_factura.cliente = ? AND cabecera_factura.fechaventa = ? AND detalle_factura.codigo = ? AND detalle_factura.tipo_venta IN ('S', 'CB', 'CBF')",
                              cliente, fecha, servicio)) > 0
    End Function

    ''' <summary>
    ''' Whether a program type sells services (the salons). The shop types that the listings treat
    ''' apart (clothes by size and colour, shoes, stationery, supermarket) sell products only.
    ''' </summary>
    Public Function ProgramaConServicios(tipo_Programa As String) As Boolean
        For Each tienda In {"TALLACOLOR", "ZAPATERIA", "PAPELERIA", "SUPERMERCADO"}
            If UCase(tipo_Programa).Contains(tienda) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The section of an item sold: the family of the product (tipo_venta P) or of the service
    ''' (every other kind of line); "" when it has none.
    ''' </summary>
    Public Function ObtenerSeccionxItem(bd As ConexionBD, codigo As Object, tipo_venta As Object) As String
        Dim tabla As String = If(CStr(tipo_venta) = "P", "productos", "servicios")
        Dim v = Valor(bd, "SELECT familias.nombre FROM " & tabla & " INNER JOIN familias ON " & tabla & ".familia = familias.codigo WHERE " & tabla & ".codigo = ?", codigo)
        Return If(Vacio(v), "", CStr(v))
    End Function

    ''' <summary>The unit cost of a product; 0 when it has none.</summary>
    Public Function ObtenerCosteProdXCodigo(bd As ConexionBD, codigo As Object) As Double
        Dim v = Valor(bd, "SELECT coste FROM productos WHERE codigo = ?", codigo)
        Return If(Vacio(v), 0, CDbl(v))
    End Function

    ''' <summary>The unit cost of a product's size and colour; the product's own when that is not found ("-1": none).</summary>
    Public Function obtenerCosteProdxCodigo_textil(bd As ConexionBD, codigo As Object, codproductotextil As Object) As Double
        Dim coste As Double = ObtenerCosteProdXCodigo(bd, codigo)
        ObtenerDescTallaColorXCodigoyCoste(bd, codigo, codproductotextil, coste)
        Return coste
    End Function

    ''' <summary>
    ''' The size and colour of a product's variant codproductotextil, as "size colour", with its
    ''' cost in coste; "" with coste as it was when the product has no such variant.
    ''' </summary>
    Public Function ObtenerDescTallaColorXCodigoyCoste(bd As ConexionBD, codprod As Object, codproductotextil As Object, ByRef coste As Double) As String
        Using cmd As New OleDbCommand("SELECT talla, color, coste FROM productos_tallacolor WHERE codproducto = ? AND codigo = ?", bd._conexion)
            cmd.Parameters.Add(New OleDbParameter("", codprod))
            cmd.Parameters.Add(New OleDbParameter("", Val(If(Vacio(codproductotextil), "-1", CStr(codproductotextil)))))
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return ""
                If Not Vacio(dr("coste")) Then coste = CDbl(dr("coste"))
                Return Trim(dr("talla") & " " & dr("color"))
            End Using
        End Using
    End Function

    ''' <summary>The sessions of the voucher sold on invoice numero; "" when no voucher was sold on it.</summary>
    Public Function ObtenerNumSesionesBono(bd As ConexionBD, numero As Object) As String
        Dim v = Valor(bd, "SELECT num_sesiones FROM cabecera_bonos WHERE num_factura = ?", numero)
        Return If(Vacio(v), "", CStr(v))
    End Function
End Module
