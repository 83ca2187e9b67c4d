Imports Utilidades
Imports App

Partial Public Class Venta

    Private Sub RegistrarDetallesVenta(ByVal bd As ConexionBD, ByVal numVenta As Long)
        Dim contador As Integer = NumericConstants.GetInt(42808)

        Dim consulta = bd.ConsultaBD(StringTable.GetString(100524) & numVenta & StringTable.GetString(91506))

        While consulta.Read()
            bd.GrabacionBD(StringTable.GetString(100635) & contador & StringTable.GetString(100714) & numVenta & StringTable.GetString(87361) & consulta.Item(StringTable.GetString(2218)))
            contador = contador + NumericConstants.GetInt(42836)
        End While
        consulta.Close()
    End Sub

    Public Sub ModificarFilaVenta(bd As ConexionBD, numventa As Long, filaGrid As DataGridViewRow, listaEmpleadosVenta As List(Of Object), cajaTotal As TextBox)
        WriteSaleRow(bd, filaGrid, NumericConstants.GetInt(42840) <> 0)
        If filaGrid.Cells(StringTable.GetString(2902)).Value = NumericConstants.GetInt(42844) Then
            bd.GrabacionBD(StringTable.GetString(95279) & filaGrid.Cells(StringTable.GetString(2551)).Value & StringTable.GetString(95394) & numventa & StringTable.GetString(95437) & filaGrid.Cells(StringTable.GetString(2935)).Value & StringTable.GetString(4625))

            Dim precioCompartido As Double = (filaGrid.Cells(StringTable.GetString(768)).Value / listaEmpleadosVenta.Count)
            For Each empleadoVenta As SalesGlobals.EmployeeEntry In listaEmpleadosVenta 'creamos los registros de los empleados relacionados a la venta
                AñadirEmpleadoVentaCompartidaTemp(bd, numventa, CLng(empleadoVenta.Code), CLng(filaGrid.Cells(StringTable.GetString(2551)).Value), SalesGlobals.CurrentSection, precioCompartido, empleadoVenta.Price)
            Next
        End If
        RecalcularTotalVenta(bd, numventa, cajaTotal)
    End Sub

    Public Sub EliminarFilaVenta(bd As ConexionBD, numVenta As Long, filaGrid As DataGridViewRow, cajatotal As TextBox)
        AnularDetalle_Factura_Temp(bd, numVenta, filaGrid)
        BorrarDetalle_Factura_Temp(bd, numVenta, filaGrid)

        RegistrarDetallesVenta(bd, numVenta)
        RecalcularTotalVenta(bd, numVenta, cajatotal)
    End Sub

    Public Function VentaconDeudaXNumFactura(bd As ConexionBD, numFac As Long, esBoleta As Boolean) As Boolean
        VentaconDeudaXNumFactura = NumericConstants.GetInt(42852) <> 0

        Dim str = StringTable.GetString(100757) & numFac & StringTable.GetString(86236)
        str = str & StringTable.GetString(21067) & esBoleta
        Dim reg_venta = bd.ConsultaBD(str)
        If reg_venta.Read Then
            VentaconDeudaXNumFactura = NumericConstants.GetInt(42856) <> 0
        End If
        reg_venta.Close()
    End Function

    Public Sub DevolverVenta(bd As ConexionBD, numVenta As Long, ByRef numVentaTemp As String, esBoleta As Boolean)
        Dim fechaVenta = obtenerFechaVenta(bd, numVenta)
        numVentaTemp = ObtenerNumVenta(bd)
        AgregarCopyDeVentaFromDetTemp(bd, numVenta, numVentaTemp, esBoleta)
        InsertReceiptLocal(bd, numVenta, numVentaTemp, esBoleta)
        InsertSaleHeaderLocal(bd, numVenta, numVentaTemp, fechaVenta, esBoleta)
        If esBoleta Then
            bd.GrabacionBD(StringTable.GetString(100854) & numVenta)
            bd.GrabacionBD(StringTable.GetString(100951) & numVenta)
            bd.GrabacionBD(StringTable.GetString(101040) & numVenta)
        Else
            bd.GrabacionBD(StringTable.GetString(101137) & numVenta)
            bd.GrabacionBD(StringTable.GetString(101238) & numVenta)
            bd.GrabacionBD(StringTable.GetString(101331) & numVenta)
        End If
    End Sub

    Public Function obtenerFechaVenta(bd As ConexionBD, numVenta As Long) As Date
        obtenerFechaVenta = Date.Now.Date
        Dim dataReader = bd.ConsultaBD(StringTable.GetString(101432) & numVenta)
        If dataReader.Read Then
            obtenerFechaVenta = dataReader.Item(StringTable.GetString(55462))
        End If
        dataReader.Close()
    End Function

    Private Function ObtenerNumeroMaximo(bd As ConexionBD, numVenta As Long, esBoleta As Boolean) As Long
        ObtenerNumeroMaximo = NumericConstants.GetInt(43216)
        Dim consulta As String = StringTable.GetString(101899) & numVenta
        If esBoleta Then
            consulta = StringTable.GetString(102004) & numVenta
        End If
        Dim lector = bd.ConsultaBD(consulta) 'NUMERO DE VENTANA LA BASE DE DATOSV
        If (lector.Read()) Then
            ObtenerNumeroMaximo = IIf(IsDBNull(lector.Item(StringTable.GetString(3829))), NumericConstants.GetInt(43220), lector.Item(StringTable.GetString(3829)))
        End If
        lector.Close()
    End Function

    Private Sub RegistrarHistorialVenta(bd As ConexionBD, numFactura As Long, numVenta As Long)
        Dim resultadoI1 = bd.GrabacionBD(StringTable.GetString(102113) & numFactura & StringTable.GetString(102194) & obtenerFechaVenta(bd, numVenta) & StringTable.GetString(102239))
    End Sub
End Class
