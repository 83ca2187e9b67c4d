Imports App

Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    Private Function CalculateBalance(ByVal fila As DataGridViewRow) As Double
        'obtengo los index de ciertas columnas
        Dim col_Cantidad As Integer = Me.grid_Detalles.Columns("colCantidad").Index
        Dim col_Concepto As Integer = Me.grid_Detalles.Columns("colConcepto").Index
        Dim col_Fecha As Integer = Me.grid_Detalles.Columns("colFechaValidez").Index
        Dim precio As Double
        'el precio con el que cargan
        precio = fila.Cells(col_Cantidad).Value
        Dim cantTotal As Double = 0 'la cantidad total adquirida del item con fecha y id_producto IDENTICO, incluye los abonos y la venta
        cantTotal = 0

        Try

            For Each filaAbono As DataGridViewRow In Me.grid_Detalles_abono.Rows

                'me fijo que el id y la fecha de validez sean iguales a la fila del argumento (es decir, la fila de la venta)
                If (filaAbono.Cells(col_Concepto).Value = fila.Cells("colConcepto").Value And filaAbono.Cells(col_Fecha).Value = fila.Cells("colFechaValidez").Value) Then
                    cantTotal += filaAbono.Cells(col_Cantidad).Value
                End If

            Next
            Dim strSQL As String = "SELECT SUM(ventas_detalle.cantidad) as sum_cant from ventas_detalle WHERE id_vendedor = " & SalesGlobals.MinimumAmount &
                " AND id_producto = " & fila.Cells("colConcepto").Value &
                " AND fecha_validez = """ & fila.Cells("colFechaValidez").Value & """"
            Dim dr As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD(strSQL)
            'agrego la cantidad de items de la venta, o de su suma
            If dr.Read Then
                cantTotal += IIf(IsDBNull(dr(0)), 0, dr(0))
            End If
            dr.Close()


            'en el caso que ya llevo uno, significa que el valor es el de abono
            If cantTotal > 0 Then
                'obtengo el primer item para ver el precio
                strSQL = "SELECT precio from ventas_detalle WHERE id_vendedor = " & SalesGlobals.MinimumAmount &
                    " AND id_producto = " & fila.Cells("colConcepto").Value &
                    " AND fecha_validez = """ & fila.Cells("colFechaValidez").Value & """"
                dr = SalesGlobals.Database.ConsultaBD(strSQL)
                If dr.Read Then
                    Dim precio_original As Double = IIf(IsDBNull(dr(0)), 0, dr(0))
                    precio = precio_original - cantTotal 'se le resta al precio el importe de los abonos
                End If
                dr.Close()
            End If

        Catch ex As Exception
            Throw
        End Try
        Return precio


    End Function
    Private Sub OnPaymentCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Detalles_abono.CellClick

        If e.RowIndex > -1 Then
            MoveRowToPayments(grid_Detalles_abono, grid_Detalles, e.RowIndex)
        End If


    End Sub

    Private Sub OnAcceptClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click


        If grid_Detalles_abono.Rows.Count > 0 Then

            obj_Venta.AbrirNuevaVenta(SalesGlobals.Database, _customerCode, _employee.Name & " - " & _employee.Surname, _employee.Code)

            'cargo todos los detalles al grid detalles
            For index As Integer = 0 To grid_Detalles_abono.Rows.Count - 1
                SaveRowRecord(grid_Detalles_abono.Rows(index), False)
            Next
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub SaveRowRecord(ByVal fila As DataGridViewRow, ByVal complemento As Boolean)
        Dim strSQL As String = ""


        strSQL = "nro_venta = '" & SalesGlobals.DefaultRate & "', "
        strSQL = strSQL & "id_producto = '" & fila.Cells("id_producto").Value & "', "
        If fila.Cells("tipo").Value = "TEL" Then
            strSQL = strSQL & "descripcion = '" & Replace(CStr(fila.Cells("descripcion").Value), "'", "") & "', "
        Else
            strSQL = strSQL & "descripcion = '" & Replace(CStr(fila.Cells("descripcion").Value), "'", "''") & "', "
        End If
        strSQL = strSQL & "id_rubro = '" & fila.Cells("id_rubro").Value & "', "
        strSQL = strSQL & "id_proveedor = '" & fila.Cells("id_proveedor").Value & "', "
        strSQL = strSQL & "precio = '" & fila.Cells("precio").Value & "', "
        strSQL = strSQL & "fecha_validez = '" & fila.Cells("fecha_validez").Value & "', "
        strSQL = strSQL & "ventatel_cod = '" & fila.Cells("ventatel_cod").Value & "', "
        strSQL = strSQL & "cantidad = '" & fila.Cells("cantidad").Value & "', "
        strSQL = strSQL & "ventatel_fecha = '" & fila.Cells("ventatel_fecha").Value & "', "
        strSQL = strSQL & "estado = '" & fila.Cells("estado").Value & "', "
        strSQL = strSQL & "reintegro = '" & fila.Cells("reintegro").Value & "', "
        strSQL = strSQL & "motivo_reintegro = '" & IIf(fila.Cells("reintegro").Value = 0, "", fila.Cells("motivo_reintegro").Value) & "', "
        strSQL = strSQL & "tipo = '" & fila.Cells("tipo").Value & "', "
        strSQL = strSQL & "importe = '" & fila.Cells("importe").Value & "', "
        strSQL = strSQL & "descuento = '" & fila.Cells("descuento").Value & "', "
        strSQL = strSQL & "id_vendedor = '" & fila.Cells("id_vendedor").Value & "', "
        strSQL = strSQL & "FechaHora = '" & fila.Cells("FechaHora").Value & "', "
        strSQL &= "abono = '1', "
        strSQL &= "sincronizado = '0', "
        strSQL &= "anulado = '0', "
        strSQL &= "origen = 'ABONO'"

        SalesGlobals.Database.Insert_BD_Local("Ventas_detalle_abono", strSQL, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "")

        SaveSalePayment(-(fila.Cells("precio").Value), -(fila.Cells("cantidad").Value), -(fila.Cells("importe").Value))


    End Sub


End Class
