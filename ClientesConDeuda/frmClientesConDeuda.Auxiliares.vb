Imports Utilidades

' What the window's files call and no file holds: the list's order box and working columns, the
' reloads after a change, the deletion of a payment, and the user's permissions.
Partial Public Class frmClientesConDeuda

    ''' <summary>The order of the list (no orders are listed: the list is ordered by name).</summary>
    Friend WithEvents cmbOrdenar As New ComboBox With {.Name = "cmbOrdenar", .DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>The list's working columns: what is pending, the customer's name and code, the seller.</summary>
    Friend WithEvents codDeuda As New DataGridViewTextBoxColumn With {.Name = "codDeuda", .DataPropertyName = "pendiente", .Visible = False}
    Friend WithEvents nombres As New DataGridViewTextBoxColumn With {.Name = "nombres", .DataPropertyName = "nombres", .Visible = False}
    Friend WithEvents Codigo As New DataGridViewTextBoxColumn With {.Name = "codigo", .DataPropertyName = "codigo", .Visible = False}
    Friend WithEvents vendedor As New DataGridViewTextBoxColumn With {.Name = "vendedor", .DataPropertyName = "vendedor", .Visible = False}

    ''' <summary>
    ''' The user's permissions: no permissions are kept for this window's users (their table is
    ''' named nowhere in the source), so the user is the code the window was given and sees every
    ''' customer's debts.
    ''' </summary>
    Private Sub cargarPermisosUsuarios()
        CodUsuario = A.cDisco
        ADM = False
    End Sub

    ''' <summary>Reloads the list of debts (in its one order, by name).</summary>
    Private Sub carga_DataGridView_Clientes_Deuda(orden As Integer, codPadre As Long)
        ConsultarDeudas()
    End Sub

    ''' <summary>Reloads what the selected customer has pending and the payments.</summary>
    Private Sub carga_Info_Importe_Total()
        LlenarGridPagos()
    End Sub

    Private Sub CargarPagos()
        LlenarGridPagos()
    End Sub

    Private Sub CargarDetallePagos()
        carga_Info_Importe_Total()
    End Sub

    ''' <summary>A payment record's fields, empty, for a record of that many fields.</summary>
    Private Function copiaPagoModificada(campos As Integer) As String()
        Return Enumerable.Repeat("", campos).ToArray()
    End Function

    ''' <summary>
    ''' Deletes the payment of the row (by its number), once an employee is chosen, records the
    ''' incident, and reloads what is pending and the payments. Without an employee nothing is done.
    ''' </summary>
    Private Sub eliminarPago(fila As DataGridViewRow)
        Dim empleado As _Empleado = escogerNuevoEmpleado()
        If empleado Is Nothing Then Return
        Dim clave As String = "num_pago: " & fila.Cells(num_pago.Index).Value
        BD_Local.Delete_BD_Local(TABLA_PAGOS_DEUDAS, Conf_Cod_Emp_Bar, Conf_Cod_Pad_Bar, clave)
        BD_Local.GenerarIncidencia(TABLA_PAGOS_DEUDAS, clave, "", "", Is_ELIMNAR_PAGO_DEUDA, empleado.codEmpleado, "")
        carga_Info_Importe_Total()
    End Sub

    ''' <summary>Gives the panel the window's parent colour.</summary>
    Private Sub PintarFrmPadre(panel As Panel)
        panel.BackColor = mColores.ObtenerColorPadre()
    End Sub

    ''' <summary>Puts the button in the state: all listed (it is enabled and shown).</summary>
    Private Sub EstablecerEstadoBotones(boton As Button, estado As Enumerados.EstadoBotones)
        boton.Enabled = True
        boton.Visible = True
    End Sub

    ''' <summary>
    ''' The till's money in and out, after the printer notice: that window is the till's (006), which
    ''' opens this part, so this part cannot open it; nothing shows.
    ''' </summary>
    Private Sub VisualizarEntradaSalidaDinero()
    End Sub
End Class
