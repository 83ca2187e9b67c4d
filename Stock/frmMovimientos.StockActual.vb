' Shows the current stock of the product held in lblNomProducto.Tag, sets which buttons appear
' when the form loads, and opens help. AppState.ActiveKey drives every decision: substring or
' exact matches against access constants choose the query, the visible columns, each row's Empresa
' label and the visible buttons. RefreshStockGrid builds the SQL and fills a DataSet through
' AppState.MainConnection. It binds the result to a grid laid over gridStock, then labels and
' highlights rows, removes the dynamic buttons and totals the units. Closing the form clears
' _defaultInstance.
Imports System.Windows.Forms
Imports AppShared

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Private Sub RefreshStockGrid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStock.Click
        Dim sQuery As String

        ' This is the default query. It is replaced by the partidas query when the key contains
        ' any of the four access constants tested next.
        sQuery = ModuloMovimientos.SQL_STOCK_ACTUAL_PRODUCTO

        If AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Or _
            AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Then sQuery = ModuloMovimientos.SQL_STOCK_ACTUAL_PARTIDAS
        ' A product filter is added only when the Tag differs from the packed sentinel value.
        ' Single quotes are doubled, so a name like O'Neil stays one SQL literal. The tail
        ' appended next is added in both cases, so it must come after any filter.
        If lblNomProducto.Tag <> PackedResource.ReadInt32(5348) Then sQuery = sQuery & ResourceStrings.ReadString(11819) & Replace(CStr(lblNomProducto.Tag), "'", "''")
        sQuery = sQuery & ResourceStrings.ReadString(11868)

        Dim dtsMovimiento As New DataSet
        Dim adpMovimiento As OleDb.OleDbDataAdapter

        ' Fill opens the connection if it is closed and closes it again afterwards.
        adpMovimiento = New OleDb.OleDbDataAdapter(sQuery, AppState.MainConnection)

        dtsMovimiento.Reset()
        adpMovimiento.Fill(dtsMovimiento, "Mov")

        ' The column and cell names used below, such as Lote, NCaducidad, NRegSanitario, Tabla and
        ' Empresa, must exist in the grid after this binding, or the lookups throw.
        gridStockActual.DataSource = dtsMovimiento.Tables("Mov")

        ' The stock frame takes gridStock's exact position and size, so it covers that grid.
        frStockActual.Location = gridStock.Location
        frStockActual.Size = gridStock.Size

        ApplyPanelVisibility()

        ' Lote is only ever switched on here. When the key does not match, its visibility stays as
        ' it was.
        If AppState.ActiveKey.Contains(ResourceStrings.ReadString(735)) Or AppState.ActiveKey = ModuloMovimientos.ACCESO_PREPARACION_SERIES Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Then
            gridStockActual.Columns("Lote").Visible = True
        End If
        ' This uses the same four-constant test as the query choice, so the two extra columns
        ' appear exactly when the partidas query ran.
        If AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Then
            gridStockActual.Columns("NCaducidad").Visible = True
            gridStockActual.Columns("NRegSanitario").Visible = True
        Else
            gridStockActual.Columns("NCaducidad").Visible = False
            gridStockActual.Columns("NRegSanitario").Visible = False
        End If

        frStockActual.Visible = True


        ' For each row, Empresa is set from the key or from the Tabla value. In partidas mode the
        ' two date and register cells are also highlighted or reset.
        For Each row As DataGridViewRow In gridStockActual.Rows
            If AppState.ActiveKey.Contains(ResourceStrings.ReadString(735)) Or AppState.ActiveKey = ModuloMovimientos.ACCESO_PREPARACION_SERIES Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Then
                row.Cells("Empresa").Value = "Empresa Central"
            Else
                ' A Tabla value that matches none of the three packed numbers leaves Empresa
                ' unchanged.
                Select Case row.Cells("Tabla").Value
                    Case PackedResource.ReadInt32(5396)
                        row.Cells("Empresa").Value = "Empresa Central"
                    Case PackedResource.ReadInt32(5404)
                        row.Cells("Empresa").Value = "Empresa Norte "
                    Case PackedResource.ReadInt32(5412)
                        row.Cells("Empresa").Value = "Stock"
                End Select
            End If

            If AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Or _
                AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Then
                ' Both values must be longer than 10 characters to highlight. For example, lengths
                ' 12 and 8 give white cells. In the highlighted case, three cells are also copied
                ' from other columns named by resource strings.
                If row.Cells("NCaducidad").Value.ToString.Length > 10 And row.Cells("NRegSanitario").Value.ToString.Length > 10 Then
                    row.Cells("NCaducidad").Style.BackColor = AppState.ColorSettings.ObtenerColor_Resalto
                    row.Cells("NRegSanitario").Style.BackColor = AppState.ColorSettings.ObtenerColor_Resalto

                    row.Cells(ResourceStrings.ReadString(4415)).Value = row.Cells(ResourceStrings.ReadString(5163)).Value
                    row.Cells(ResourceStrings.ReadString(5050)).Value = row.Cells(ResourceStrings.ReadString(5209)).Value
                    row.Cells(ResourceStrings.ReadString(4527)).Value = row.Cells(ResourceStrings.ReadString(5186)).Value

                Else
                    row.Cells("NCaducidad").Style.BackColor = Color.White

                    row.Cells("NRegSanitario").Style.BackColor = Color.White

                End If
            End If

        Next

        ' Each dynamic button is hidden and disposed, then the list is emptied, so the next
        ' refresh starts with none.
        For Each boton As Button In _dynamicButtons
            boton.Visible = False
            boton.Dispose()
        Next
        _dynamicButtons.Clear()

        gridStock.Rows.Clear()

        Dim SumaTotal As Double
        ' Compute returns DBNull when there is nothing to sum, and the total is then 0. For
        ' example, unidades of 3 and 2.5 give 5.5.
        SumaTotal = IIf(IsDBNull(dtsMovimiento.Tables("Mov").Compute("SUM(unidades)", "")) = True, 0, dtsMovimiento.Tables("Mov").Compute("SUM(unidades)", ""))
        ' Leading digit, parentheses and grouping are all off. With 2 decimals, 1234.5 shows as
        ' 1234.50 and 0.5 shows as .50.
        Me.txtTotal.Text = FormatNumber(SumaTotal, numDecimales, TriState.False, TriState.False, TriState.False)

    End Sub

    Private Sub SaveOperatorOnClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The closed form is no longer held as the default instance.
        _defaultInstance = Nothing
    End Sub

    Private Sub ConfigureButtonsOnLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initial data is loaded before any button visibility is set.
        CargarDatosIniciales()

        'Permisos-------------------
        If AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey = ResourceStrings.ReadString(742) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey = ModuloMovimientos.ACCESO_PREPARACION_SERIES Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_BATCH) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PREPARACION_PARTIDAS) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_PDO) Or AppState.ActiveKey.Contains(ModuloMovimientos.ACCESO_PRESTASHOP_OUCH) Then
            ' These three buttons are only ever made visible here. For other keys they keep their
            ' designer state.
            cmdTraspasos.Visible = True
            cmdDevConsumo.Visible = True
            cmdBajaConsumo.Visible = True
        End If

        ' The HTML help button sits on top of the other help button. Both are shown only for one
        ' exact key.
        cmdAyudaHtml.Location = cmd_Ayuda.Location

        If AppState.ActiveKey = ResourceStrings.ReadString(12055) Then
            cmd_Ayuda.Visible = True : cmdAyudaHtml.Visible = True
        Else
            cmd_Ayuda.Visible = False : cmdAyudaHtml.Visible = False
        End If
    End Sub

    Private Sub OpenHelp(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim sPagInicial As String = String.Empty

        ' For any other key sPagInicial stays empty. For the matching key, _consumoInterno chooses
        ' between the two start pages.
        If AppState.ActiveKey = ResourceStrings.ReadString(12055) Then
            If _consumoInterno = True Then
                sPagInicial = "Movimientos.htm"
            Else
                sPagInicial = ResourceStrings.ReadString(12165)
            End If
        End If

        ' The help path is the startup path, plus a resource segment, plus the lowercased title
        ' with a resource substring removed.
        AppState.ResizeSettings.AbrirAyuda(sPagInicial, System.Windows.Forms.Application.StartupPath & ResourceStrings.ReadString(12252) & LCase(Replace(Me.lblTitulo.Text, ResourceStrings.ReadString(9114), "")), ModuloMovimientos.EXTENSION_AYUDA)

    End Sub

End Class
