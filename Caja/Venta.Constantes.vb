Partial Public Class Venta

    Private Const [SELECT] As String = "SELECT "

    ' The sale's tables as the SQL beside them names them (Facturas_Cabecera_Temp, Facturas_Cabecera,
    ' Boletas_Cabecera): the open sale's header, the closed invoice and boleta headers, the payments
    ' of a mixed payment and the sales left in debt.
    Private Const TablaVentasTemporal As String = "Facturas_Cabecera_Temp"
    Private Const TablaVentas As String = "Facturas_Cabecera"
    Private Const TablaVentasBoleta As String = "Boletas_Cabecera"
    Private Const TablaPagosVenta As String = "Facturas_Pagos"
    Private Const TablaVentasEndeudadas As String = "VentasEndeudadas"

    ' Their columns, each named as the constant says.
    Private Const CAMPO_Anulada As String = "Anulada"
    Private Const CAMPO_Caja_Despues_Medianoche As String = "Caja_Despues_Medianoche"
    Private Const CAMPO_CantidadDevuelta As String = "CantidadDevuelta"
    Private Const CAMPO_CantidadEntregada As String = "CantidadEntregada"
    Private Const CAMPO_Centro_Coste As String = "Centro_Coste"
    Private Const CAMPO_Cierre As String = "Cierre"
    Private Const CAMPO_Cliente_Varios As String = "Cliente_Varios"
    Private Const CAMPO_Concepto As String = "Concepto"
    Private Const CAMPO_DNI As String = "DNI"
    Private Const CAMPO_Direccion As String = "Direccion"
    Private Const CAMPO_Enviada As String = "Enviada"
    Private Const CAMPO_FECHA_DEVUELTO As String = "FECHA_DEVUELTO"
    Private Const CAMPO_FECHA_ENTREGADO As String = "FECHA_ENTREGADO"
    Private Const CAMPO_FORMA_PAGO As String = "FORMA_PAGO"
    Private Const CAMPO_FechaPago As String = "FechaPago"
    Private Const CAMPO_Fecha_Cierre As String = "Fecha_Cierre"
    Private Const CAMPO_Hora As String = "Hora"
    Private Const CAMPO_IdCliente As String = "IdCliente"
    Private Const CAMPO_Id_CentroCoste As String = "Id_CentroCoste"
    Private Const CAMPO_Identificador As String = "Identificador"
    Private Const CAMPO_Importe As String = "Importe"
    Private Const CAMPO_Num_Factura As String = "Num_Factura"
    Private Const CAMPO_Observaciones As String = "Observaciones"
    Private Const CAMPO_Pagado As String = "Pagado"
    Private Const CAMPO_PagoTarjeta As String = "PagoTarjeta"
    Private Const CAMPO_Pago_Tarjeta_Regalo As String = "Pago_Tarjeta_Regalo"
    Private Const CAMPO_Pago_Vale_Descuento As String = "Pago_Vale_Descuento"
    Private Const CAMPO_Provincia As String = "Provincia"
    Private Const CAMPO_Tarjeta_Regalo As String = "Tarjeta_Regalo"
    Private Const CAMPO_Telefono As String = "Telefono"
    Private Const CAMPO_Telefono_Fijo As String = "Telefono_Fijo"
    Private Const CAMPO_Total As String = "Total"
    Private Const CAMPO_ValeDescuento As String = "ValeDescuento"
    Private Const CAMPO_VentaEndeudada As String = "VentaEndeudada"
    Private Const CAMPO_usu_cierre As String = "usu_cierre"
    Private Const Campo_Nombre As String = "Nombre"
    Private Const Campo_usuario As String = "usuario"

    ' Payment methods, the yes/no marks of the header and the concepts of its incidents.
    Private Const PAGO_MIXTO As String = "MIXTO"
    Private Const PAGO_EFECTIVO As String = "EFECTIVO"
    Private Const PAGO_TARJETA As String = "TARJETA"
    Private Const ACTIVADO As String = "S"
    Private Const ACTIVADO_SI As String = "S"
    Private Const ACTIVADO_NO As String = "N"
    Private Const CONCEPTOABONO As String = "ABONO"
    Private Const TIP0_PREPAGO As String = "PREPAGO"
    Private Const IncTipo_ANULACION_VENTA_TEMP As String = "ANULACION_VENTA_TEMP"

    ' The item being sold: whether a line may repeat without check, the employee of a line shared
    ' by several, whether the second tax (M+IVA) applies, and the item kinds of consumable
    ' material and packs (a pack is sold from the Pack section, under that name).
    Private ReadOnly gl_suprimirVerificacionItem As Boolean = False
    Private ReadOnly gl_codEmpleado As Long = 0
    Private ReadOnly gl_aplicarM_IVA As Boolean = False
    Private Const gl_nombre_mat_fungible As String = "Material fungible"
    Private Const gl_nombre_pack As String = frm_Caja.CONST_SECCION_PACK

    ' The voucher (Bono) columns that its items are made from.
    Private Const claveInPosiblesFormas As String = "CodItem"
    Private Const campoDescrProducto As String = "DescrProducto"
    Private Const campoReferencia As String = "Referencia"
    Private Const campoCodigoBarras As String = "CodigoBarras"
    Private Const campoDescrFamilia As String = "DescrFamilia"
    Private Const campoProducto As String = "Producto"
    Private Const campoCodFamilia As String = "CodFamilia"

    ''' <summary>A customer's deposit money never goes below this.</summary>
    Private Const MIN_DINERO_DEPOSITO As Double = 0

    ''' <summary>The tables named through TablasBD.</summary>
    Private NotInheritable Class TablasBD
        Public Const VALES As String = "Vales"
    End Class

    ''' <summary>The start of the update of a shared line's employee amounts; the caller adds its condition.</summary>
    Private Const Cadena_Update_EmpleadoVentaArticulo As String = "UPDATE EmpleadoVentaArticulo SET Importe = 0 WHERE "

    ''' <summary>The separator between the field=value pairs of a row written through the local writes.</summary>
    Private Function SepValores() As String
        Return ","
    End Function

    ''' <summary>
    ''' The hidden table and column names of the packs, bookings and refunds (Venta.Packs.vb). Their table
    ''' is not part of this source, so every name is empty.
    ''' </summary>
    Private NotInheritable Class NombresOcultos
        Friend ReadOnly _10000_tabla As String = ""
        Friend ReadOnly _120_campo As String = ""
        Friend ReadOnly _4012_tabla As String = ""
        Friend ReadOnly _4148_tabla As String = ""
        Friend ReadOnly _4646_campo As String = ""
        Friend ReadOnly _5479_campo As String = ""
        Friend ReadOnly _578_campo As String = ""
        Friend ReadOnly _584_campo As String = ""
        Friend ReadOnly _5897_campo As String = ""
        Friend ReadOnly _5918_campo As String = ""
        Friend ReadOnly _5919_campo As String = ""
        Friend ReadOnly _5926_campo As String = ""
        Friend ReadOnly _5927_campo As String = ""
        Friend ReadOnly _6000_campo As String = ""
        Friend ReadOnly _6008_campo As String = ""
        Friend ReadOnly _7026_campo As String = ""
        Friend ReadOnly _7030_campo As String = ""
    End Class

    Private ReadOnly ds As New NombresOcultos
End Class

Partial Public Class Venta
    ''' <summary>
    ''' Reopens closed sale numVenta (DevolverVenta): the lines of the open sale it was closed from
    ''' (the last one that ventatempcerrada gives for it) are copied, as they were, into the new open
    ''' sale numVentaTemp.
    ''' </summary>
    Private Sub AgregarCopyDeVentaFromDetTemp(bd As Utilidades.ConexionBD, numVenta As Long, numVentaTemp As String, esBoleta As Boolean)
        Dim lineas As New DataTable()
        Using leer As New OleDb.OleDbDataAdapter("SELECT * FROM Facturas_Detalle_Temp WHERE IdVentaFactura = (SELECT Max(NumVentaTemporal) FROM ventatempcerrada WHERE NumVentaAnterior = ?)", bd._conexion)
            leer.SelectCommand.Parameters.Add(New OleDb.OleDbParameter("", numVenta))
            leer.Fill(lineas)
        End Using
        Dim columnas = lineas.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
        For Each linea As DataRow In lineas.Rows
            linea("IdVentaFactura") = CLng(numVentaTemp)
            Using cmd As New OleDb.OleDbCommand("INSERT INTO Facturas_Detalle_Temp (" & String.Join(", ", columnas.Select(Function(c) "[" & c & "]")) & ") VALUES (" & String.Join(", ", columnas.Select(Function(c) "?")) & ")", bd._conexion)
                For Each c In columnas
                    cmd.Parameters.Add(New OleDb.OleDbParameter("", linea(c)))
                Next
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class
