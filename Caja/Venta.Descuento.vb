' Handles discounts and related actions on a sale that is being built: it records temporary
' per-employee shares of shared sales, opens the cash drawer from the store configuration, and
' applies a discount to every line of the sale grid. AplicarDescuento turns an amount or a
' percentage into one percentage and passes it to ApplyDiscountToRows. For each row,
' ApplyDiscountToRows rewrites the price, discount and taxes, saves the row through WriteSaleRow
' and recalculates the total. For item type 1, it also splits the discounted price among the
' employees from ObtenerCodigosDetalle through AñadirEmpleadoVentaCompartidaTemp.
Imports System.Math

Partial Public Class Venta

    ''' <summary>
    ''' Hay que pasar como parámetro el codEmp para saber que empleado esta vendiendo algo.
    ''' Igualmente se pasa el tipo de item (serv, producto, mascota, etc)
    ''' </summary>
    Public Sub AñadirEmpleadoVentaCompartidaTemp(ByVal bd As Utilidades.ConexionBD, ByVal NumVentaParametro As Long, ByVal codEmp As Long, _
                                                 ByVal codItem As Long, ByVal tipo_Item As String, ByVal importe As Double, _
                                                 ByVal porcentajeComision As Double)

        Dim existeLinea As OleDb.OleDbDataReader
        existeLinea = bd.ConsultaBD("Select * from EmpleadoVentaCompartidaTemp where Id_Venta_Temp = " & NumVentaParametro & " and codEmpleado = " & codEmp & " and codItem = " & codItem & " and Tipo_Item='" & Replace(tipo_Item, "'", "''") & "'")
        ' A matching row for the same sale, employee, item and type makes the call return without
        ' writing, so repeated calls add nothing and an existing row keeps its earlier importe.
        If existeLinea.Read Then
            existeLinea.Close()
            Exit Sub
        End If
        existeLinea.Close()
        Dim cad As String = ""

        ' Each value is quoted and followed by a comma, in the order Insert_BD_Local receives it,
        ' so this order must match the column order it expects.
        cad = cad & "'" & NumVentaParametro & "',"
        cad = cad & "'" & codEmp & "',"
        cad = cad & "'" & codItem & "',"
        cad = cad & "'" & porcentajeComision & "',"
        cad = cad & "'" & Replace(tipo_Item, "'", "''") & "',"
        ' The amount is written with two decimals, for example 8.5 becomes "8.50".
        cad = cad & "'" & FormatNumber(importe, 2, TriState.False, TriState.False, TriState.UseDefault) & "',"

        bd.Insert_BD_Local("EmpleadoVentaCompartidaTemp", cad, BranchCode, False, "")
    End Sub

    Public Sub AbrirCajetin(ByVal bd As Utilidades.ConexionBD, ByVal con As OleDb.OleDbConnection)
        Dim cajonAbierto As Boolean = False

        Dim cadenaConex As OleDb.OleDbDataReader
        cadenaConex = bd.ConsultaBD("Select * from Configuracion where Id_Tienda=" & App.SalesGlobals.LastDocumentCode & "")
        If cadenaConex.Read Then
            ' With no CajetinPaginas value the drawer is not opened and the settings window is
            ' shown instead.
            If IsDBNull(cadenaConex("CajetinPaginas")) = False Then
                Dim Pagina2 As String = ""
                Dim Pagina3 As String = ""
                Dim Pagina4 As String = ""
                Dim Pagina5 As String = ""
                Dim Pagina6 As String = ""

                ' Element 0 of the "/"-separated list is skipped and elements 1 to 5 fill Pagina2
                ' to Pagina6. For example, "a/b/c" gives UBound 2, so Pagina2="b", Pagina3="c",
                ' and the rest stay empty.
                If UBound(Split(cadenaConex("CajetinPaginas"), "/")) > 0 Then
                    Pagina2 = Split(cadenaConex("CajetinPaginas"), "/")(1)
                End If
                If UBound(Split(cadenaConex("CajetinPaginas"), "/")) > 1 Then
                    Pagina3 = Split(cadenaConex("CajetinPaginas"), "/")(2)
                End If
                If UBound(Split(cadenaConex("CajetinPaginas"), "/")) > 2 Then
                    Pagina4 = Split(cadenaConex("CajetinPaginas"), "/")(3)
                End If
                If UBound(Split(cadenaConex("CajetinPaginas"), "/")) > 3 Then
                    Pagina5 = Split(cadenaConex("CajetinPaginas"), "/")(4)
                End If
                If UBound(Split(cadenaConex("CajetinPaginas"), "/")) > 4 Then
                    Pagina6 = Split(cadenaConex("CajetinPaginas"), "/")(5)
                End If

                ' A null printer position is passed as an empty string.
                Dim PosImp As String = IIf(IsDBNull(cadenaConex("PosImpresora")) = True, "", cadenaConex("PosImpresora"))
                Dim cajon As New Ticket.CajonMonedas
                cajon.Abrir(cadenaConex("Dispositivo"), PosImp, Pagina2, Pagina3, Pagina4, Pagina5, Pagina6)
                cajonAbierto = True
            End If
        End If
        ' The reader is closed before the configuration window can open, and that window is shown
        ' whenever no drawer was opened, including when no configuration row exists.
        cadenaConex.Close()

        If cajonAbierto = False Then
            Dim configuracionCajetin As Ticket.frm_ConfCajetin = Ticket.frm_ConfCajetin.Instance(con, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, App.SalesGlobals.Resizer, App.SalesGlobals.BranchCode)
            configuracionCajetin.Show()
        End If
    End Sub

    ''' <summary>
    ''' Recibo un importe y la pongo con descuento
    ''' </summary>
    ''' <param name="importe">Puede ser un importe o un porcentaje</param>
    ''' <param name="tipo">Indica si el importe es un importe o un porcentaje</param>
    Public Sub AplicarDescuento(ByVal bd As Utilidades.ConexionBD, ByVal tipo As String, ByVal importe As Double, ByVal grid As DataGridView, ByVal cajaTotal As TextBox)
        Dim Porc As Double
        ' Porc starts at 0, so any tipo other than "Importe" or "Porcentaje" applies a 0%
        ' discount, but the rows are still rewritten.
        Select Case tipo
            Case "Importe"
                Dim totalSinIva As Double = cajaTotal.Text
                ' An amount becomes a share of the current total in the box, for example 15 on a
                ' total of 150 gives Porc = 10.
                Porc = importe / totalSinIva * 100
            Case "Porcentaje"
                Porc = importe
        End Select
        ApplyDiscountToRows(bd, App.SalesGlobals.DefaultRate, Porc, grid, cajaTotal)
    End Sub

    Private Sub ApplyDiscountToRows(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal porcentaje As Double, _
                                ByVal grid As DataGridView, ByVal cajaTotal As TextBox)
        For Each fila As DataGridViewRow In grid.Rows
            Dim precio As Double = CDbl(fila.Cells("PrecioVenta").Value)
            Dim precioOriginal As Double = CDbl(fila.Cells("PrecioOriginal").Value)
            ' The discount is taken from the current PrecioVenta, so applying it twice compounds:
            ' 20 at 10% becomes 18, and then 16.2.
            Dim descuento As Double = precio * (porcentaje / 100)  '15/100= 0.15
            Dim precioConDescuento As Double = precio - descuento
            Dim baseImponible As Double = precio - descuento
            Dim iva As Double = ObtenerValorImpuesto(App.SalesGlobals.RoundTotals, baseImponible, CDbl(fila.Cells("PorcentajeIva").Value))
            Dim recargo As Double = ObtenerValorImpuesto(App.SalesGlobals.RoundTotals, baseImponible, CDbl(fila.Cells("PorcentajeRecargo").Value))

            ' The discounted price is rounded to the number of decimals in
            ' App.SalesGlobals.TaxPercent, while discount and taxes are rounded to 2.
            fila.Cells("PrecioVenta").Value = Math.Round(precioConDescuento, App.SalesGlobals.TaxPercent) 'Me quedo con el importe que viene con descuento
            fila.Cells("Descuento").Value = Math.Round(descuento, 2)
            fila.Cells("Iva").Value = Math.Round(iva, 2)
            fila.Cells("Recargo").Value = Math.Round(recargo, 2)
            WriteSaleRow(bd, fila, True) 'Actualizo el importe
            Dim tipoItem As Long = CLng(fila.Cells("Tipo_Item").Value) 'tipo_item
            Select Case tipoItem
                Case 1
                    'Pregunto si se ha vendido en compra conjunta
                    Dim empleados As List(Of Long) = ObtenerCodigosDetalle(bd, App.SalesGlobals.DefaultRate, CLng(fila.Cells("CodItem").Value), CStr(fila.Cells("CodigoArticulo").Value))
                    ' The discounted price is divided equally among the employees, for example 17
                    ' between 2 gives 8.5 each. With an empty list, the loop below adds no rows.
                    Dim importePorEmpleado As Double = precioConDescuento / empleados.Count
                    bd.GrabacionBD(Cadena_Update_EmpleadoVentaArticulo & "Codigo_Empleado='" & fila.Cells("CodItem").Value & "' and NumVenta=" & numVenta & " and Codigo_Articulo='" & Replace(CStr(fila.Cells("CodigoArticulo").Value), "'", "''") & "'")
                    'debo de actualizar para todos los empleados los mismos importes disminuyéndolos por el número
                    For Each codEmpleado As Long In empleados
                        AñadirEmpleadoVentaCompartidaTemp(bd, numVenta, codEmpleado, CLng(fila.Cells("CodItem").Value), CStr(fila.Cells("CodigoArticulo").Value), importePorEmpleado, obtenerComisionCompartidaXCodEmpleado(bd, codEmpleado))
                    Next
            End Select
            ' The total box is recalculated after every row, so it stays current while the loop
            ' runs.
            RecalcularTotalVenta(bd, numVenta, cajaTotal)
        Next

    End Sub


End Class
