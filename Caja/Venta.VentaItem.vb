Imports Utilidades
Imports App

Partial Public Class Venta


    Public Sub VentaItem(ByVal bd As ConexionBD, ByVal item As Object, ByVal ListaEmpleadosVenta As List(Of Object), ByVal unidades As Double, ByVal grid_detalles As DataGridView, ByVal cajaTotal As TextBox, ByVal tipo_itemVenta As String, Optional ByVal codPack As Long = 0, Optional ByVal numFacturaConsumoPack As Long = 0, Optional ByVal dia As Integer = 0)
        ' uds keeps only the units added by this call, because unidades also takes in the units
        ' already on a merged row. The running total below uses uds, so a merge adds only the new
        ' units and does not count the old ones twice.
        Dim uds As Double = unidades
        Dim repetirItem As Boolean = gl_suprimirVerificacionItem

        Dim cadenaEmpleados As String = ""
        Dim cod_empleado As Long = gl_codEmpleado

        ' item must be a SalesGlobals.ProductLine; any other type makes CType throw.
        Dim itemVenta As SalesGlobals.ProductLine = CType(item, SalesGlobals.ProductLine)
        Dim precioSinIVA As Double = itemVenta.Weight
        Dim precioConIVA As Double = itemVenta.Weight

        ' Each entry adds its Name and the first letter of its Surname, then a ";".
        ' ListaEmpleadosVenta must hold at least one entry, or the trim below gets a negative
        ' length.
        For Each empleado As SalesGlobals.EmployeeEntry In ListaEmpleadosVenta
            cadenaEmpleados = cadenaEmpleados & empleado.Name & "" & Mid(empleado.Surname, 1, 1) & ";"
        Next

        'cadenaEmpleados=Eliminamos el ultimo ;
        cadenaEmpleados = Mid(cadenaEmpleados, 1, cadenaEmpleados.Length - 1)

        'Si existe solo un empleado, se usa su código de empleado
        If ListaEmpleadosVenta.Count = 1 Then
            ' With two or more employees, the line keeps gl_codEmpleado as its employee code.
            cod_empleado = CType(ListaEmpleadosVenta(0), SalesGlobals.EmployeeEntry).Code
        End If

        Dim indexFila As Integer = -1 'buscamos el item en el DGV, que no tenga el mismo precio ni descuento, para sumarle las unidades
        ' Rows are merged only when AllowDiscount is True. Otherwise every call adds a new row.
        If SalesGlobals.AllowDiscount = True Then indexFila = FindRowIndex(item, cod_empleado, grid_detalles, tipo_itemVenta)

        If indexFila = -1 Then
            ' A new row always marks repetirItem as True for WriteSaleRow.
            repetirItem = True
            indexFila = grid_detalles.Rows.Add
        Else
            ' Merged units are the existing row's units plus this call's units. Price and tax
            ' below are worked out on that sum.
            unidades += grid_detalles.Rows(indexFila).Cells("dg_uds").Value
        End If

        Dim impuestos As Double = ObtenerValorImpuesto(SalesGlobals.RoundTotals, precioSinIVA, itemVenta.Height) 'Obtiene el valor del impuesto
        Dim impuestos2 As Double = ObtenerValorImpuesto(SalesGlobals.RoundTotals, precioSinIVA, itemVenta.Depth) 'Obtiene el valor del impuesto 2, si es que tiene habilitado el multiiVA
        Dim precioFinal As Double = impuestos * unidades 'Somamos el precio de C/IVA con el incremento de iva acumulado
        Dim precioFinal2 As Double = impuestos2 * unidades 'Somamos el precio de C/IVA con el incremento de iva acumulado

        ' These types show a zero price and zero tax on the line. precioConIVA still holds the
        ' original Weight for the split below.
        If tipo_itemVenta = gl_nombre_mat_fungible Or tipo_itemVenta = "Servicio" Or tipo_itemVenta = "Bono-Bono" Or tipo_itemVenta = "Lote" Or tipo_itemVenta = gl_nombre_pack Then
            precioSinIVA = 0
            precioFinal = 0
            precioFinal2 = 0
        End If

        'Rellena el datagridview con el item que esta pasando por la función
        grid_detalles.Rows(indexFila).Cells("dg_Cod_Item").Value = itemVenta.Code
        grid_detalles.Rows(indexFila).Cells("Column1").Value = IIf(tipo_itemVenta = "Bono-Bono", gl_nombre_mat_fungible & ": " & itemVenta.Name, itemVenta.Name)
        grid_detalles.Rows(indexFila).Cells("dg_preciou").Value = precioSinIVA
        grid_detalles.Rows(indexFila).Cells("dg_Concepto").Value = cadenaEmpleados
        grid_detalles.Rows(indexFila).Cells("dg_uds").Value = unidades
        grid_detalles.Rows(indexFila).Cells("dg_total").Value = precioSinIVA * unidades
        grid_detalles.Rows(indexFila).Cells("dg_cod_familia").Value = SalesGlobals.DefaultRate
        grid_detalles.Rows(indexFila).Cells("dg_cod_tipos_iva").Value = 1 'Código IVA, Para trabajar con los códigos de IVA que se han metido en BD
        grid_detalles.Rows(indexFila).Cells("dg_Consumo_Bono").Value = False
        grid_detalles.Rows(indexFila).Cells("dg_Medicamento").Value = False
        grid_detalles.Rows(indexFila).Cells("dg_PrecioSeguro").Value = False
        grid_detalles.Rows(indexFila).Cells("dg_totalSeguro").Value = 0
        grid_detalles.Rows(indexFila).Cells("dg_Regalo").Value = False
        grid_detalles.Rows(indexFila).Cells("dg_ImporteTarjRegalo").Value = precioFinal
        grid_detalles.Rows(indexFila).Cells("dg_modificable").Value = False
        grid_detalles.Rows(indexFila).Cells("dg_Cod_empleado").Value = cod_empleado
        grid_detalles.Rows(indexFila).Cells("dg_TipoVenta").Value = tipo_itemVenta
        grid_detalles.Rows(indexFila).Cells("dg_CodPack").Value = codPack
        grid_detalles.Rows(indexFila).Cells("dg_idcliente").Value = BranchCode
        grid_detalles.Rows(indexFila).Cells("dg_impRet").Value = precioFinal2
        grid_detalles.Rows(indexFila).Cells("dg_ivaDef").Value = itemVenta.Depth
        grid_detalles.Rows(indexFila).Cells("dg_Retencion").Value = (gl_aplicarM_IVA)        'Rellena celda con si se usa o no la opción M+iva
        ' The row number shown is one-based: grid row 0 is shown as 1.
        grid_detalles.Rows(indexFila).Cells("dg_num").Value = indexFila + 1 'Número de fila e el gridview
        grid_detalles.Rows(indexFila).Cells("dg_NumFacturaAsoc").Value = numFacturaConsumoPack 'Almacena el número de factura tanto de consumos como de packs

        WriteSaleRow(bd, grid_detalles.Rows(indexFila), repetirItem)


        ' With code -3, the amount is split evenly, e.g. price 30 × 2 units among 3 employees
        ' gives 20 each.
        If cod_empleado = -3 Then
            'Divide por el numero de empleados - si es el resto de venta sin empleado
            Dim preciou As Double = precioSinIVA * unidades / ListaEmpleadosVenta.Count
            ' Lote and pack use precioConIVA, because precioSinIVA was set to zero above.
            If tipo_itemVenta = "Lote" Or tipo_itemVenta = gl_nombre_pack Then
                preciou = precioConIVA * unidades / ListaEmpleadosVenta.Count
            End If
            For Each empVenta As SalesGlobals.EmployeeEntry In ListaEmpleadosVenta
                AñadirEmpleadoVentaCompartidaTemp(bd, SalesGlobals.DefaultRate, empVenta.Code, itemVenta.Code, tipo_itemVenta, preciou, empVenta.Price)
            Next
        End If

        If tipo_itemVenta = "Bono" Or tipo_itemVenta = gl_nombre_mat_fungible Then
            ' Each content line is added through VentaItem as "Bono-Bono", 1 unit at zero price.
            ' That type does not come back to this branch unless gl_nombre_mat_fungible is set to
            ' that text, so the expansion goes one level deep.
            LoadSaleItems(bd, item, ListaEmpleadosVenta, unidades, grid_detalles, cajaTotal)
        End If

        'Inserta el código de pack en las tablas packs temp y packconsumos temp para obtener todos los datos en los informes de packs y lotes
        If tipo_itemVenta = "Lote" Then
            bd.GrabacionBD("INSERT INTO PacksConsumosTemp ([CODFACTASOC], [CODITEM], [CODPACK]) values(" & numFacturaConsumoPack & "," & CLng(Val(itemVenta.Code)) & "," & codPack & ")")
        End If

        'Inserta el número de factura, el código del item, el día del Pack (Sesión) y el código de pack
        If tipo_itemVenta = gl_nombre_pack Then
            bd.GrabacionBD("INSERT INTO PacksTemp ([CODFACTASOC], [CODITEM], [DIA], [CODPACK]) values (" & numFacturaConsumoPack & "," & CLng(Val(itemVenta.Code)) & "," & dia & "," & codPack & ")")
        End If


        ' Rounded to SalesGlobals.TaxPercent decimal places.
        Dim precioFinalySIVA As Double = Math.Round(precioSinIVA * uds, SalesGlobals.TaxPercent) 'Redondea el valor de calculo del importe por precio y unidades, para evitar problemas con el tema IVA->Total
        If SalesGlobals.RoundTotals = True Then precioFinalySIVA += (impuestos * uds) 'Comprueba la configuración para ver si el precio es con iva o sin él

        SavePaymentAmounts(bd, precioFinalySIVA, impuestos, impuestos2) 'Actualiza el importe aquocado pero sin IVA

        Dim sumatorioTotal As Double = 0 'Variable que contendrá el sumatorio total de todos los importes

        ' Tag holds the raw running total, and Text holds only its formatted form. An empty Tag
        ' starts the total at zero.
        If IsNothing(cajaTotal.Tag) = False Then sumatorioTotal = cajaTotal.Tag 'Si la caja de texto no contiene nada, la inicializa a cero, sino inicializa la variable con el contenido de la caja de texto

        sumatorioTotal += precioFinalySIVA 'Añade la cantidad a lo que hay en la caja de texto
        cajaTotal.Tag = sumatorioTotal 'Almacena en la caja de texto oculta el nuevo total,
        'Rellena el control importeTotal
        cajaTotal.Text = FormatNumber(sumatorioTotal, SalesGlobals.TaxPercent, TriState.False, TriState.False, TriState.False)

    End Sub

    Private Sub LoadSaleItems(ByVal bd As ConexionBD,
                              ByVal item As Object,
                              ByVal ListaEmpleadosVenta As List(Of Object),
                              ByVal unidades As Double,
                              ByVal grid_detalles As DataGridView,
                              ByVal cajaTotal As TextBox)

        Dim itemBono As SalesGlobals.ProductLine = CType(item, SalesGlobals.ProductLine)
        ' A non-numeric item code turns into 0 through Val.
        Dim cadena As String = "SELECT * FROM Bono WHERE Bono.CodItem = " & CLng(Val(itemBono.Code))
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(cadena)

        'Cargar Bono de BD
        While reader.Read
            Dim item_Bono_Bono As New SalesGlobals.ProductLine(reader(claveInPosiblesFormas).ToString, reader(campoDescrProducto).ToString, reader(campoReferencia).ToString, reader(campoCodigoBarras).ToString, reader(campoDescrFamilia).ToString, CDbl(reader("PrecioSinIva")), 0, CDbl(reader(campoProducto)), CDbl(reader(campoCodFamilia)))

            VentaItem(bd, item_Bono_Bono, ListaEmpleadosVenta, 1, grid_detalles, cajaTotal, "Bono-Bono", 0, 0, 0)

        End While
        reader.Close()

    End Sub


End Class
