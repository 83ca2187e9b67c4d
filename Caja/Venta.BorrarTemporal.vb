' Reads closing data of already closed sales and deletes a sale's temporary header, detail and
' shared rows through the Utilidades.ConexionBD object: ConsultaBD returns an OleDbDataReader, and
' GrabacionBD runs a write whose result is compared to zero. Deleting temporary detail rows goes
' on to the shared temporary rows only when the detail delete reports rows. ObtenerDatosCabecera
' reads the temporary header and builds its employee through ObtenerEmpleadoXCodigo. Every query
' method closes its reader before returning on the normal path.
Imports System.Data.OleDb
Partial Public Class Venta

    ''' <summary>
    ''' Looks up a closed boleta by sale id and invoice number and returns its Fecha_Inicio, falling
    ''' back to today's date when no row matches or the date is null.
    ''' </summary>
    Public Function obtenerFechaVentaYaCerrada_ConFormaPagoBoleta(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal numFacturayaCerrada As Long, ByRef formapago As Long) As Date
        Dim fechavendida As Date = Date.Now.Date
        Dim Sql As String = "select Fecha_Inicio, Forma_Pago_Id from " & My.Resources.Resource.Boletas_Cabecera & " where " & My.Resources.Resource.Id_Venta_Factura & " = " & numVenta & " and Num_Factura = " & numFacturayaCerrada & " and estado_envio = " & My.Resources.Resource.FacturaCerrada
        Dim resBD As OleDbDataReader = bd.ConsultaBD(Sql)

        If resBD.Read Then
            If (IsDBNull(resBD.Item(My.Resources.Resource.Fecha_Inicio))) = False Then fechavendida = resBD.Item(My.Resources.Resource.Fecha_Inicio)
            ' formapago is written only when a row is found, so with no match the caller's value
            ' is kept; a null payment form becomes 0.
            formapago = IIf(IsDBNull(resBD(My.Resources.Resource.Fp)), 0, resBD(My.Resources.Resource.Fp))
        End If
        resBD.Close()

        Return fechavendida
    End Function

    ''' <summary>
    ''' Same date lookup keyed only by invoice number; esBoleta picks the boleta header table
    ''' instead of the invoice header table.
    ''' </summary>
    Public Function obtenerFechaVentaYaCerrada(ByVal bd As Utilidades.ConexionBD, ByVal numFacturayaCerrada As Long, ByVal esBoleta As Boolean) As Date
        Dim fechavendida As Date = Date.Now.Date
        Dim Sql As String = "select Fecha_Inicio from " & My.Resources.Resource.Facturas_Cabecera & " where Num_Factura = " & numFacturayaCerrada
        If esBoleta Then Sql = "select Fecha_Inicio from " & My.Resources.Resource.Boletas_Cabecera & " where Num_Factura = " & numFacturayaCerrada

        Dim resBD As OleDbDataReader = bd.ConsultaBD(Sql)

        If resBD.Read Then
            If (IsDBNull(resBD.Item(My.Resources.Resource.Fecha_Inicio))) = False Then fechavendida = resBD.Item(My.Resources.Resource.Fecha_Inicio)
        End If
        resBD.Close()

        Return fechavendida
    End Function

    Public Function VentaYaCerradaEsBoleta(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long) As Boolean
        Dim resp As Boolean = False
        Dim Sql As String = "select " & My.Resources.Resource.esBoleta & " from " & My.Resources.Resource.Facturas_Cabecera & " where " & My.Resources.Resource.Id_Venta_Factura & " = " & numVenta & " and estado_envio = " & My.Resources.Resource.FacturaCerrada
        Dim resBD As OleDbDataReader = bd.ConsultaBD(Sql)

        If resBD.Read Then
            ' Only the first row is read; the result is True only when the flag equals 1, and no
            ' row gives False.
            If resBD.Item(My.Resources.Resource.esBoleta) = 1 Then
                resp = True
            End If
        End If
        resBD.Close()
        Return resp
    End Function

    ''' <summary>
    ''' With codigo at its default of -1, or any value of 0 or less, every temporary detail row of
    ''' the sale is deleted; a positive codigo narrows the delete to one line by codigo, item type,
    ''' employee and line.
    ''' </summary>
    Public Sub BorrarDetalle_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, Optional ByVal codigo As Long = -1, Optional ByVal tipo_item As String = "", Optional ByVal codEmp As Long = -1, Optional ByVal linea As Integer = -1)

        Dim simple As String = My.Resources.Resource.Delete & My.Resources.Resource.Facturas_Detalle_Temp & My.Resources.Resource.Where & My.Resources.Resource.IdVentaFactura_e & numVenta
        If codigo > 0 Then
            ' Single quotes in tipo_item are doubled so the text stays inside its SQL literal.
            simple = simple & My.Resources.Resource.ANDcodigo & codigo & My.Resources.Resource.ANDTipoItem & Replace(tipo_item, "'", "''") & My.Resources.Resource.ANDCodEmpleado & codEmp & My.Resources.Resource.ANDLinea & linea
        End If
        ' Shared rows are removed only when the detail delete affected rows, and the same codigo
        ' and tipo_item filter is passed on, so a whole-sale delete clears every shared row of
        ' that sale.
        If bd.GrabacionBD(simple) > 0 Then

            Borrar_Ventas_Compartidas_Temp(bd, numVenta, codigo, tipo_item)
        End If
    End Sub

    ''' <summary>
    ''' Reads the four key values from the grid row's cells, converting them implicitly to Long,
    ''' String and Integer, then delegates to the overload above.
    ''' </summary>
    Public Sub BorrarDetalle_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal fila As DataGridViewRow)
        Dim codigo As Long = fila.Cells(My.Resources.Resource.codigo).Value
        Dim tipo_item As String = fila.Cells(My.Resources.Resource.Id_Item).Value
        Dim codEmp As Long = fila.Cells(My.Resources.Resource.Codigo_Empleado).Value
        Dim linea As Integer = fila.Cells(My.Resources.Resource.Linea).Value


        BorrarDetalle_Factura_Temp(bd, numVenta, codigo, tipo_item, codEmp, linea)
    End Sub

    Public Sub Borrar_Ventas_Compartidas_Temp(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, Optional ByVal codigo As Long = -1, Optional ByVal tipo_item As String = "")

        Dim Sql As String = My.Resources.Resource.Delete & My.Resources.Resource.Facturas_Detalle_Comp_Temp & My.Resources.Resource.Where & My.Resources.Resource.IdVentaFactura_e & numVenta
        ' A codigo of 0 or less removes all shared temporary rows of the sale; otherwise only rows
        ' matching both codigo and Tipo_Item go.
        If codigo > 0 Then
            Sql = Sql & " and codigo = " & codigo & " and Tipo_Item = '" & Replace(tipo_item, "'", "''") & "'"
        End If
        bd.GrabacionBD(Sql)

    End Sub

    Public Sub BorrarCabecera_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long)
        Dim Sql As String = My.Resources.Resource.Delete & My.Resources.Resource.Facturas_Cabecera_Temp & My.Resources.Resource.Where & My.Resources.Resource.IdVentaFactura_e & numVenta
        bd.GrabacionBD(Sql)
    End Sub

    ''' <summary>
    ''' When no temporary header row exists, every ByRef output keeps the caller's value; a null
    ''' Total gives a total of 0.
    ''' </summary>
    Public Sub ObtenerDatosCabecera(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByRef emp As Object, ByRef codCliente As Long, ByRef fechaInicio As Date, ByRef totalCabecera As Double)
        Dim Sql As String = My.Resources.Resource.Select & My.Resources.Resource.Facturas_Cabecera_Temp & My.Resources.Resource.Where & My.Resources.Resource.IdVentaFactura_e & numVenta
        Dim resultBD As OleDbDataReader = bd.ConsultaBD(Sql)
        If resultBD.Read Then
            ' emp receives Nothing when no employee row matches the stored code.
            emp = ObtenerEmpleadoXCodigo(bd, resultBD(My.Resources.Resource.Cod_Emp))
            codCliente = resultBD(My.Resources.Resource.codCliente)
            fechaInicio = resultBD(My.Resources.Resource.Fecha_Inicio)
            If App.SalesGlobals.RoundTotals Then
                Dim total_Dcto As Double = CDbl(IIf(IsDBNull(resultBD(My.Resources.Resource.DSCTO_VG)), 0, resultBD(My.Resources.Resource.DSCTO_VG)))
                Dim total As Double = CDbl(IIf(IsDBNull(resultBD(My.Resources.Resource.Total)), 0, resultBD(My.Resources.Resource.Total)))
                totalCabecera = CDbl(IIf(IsDBNull(resultBD(My.Resources.Resource.Total)), 0, total))
            Else
                totalCabecera = CDbl(IIf(IsDBNull(resultBD(My.Resources.Resource.Total)), 0, resultBD(My.Resources.Resource.Total)))
            End If

        End If
        resultBD.Close()
    End Sub

    ''' <summary>
    ''' Builds an EmployeeEntry from the first matching row, converting each column with ToString,
    ''' and adds the shared commission from obtenerComisionCompartidaXCodEmpleado, which runs while
    ''' this reader is still open.
    ''' </summary>
    Public Function ObtenerEmpleadoXCodigo(ByVal bd As Utilidades.ConexionBD, ByVal codigo As Long) As Object
        Dim empleado As App.SalesGlobals.EmployeeEntry = Nothing
        Dim sql As String = My.Resources.Resource.Select & My.Resources.Resource.Empresas & My.Resources.Resource.Where & My.Resources.Resource.Id_Emp & codigo
        Dim resultBD As OleDbDataReader = bd.ConsultaBD(sql)
        If resultBD.Read Then
            empleado = New App.SalesGlobals.EmployeeEntry(resultBD(My.Resources.Resource.Nombre).ToString, resultBD(My.Resources.Resource.Descripcion).ToString, resultBD(My.Resources.Resource.Direccion).ToString, resultBD(My.Resources.Resource.Direccion_Comuna).ToString, resultBD(My.Resources.Resource.Direccion_Ciudad).ToString, resultBD(My.Resources.Resource.Direccion_Pais).ToString, resultBD(My.Resources.Resource.Activo).ToString, obtenerComisionCompartidaXCodEmpleado(bd, codigo))
        End If
        resultBD.Close()
        ' Nothing is returned when no row matches the code.
        Return empleado
    End Function

End Class
