' Loads one account movement into a detail grid and lets the user move its lines, one unit per
' click, into a payments grid. On load, a Venta object is created, the movement's customer is
' read, and `ObtenerDatosDetalle` fills `grid_Detalles`. All three queries key on the shared
' `SalesGlobals.MinimumAmount`. A cell click hands the clicked row to `MoveRowToPayments`, and
' Cancel clears that shared value before closing.
Imports Utilidades
Imports App
Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        obj_Venta = New Venta(SalesGlobals.Database)

        LoadCustomerCode()
        ObtenerDatosDetalle(grid_Detalles)
    End Sub


    'este devuelve el numero de cliente
    Private Sub LoadCustomerCode()

        ' The movement whose ID equals `SalesGlobals.MinimumAmount` supplies the customer code.
        Dim SQL As String = "SELECT CLIENTE FROM movimientosEnCuenta WHERE ID = " & SalesGlobals.MinimumAmount

        Dim reader As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD(SQL)

        ' A null CLIENTE becomes 0; if no row matches, `_customerCode` keeps whatever value it
        ' held before.
        If reader.Read Then
            _customerCode = IIf(IsDBNull(reader("CLIENTE")) = True, 0, reader("CLIENTE"))
        End If
        reader.Close()

    End Sub


    Public Sub ObtenerDatosDetalle(ByVal grid As DataGridView)
        Dim fila As Integer

        ' Each matching movement row becomes one new grid row, and columns are addressed by name,
        ' so the grid must define all of them.
        Dim SQL As String = "SELECT * FROM movimientosEnCuenta WHERE DESCRIPCION LIKE '" & SalesGlobals.MinimumAmount & "'"

        Dim reader As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD(SQL)

        While (reader.Read)
            grid.Rows.Add()
            fila = grid.Rows.Count - 1
            grid.Rows(fila).Cells("codigo").Value = reader("ID")
            ' A nonzero ID_VENTAS adds a prefix to the detail text: sale 57 with description
            ' "Pago" shows "N°:57 Pago", while 0 shows just "Pago".
            grid.Rows(fila).Cells("detalle").Value = IIf(reader("ID_VENTAS") = 0, reader("DESCRIPCION"), "N°:" & reader("ID_VENTAS") & " " & reader("DESCRIPCION"))
            grid.Rows(fila).Cells("fecha_cancelacion").Value = reader("FECHA")

            grid.Rows(fila).Cells(("Cod_Barra")).Value = reader("ID_mascota")


            grid.Rows(fila).Cells("factura").Value = frmMenuPrincipal.factura_recibo

            grid.Rows(fila).Cells("num_cliente").Value = reader("CLIENTE")
            grid.Rows(fila).Cells("hora").Value = reader("HORA")
            grid.Rows(fila).Cells("consulta_desde").Value = reader("DOCUMENTO")
            grid.Rows(fila).Cells("descripcion_movimiento").Value = reader("DESCRIPCION")
            grid.Rows(fila).Cells("color_fuente(oculta)").Value = NEGRO
            grid.Rows(fila).Cells("consulta_abono").Value = reader("DOCUMENTO")

            grid.Rows(fila).Cells("existencia_anterior").Value = EMPTY
            grid.Rows(fila).Cells("existencia_actualizada").Value = EMPTY
            ' The `cantidad` column gets a type marker here, "V-" when TIPO_MOVIMIENTO is 4 and
            ' "C-" otherwise, not a count.
            grid.Rows(fila).Cells("cantidad").Value = IIf(reader("TIPO_MOVIMIENTO") = 4, "V-", "C-")

            grid.Rows(fila).Cells("descuento").Value = EMPTY
            grid.Rows(fila).Cells("cambio").Value = EMPTY

            grid.Rows(fila).Cells("monto_abono").Value = reader("MONTO")

            grid.Rows(fila).Cells("hora").Value = reader("HORA")
            ' The ticket number is the row's zero-based position in the grid at the time it is
            ' added.
            grid.Rows(fila).Cells("numero_ticket").Value = fila
            If reader("MONTO") <> EMPTY Then
                Dim nombres As String = ""
                Dim newTexto As String = "SELECT C.NOMBRE, C.APELLIDO FROM detallesEnCuenta AS D INNER JOIN clientes AS C ON C.ID=D.CLIENTE " & _
                "WHERE (D.ID_MAESTRO = " & SalesGlobals.MinimumAmount & " AND D.ID = " & SalesGlobals.MinimumAmount & " AND D.LETRA = '" & Replace(Mid(reader("DOCUMENTO"), 1, 1), "'", "''") & "')"
                Dim newReader As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD(newTexto)
                While newReader.Read
                    ' Every matching customer's name and surname are appended with no separator
                    ' between customers.
                    nombres &= newReader("NOMBRE") & " " & newReader("APELLIDO")
                End While
                newReader.Close()

                ' Names longer than 10 characters are cut to their first 15: a 12-character name
                ' is kept whole, a 20-character one becomes 15. The result replaces the ID_mascota
                ' value written to `Cod_Barra` earlier.
                If nombres.Length > 10 Then
                    nombres = Mid(nombres, 1, 15)
                End If
                grid.Rows(fila).Cells("Cod_Barra").Value = nombres
            End If
        End While
        reader.Close()
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        SalesGlobals.MinimumAmount = 0
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OnDetailCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex > -1 Then
            MoveRowToPayments(grid_Detalles, grid_Detalles_abono, e.RowIndex)
        End If
    End Sub

    Private Sub MoveRowToPayments(ByVal grid_Detalles As DataGridView, ByVal grid_abono As DataGridView, ByVal fila As Integer)
        Dim cantidad As Integer
        Dim producto As Integer
        Dim precio_venta As Integer
        Dim precioCompra As Integer
        Dim descuento As Integer
        Dim mont_total As Integer

        ' Column indices come from the form's detail grid, and cells in both grids are copied by
        ' these same indices, so both grids need the same column layout.
        cantidad = Me.grid_Detalles.Columns("cantidad").Index ' columna cantidad grid_Detalles de ventas
        producto = Me.grid_Detalles.Columns("producto").Index
        precio_venta = Me.grid_Detalles.Columns("precio_venta").Index
        precioCompra = Me.grid_Detalles.Columns("precio_compra").Index
        descuento = Me.grid_Detalles.Columns("descuento").Index
        mont_total = Me.grid_Detalles.Columns("total").Index

        Dim filaCliente As DataGridViewRow = grid_Detalles.Rows(fila)
        Dim cantidad_De_Producto As Double = filaCliente.Cells(cantidad).Value


        ' A row moves only when `CalculateBalance` returns more than `cero`; otherwise the user
        ' gets a message.
        If CalculateBalance(filaCliente) > cero Then
            If filaCliente.Cells(cantidad).Value = uno Then

                ' A DataGridView row can belong to only one grid at a time, so it must be removed
                ' before it is added to the payments grid.
                grid_Detalles.Rows.Remove(filaCliente)
                grid_abono.Rows.Add(filaCliente)


            Else
                ' For larger quantities, a new payment row is filled cell by cell with one unit's
                ' share.
                grid_abono.Rows.Add()
                Dim total = filaCliente.Cells.Count - uno
                For inicio As Integer = cero To total Step uno 'recorro desde cero hasta total
                    If cantidad = inicio Then ' si la variable cantidad es igual que inicio
                        grid_abono.Rows(grid_abono.Rows.Count - uno).Cells(inicio).Value = vacio
                    ElseIf producto = inicio Or precio_venta = inicio Or precioCompra = inicio Or descuento = inicio Or mont_total = inicio Then ' si la variable producto es igual a inicio
                        ' Price and total columns are divided by the current quantity: a total of
                        ' 300 with quantity 3 puts 100 in the payment row.
                        grid_abono.Rows(grid_abono.Rows.Count - uno).Cells(inicio).Value = filaCliente.Cells(inicio).Value / filaCliente.Cells(cantidad).Value

                        If SalesGlobals.RoundTotals Then
                            ' With RoundTotals set, the source keeps the remainder, so the 300
                            ' becomes 200.
                            filaCliente.Cells(inicio).Value = filaCliente.Cells(inicio).Value - (filaCliente.Cells(inicio).Value / filaCliente.Cells(cantidad).Value)
                        Else
                            filaCliente.Cells(inicio).Value = filaCliente.Cells(inicio).Value
                        End If

                    Else
                        grid_abono.Rows(grid_abono.Rows.Count - uno).Cells(inicio).Value = filaCliente.Cells(inicio).Value ' la fila es igual a la fila del grid_venta
                    End If
                Next
                ' The quantity is decremented only after every division, so each division uses the
                ' quantity from before the move.
                filaCliente.Cells(cantidad).Value = filaCliente.Cells(cantidad).Value - uno ' la cantidad de la fila menos uno en el DatagridView
            End If
        Else
            MsgBox(cantidadCantSelectDel, MsgBoxStyle.Information, texto)
        End If

    End Sub

End Class
