Imports Utilidades
Imports System.Data.OleDb

Partial Public Class frmClientesConDeuda
    Inherits Form

    'Variables para uso en otros controles
    Private colorear As Colorear
    Private formatoFecha As String

    'Variables para el registro de pagos
    Private codClientePago As Long
    Private codEmpleadoPago As Long
    Private idFamiliaDeudas As Long
    Private deudaPendientePagos As Double

    'Variables modificar/eliminar deudas
    Private codSerieFactura As String

    Private Sub cmdCobro_Click(sender As System.Object, e As System.EventArgs) Handles cmdCobro.Click
        Dim puntoPantalla As Point
        ' The screen position is the sum of the offsets of this form, the child panel and the
        ' reasons panel.
        puntoPantalla = New Point(Me.Left + frHijo.Left + frMotivos.Left + 155, Me.Top + frHijo.Top + frMotivos.Top + 35)
        Dim tamPantalla As Size
        ' The dialog size fills the rest of this form from that point, less a 10-pixel right and
        ' 5-pixel bottom margin.
        tamPantalla = New Size(Me.Left + Me.Width - puntoPantalla.X - 10, Me.Top + Me.Height - puntoPantalla.Y - 5)
        Dim frmCobro As New frmCobro(puntoPantalla, tamPantalla, codClientePago, lblNomCliente.Text, codEmpleadoPago, idFamiliaDeudas, deudaPendientePagos)
        If frmCobro.ShowDialog = Windows.Forms.DialogResult.OK Then
            'limpiamos informacion
            lblNomCliente.Text = ""
            codClientePago = 0
            codEmpleadoPago = 0
            frMotivos.Visible = False
            frPagos.Visible = False
            cmdModificarDeuda.Visible = False
            cmdEliminarDeuda.Visible = False
            carga_DataGridView_Clientes_Deuda(cmbOrdenar.SelectedIndex, padreEmpleados.codPadreNodoMaxDeuda)
            carga_Info_Importe_Total()
        End If
    End Sub

    Private Sub cmdModificarDeuda_Click(sender As System.Object, e As System.EventArgs) Handles cmdModificarDeuda.Click
        frModificarImporte.Location = frDeudas.Location
        frModificarImporte.Visible = True
        lblInfoModificar.Visible = True
        frNuevoImporte.Visible = True
        lblInfoEliminar.Visible = False
        txtImporteNuevo.Focus()
    End Sub

    Private Sub cmdCancelarImporte_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelarImporte.Click
        frModificarImporte.Visible = False
    End Sub

    Private Sub cargaImporteDeuda(fila As DataGridViewRow)
        'Cargamos la informacion de esta deuda en los controles
        txtFactura.Text = fila.Cells(CONST_COD_FACTURA).Value
        txtFecha.Text = fila.Cells(CONST_FECHA).Value
        txtImporte.Text = FormatNumber(fila.Cells(CONST_IMPORTE).Value, ClientesConDeuda_PuntosDecimales, TriState.False, TriState.False, TriState.True)
        ' A debt with no payments has a DBNull paid cell, which is shown as 0.
        txtPagado.Text = FormatNumber(IIf(IsDBNull(fila.Cells(CONST_PAGADO).Value), 0, fila.Cells(CONST_PAGADO).Value), ClientesConDeuda_PuntosDecimales, TriState.False, TriState.False, TriState.True)
        ' The suggested new amount is what is still unpaid, computed by converting both formatted
        ' texts back to numbers, e.g. 50.00 − 20.00 = 30.
        txtImporteNuevo.Text = txtImporte.Text - txtPagado.Text
        lblNomClienteMod.Text = fila.Cells(CONST_NOMBRE_CLIENTE_OCULTA).Value

    End Sub

    Private Sub txtImporteNuevo_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtImporteNuevo.GotFocus
        txtImporteNuevo.BackColor = mColores.ObtenerColor_Foco
        txtImporteNuevo.SelectAll()
    End Sub

    Private Sub txtImporteNuevo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporteNuevo.KeyPress
        Dim cmpr As New Utilidades.Comprobaciones
        e.KeyChar = cmpr.textoNumerico(e.KeyChar, sender, ClientesConDeuda_PuntosDecimales)
    End Sub

    Private Sub txtImporteNuevo_LostFocus(sender As Object, e As System.EventArgs) Handles txtImporteNuevo.LostFocus
        txtImporteNuevo.BackColor = mColores.ObtenercolorTextBox
    End Sub

    Private Sub cmdAceptarImporte_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptarImporte.Click
        ' This check also runs in delete mode, where the amount box is hidden but can still hold
        ' the text loaded by cargaImporteDeuda.
        If txtImporteNuevo.Text.Length > 0 Then
            Dim hacer As Boolean = True
            Dim resultado As Boolean = False
            Dim importeResidual As Double = 0
            ' Modify mode is marked by frNuevoImporte being visible (cmdModificarDeuda_Click);
            ' delete mode hides it (cmdEliminarDeuda_Click). In delete mode hacer stays True and
            ' no amount check runs.
            If frNuevoImporte.Visible Then
                hacer = False
                'Si el importe nuevo es mayor o igual al pendiente se elimina la deuda
                If CDbl(txtImporteNuevo.Text) >= CDbl(txtPendientePago.Text) Then
                    Dim respuesta As MsgBoxResult
                    respuesta = MsgBox(C_CAMBIAR_IMPOETE_A_ELIMINAR, MsgBoxStyle.YesNo, C_CAMBIAR_IMPOETE_A_ELIMINAR_TIT)
                    If respuesta = MsgBoxResult.Yes Then
                        hacer = True
                        resultado = True
                        importeResidual = CDbl(txtPendientePago.Text) - CDbl(txtImporteNuevo.Text)
                    Else
                        hacer = False
                    End If
                Else
                    'en caso de ser menor continuamos
                    hacer = True
                End If
            End If
            If hacer Then
                Dim puntoPantalla As Point
                ' The employee dialog opens over the modify/delete panel, 10 pixels in, and takes
                ' that panel's size.
                puntoPantalla = New Point(Me.Left + frHijo.Left + frModificarImporte.Left + 10, Me.Top + frHijo.Top + frModificarImporte.Top + 10)
                Dim tamPantalla As Size
                tamPantalla = frModificarImporte.Size
                Dim frmEmpl As New frmEmpleados(puntoPantalla, tamPantalla)
                ' Every change needs an employee. Cancelling the employee dialog leaves the data
                ' and this panel as they were.
                If frmEmpl.ShowDialog = Windows.Forms.DialogResult.OK Then
                    'Si el usuraio ha seleccionado un operario guardamos el valor introducido en la tabla de incidencias y modificamos el importe de la deuda
                    'Antes de nada miramos el empelado
                    Dim oEmpleado As _Empleado = frmEmpl.Valor
                    ' The employee dialog is modal, so the mode read here is the one tested before
                    ' it was shown.
                    If frNuevoImporte.Visible Then
                        ' resultado is True only when the user accepted turning the amount change
                        ' into settling the debt.
                        If resultado Then
                            'Si el resultado es que se ha eliminado la deuda, la insertamos en pagos_deudas
                            'Para ello inseratmos en pagos deudas un nuevo registro
                            Dim mensaje As String = ""
                            mensaje &= "Deuda del usuario: " & codClientePago & "{d}"
                            mensaje &= "Fecha: " & DateTime.Now.ToShortDateString & "{d}"
                            mensaje &= "Importe: " & importeResidual & "{d}"
                            mensaje &= "Cod.Empleado: " & oEmpleado.codEmpleado & "{d}"
                            mensaje &= "Cod.Serie: " & codSerieFactura & "{d}"
                            ' The payment record is one string whose fields are separated by
                            ' "{d}", in the order client, date, amount, employee, series.
                            BD_Local.Insert_BD_Local(TABLA_PAGOS_DEUDAS, mensaje, Conf_Cod_Emp_Bar, Conf_Cod_Pad_Bar, "")
                            'Cargamos el importe total
                            carga_Info_Importe_Total()
                            'Generamos una incidencia
                            Comunes.BD_Local.GenerarIncidencia(TABLA_PAGOS_DEUDAS, "serieFactura: " & codSerieFactura & " factura: " & codClientePago, "", "", I_CODIGO_COBRO_PAGO_DEUDA, oEmpleado.codEmpleado, "Pagado el importe residual: " & importeResidual)
                        Else
                            'Si vamos a modificar el importe de la deuda hacemos un UPDATE pasandole el nuevo importe
                            BD_Local.Update_BD_Local(TABLA_CON_DEUDA, "importe= '" & txtImporteNuevo.Text & "'", Conf_Cod_Emp_Bar, Conf_Cod_Pad_Bar, "serieFactura: " & codSerieFactura & ", factura: " & codClientePago, True, I_CODIGO_COBRO_PAGO_DEUDA, "", oEmpleado.codEmpleado)
                        End If
                    Else
                        'Si vamos a eliminar la deuda hacemos un DELETE en TABLA_CON_DEUDA 
                        BD_Local.Delete_BD_Local(TABLA_CON_DEUDA, Conf_Cod_Emp_Bar, Conf_Cod_Pad_Bar, "serieFactura: " & codSerieFactura & ", factura: " & codClientePago)
                        'Generamos una incidencia
                        BD_Local.GenerarIncidencia(TABLA_CON_DEUDA, "serieFactura: " & codSerieFactura & ", factura: " & codClientePago, "", "", I_CODIGO_ELIMINAR_PAGO_DEUDA, oEmpleado.codEmpleado)
                    End If
                    'cargamos la informcaicon del grid y lo mostramos
                    carga_DataGridView_Clientes_Deuda(cmbOrdenar.SelectedIndex, padreEmpleados.codPadreNodoMaxDeuda)
                    ' The panel is hidden only after a completed change. A declined confirmation
                    ' or cancelled employee dialog keeps it open for another try.
                    frModificarImporte.Visible = False
                End If
            End If

        End If
    End Sub

    Private Sub cmdEliminarDeuda_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminarDeuda.Click
        frModificarImporte.Location = frDeudas.Location
        frModificarImporte.Visible = True
        frNuevoImporte.Visible = False
        lblInfoModificar.Visible = False
        ' In delete mode, the delete notice takes the place of the hidden new-amount box.
        lblInfoEliminar.Location = frNuevoImporte.Location
        lblInfoEliminar.Visible = True
    End Sub

    Private Sub gridPagos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPagos.CellClick
        If e.RowIndex > -1 Then
            'comprobamos que tipo de columna ha seleccionado y modificamos o eliminamos lo que toque
            Select Case e.ColumnIndex
                ' Column indexes are looked up by name on each click, so the action follows the
                ' column name rather than its position.
                Case gridPagos.Columns(CONST_GRID_PAGOS_LIMPIAR_COLUMN_STR).Index
                    'Dejamos sin nombre de empleado la fecha seleccionada
                    eliminarNombreEmpleadoVisible(gridPagos.Rows(e.RowIndex))
                Case gridPagos.Columns(CONST_GRID_PAGOS_EDITAR_COLUMN_STR).Index
                    'Editar el importe del pago
                    ModificarDetallePago(gridPagos.Rows(e.RowIndex))
                Case gridPagos.Columns(CONST_GRID_PAGOS_BORRAR_COLUMN_STR).Index
                    'Eliminar el importe del pago
                    eliminarPago(gridPagos.Rows(e.RowIndex))
                Case Reimprimir.Index
                    'Reimprimir el recibo del pago
                    MostrarVentanaCobro(gridPagos.Rows(e.RowIndex))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the employee dialog is not accepted, so callers must check before using
    ''' the result.
    ''' </summary>
    Private Function escogerNuevoEmpleado() As _Empleado
        Dim oEmpleado As _Empleado = Nothing
        Dim puntoPantalla As Point
        puntoPantalla = New Point(Me.Left + frHijo.Left + frMotivos.Left + 155, Me.Top + frHijo.Top + frMotivos.Top + 35)
        Dim tamPantalla As Size
        tamPantalla = frDeudas.Size
        Dim frmEmpl = New frmEmpleados(puntoPantalla, tamPantalla)
        If frmEmpl.ShowDialog = Windows.Forms.DialogResult.OK Then
            oEmpleado = frmEmpl.Valor
        End If
        Return oEmpleado
    End Function

    Private Sub eliminarNombreEmpleadoVisible(fila As DataGridViewRow)
        Dim StrSQL As String = SELECT_count_ & TABLA_PAGOS_DEUDAS & " WHERE " & PAGOS_DEUDAS_EMPLEADO_REALIZADO_VISIBLE_ & strIgual_ & "'0'"
        Dim drConsulta As OleDb.OleDbDataReader = BD_Local.ConsultaBD(StrSQL)
        If drConsulta.Read AndAlso Convert.ToInt64(drConsulta.GetValue(0)) > 1 Then
            'Quiere decir que hay mas de un pago hecho por este empleado en esta fecha, por lo que no podremos eliminar su nombre
            'Si deseamos eliminarlo debemos eliminar uno de los pagos
        Else
            'Si lo elimina procedemos a actualizar
            Dim empleado As _Empleado = escogerNuevoEmpleado()
            ' Without a chosen employee, nothing is deleted and no incident is logged.
            If Not empleado Is Nothing Then
                'si el usuario ha seleccionado un nuevo empelado eliminamos el anterior empelado
                Dim mens As String() = copiaPagoModificada(DEFAULT_FILA_COUNT)
                mens(PAGOS_DEUDAS_EMPLEADO_REALIZADO_VISIBLE) = "factura: "
                mens(PAGOS_DEUDAS_CLIENTE) = codClientePago
                mens(PAGOS_DEUDAS_EMPLEADO_REALIZADO_OCULTO) = C_NADA
                mens(PAGOS_DEUDAS_FECHA) = Format(fila.Cells(CONST_GRID_PAGOS_COLUMN_FECHAOCUlTA).Value, formatoFecha)
                mens(PAGOS_DEUDAS_IMPORTE) = ""
                ' The delete key combines the copied row fields, the grid's message start, and the
                ' amount with the employee prefix removed.
                Dim mensajeEliminar As String = String.Concat(mens) & fila.Cells(CONST_GRID_PAGOS_COMIENZO_MENSAJE).Value & "," & Replace(fila.Cells(CONST_GRID_PAGOS_COLUMN_IMPORTE).Value, PAGOS_EMPLEADO_PREFIJO, "")
                'Eliminamos de pagos_deudas
                BD_Local.Delete_BD_Local(TABLA_PAGOS_DEUDAS, Conf_Cod_Emp_Bar, Conf_Cod_Pad_Bar, mensajeEliminar)
                'Generamos la incidencia
                BD_Local.GenerarIncidencia(TABLA_PAGOS_DEUDAS, mensajeEliminar, "", "", Is_ELIMNAR_PAGO_DEUDA, empleado.codEmpleado, "")
                'Recargamos la informacion
                carga_Info_Importe_Total()
            End If
        End If
        drConsulta.Close()

    End Sub

End Class
