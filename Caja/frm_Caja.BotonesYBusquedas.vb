Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>The deposit panel's other button: the deposit is left and the screen cleared for a new sale.</summary>
    Private Sub CancelDeposit(sender As Object, e As EventArgs) Handles Button2.Click
        LimpiarPantalla()
    End Sub

    Private Sub OpenNewCustomer(sender As Object, e As EventArgs) Handles cmdNuevoCliente.Click
        Dim alta As New Clientes.frmAltaClientesCaja(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, Me.Size, SalesGlobals.BranchCode, 0, "", Me.Location)
        alta.ShowDialog()
    End Sub

    ''' <summary>The till's options for the customer shown (its code and name, as frmOpcionesCaja reads them).</summary>
    Private Sub OpenTillOptions(sender As Object, e As EventArgs) Handles cmdOpcionesCaja.Click
        Dim opciones As New frmOpcionesCaja(Me.Location, Me.Size, New SalesGlobals.EmployeeEntry(CStr(txtnomCliente.Tag), txtnomCliente.Text, "", "", "", "", "", 0))
        opciones.ShowDialog()
    End Sub

    Private Sub OpenAgenda(sender As Object, e As EventArgs) Handles cmd_Agenda.Click
        SalesGlobals.OpenAgendaForm(SalesGlobals.DbConnection)
    End Sub

    ''' <summary>Deletes the selected line of the sale.</summary>
    Private Sub DeleteSaleLine(sender As Object, e As EventArgs) Handles cmd_Borrar.Click
        If grid_Detalles.CurrentRow Is Nothing Then Exit Sub
        SalesGlobals.Sale.EliminarFilaVenta(SalesGlobals.Database, SalesGlobals.DefaultRate, grid_Detalles.CurrentRow, CajaText_Pago)
        grid_Detalles.Rows.Remove(grid_Detalles.CurrentRow)
    End Sub

    ''' <summary>The focused text box takes the till's focus colour (ColorearFoco's AccentColor).</summary>
    Private Sub ColourFocus(sender As Object, e As EventArgs) Handles ct_buscar_c.GotFocus, ct_buscar_n.GotFocus, txtnomCliente.GotFocus
        CType(sender, TextBox).BackColor = SalesGlobals.AccentColor
    End Sub

    Private Sub UncolourFocus(sender As Object, e As EventArgs) Handles ct_buscar_c.LostFocus, ct_buscar_n.LostFocus, txtnomCliente.LostFocus
        CType(sender, TextBox).BackColor = SystemColors.Window
    End Sub

    ''' <summary>Narrows the items list to the names holding the typed text.</summary>
    Private Sub SearchItemsByName(sender As Object, e As EventArgs) Handles ct_buscar_n.TextChanged
        TextoBuscar = ct_buscar_n.Text
        If Not CType(_bindingSource.DataSource, DataTable).Columns.Contains("nombre") Then Exit Sub
        _bindingSource.Filter = "nombre LIKE '%" & TextoBuscar.Replace("'", "''") & "%'"
    End Sub

    ''' <summary>Enter narrows the items list to the codes starting with the typed code.</summary>
    Private Sub SearchItemsByCode(sender As Object, e As KeyPressEventArgs) Handles ct_buscar_c.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) OrElse Not CType(_bindingSource.DataSource, DataTable).Columns.Contains("codigo") Then Exit Sub
        _bindingSource.Filter = "Convert(codigo, 'System.String') LIKE '" & ct_buscar_c.Text.Replace("'", "''") & "%'"
    End Sub

    ''' <summary>Enter in the customer box opens the customer search.</summary>
    Private Sub SearchCustomerOnEnter(sender As Object, e As KeyPressEventArgs) Handles txtnomCliente.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then cmdBuscar_Click(sender, e)
    End Sub

    ''' <summary>A row of the items list is sold as its tile would be.</summary>
    Private Sub SellListedItem(sender As Object, e As DataGridViewCellEventArgs) Handles gridItems.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim fila = CType(gridItems.Rows(e.RowIndex).DataBoundItem, DataRowView)
        Venta(New SalesGlobals.ProductLine(fila("codigo").ToString, fila("nombre").ToString, "", fila("color").ToString, "", CDbl(fila("precio")), CONST_IVA, 0, 0))
    End Sub

    ''' <summary>Switches the items view between the touch tiles (favourites) and the classic list.</summary>
    Private Sub ToggleItemsView(sender As Object, e As EventArgs) Handles lbl_Vista.Click
        SalesGlobals.TillType = If(SalesGlobals.TillType = 1, 0, 1)
        ApplyMenuLayout()
    End Sub
End Class
