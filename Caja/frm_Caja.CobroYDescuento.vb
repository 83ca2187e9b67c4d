' Part of the cash-register form that handles finishing a sale, discounts, cash deposits, editing
' detail lines and several sliding panels. Button and grid clicks open modal dialogs placed over
' regions of ChildPanel. When a dialog returns OK, its result goes to SalesGlobals.Sale methods,
' which update grid_Detalles and CajaText_Pago. Timers move panels a fixed step per tick until
' they pass a limit, then switch themselves off. MoveFloatingPanel reads the shared fields
' _floatingPanel and _floatingPanelMovesRight, which ShowAdvancePanel sets before it enables
' tmrModificarVenta.
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the downward slide of frTop. The exit button is shown again at once, not when the
    ''' slide ends.
    ''' </summary>
    Private Sub CloseTopPanel(sender As Object, e As System.EventArgs) Handles cmdSalirTop.Click
        tmrTopBaja.Enabled = True
        cmd_Salir.Visible = True
    End Sub

    Private Sub AnimateTopPanel(sender As Object, e As System.EventArgs) Handles tmrTopBaja.Tick
        ' Moves 500 per tick and clamps on the first tick at or past the limit. With Top 0 and
        ' ChildPanel.Height 1200, Top goes 500, 1000, 1500, then is set to 1200 and the timer
        ' stops.
        If frTop.Top >= ChildPanel.Height Then
            tmrTopBaja.Enabled = False
            frTop.Top = ChildPanel.Height
        Else
            frTop.Top = frTop.Top + 500

        End If
    End Sub

    Private Sub RefreshTopReport(sender As Object, e As System.EventArgs) Handles cmdActualizarTop.Click

        ' The report key comes from frTop.Tag as a string, and gridTops is reloaded for the chosen
        ' date range.
        SalesGlobals.LoadReportByPeriod(SalesGlobals.DbConnection, CStr(frTop.Tag), dtpdesdeTop.Value, dtphastaTop.Value, gridTops)
    End Sub


    Private Sub OpenDiscountDialog(sender As Object, e As System.EventArgs) Handles cmdDescuentoXPorcentaje.Click, cmdDescuentoXImporte.Click

        Dim boton As Button = CType(sender, Button)
        Dim borde_arriba_sin_titlebar As Integer
        ' Half the width lost to the frame gives one border's thickness, so an outer Width of 1016
        ' with ClientSize.Width 1000 gives 8.
        borde_arriba_sin_titlebar = CInt((Me.Width - Me.ClientSize.Width) / 2)
        Dim ubic As Point = New Point((borde_arriba_sin_titlebar + ChildPanel.Left) + frCliente.Left, borde_arriba_sin_titlebar + ChildPanel.Top + frCliente.Top + 8)
        ' The dialog covers frCliente's width and reaches from its top down to the bottom of
        ' cmd_Salir.
        Dim tamaño As Size = New Size(frCliente.Width, cmd_Salir.Top + cmd_Salir.Height - frCliente.Top)
        Dim _tipoDescuento As String = "Porcentaje"
        ' The discount type is chosen by the designer name of the button. Any button other than
        ' cmdDescuentoXImporte applies "Porcentaje".
        If boton.Name = "cmdDescuentoXImporte" Then
            _tipoDescuento = "Importe"

        End If

        Dim dialogo As New frmDescuento(ubic, tamaño, boton.Text, _tipoDescuento)
        Dim resultado As DialogResult = dialogo.ShowDialog()
        If resultado = Windows.Forms.DialogResult.OK Then

            ' The same type string sent to the dialog is passed here, so the dialog's input and
            ' the applied discount always agree on percent versus amount.
            SalesGlobals.Sale.AplicarDescuento(SalesGlobals.Database, _tipoDescuento, dialogo.Valor, grid_Detalles, CajaText_Pago)



        End If

    End Sub

    Private Sub ProcessPayment(sender As Object, e As System.EventArgs) Handles cmdTerminarVentaCliente.Click, cmdTerminarVenta.Click, Button4.Click

        ' If the sale date check fails, the handler does nothing else.
        If SalesGlobals.Sale.ComprobarFechaVenta(SalesGlobals.Database, SalesGlobals.ClientTag, dtpFechaVenta.Value) Then
            Dim _Ubic As System.Drawing.Point = New Point(ChildPanel.Left + 5, ChildPanel.Top + fr_SeparacionH1.Top + 3)
            Dim _Tamaño As New Size(ChildPanel.Width, ChildPanel.Height - fr_SeparacionH1.Top)
            Dim _EsDeposito As Boolean
            _EsDeposito = True
            ' The payment is flagged as a deposit unless the deposit-info panel frInfoDinDep is
            ' showing.
            If frInfoDinDep.Visible = True Then
                _EsDeposito = False
            End If

            If SalesGlobals.ViewerEnabled Then
                SalesGlobals.Viewer.MostrarTexto(SalesGlobals.ViewerTitle, ObtenerLiteral(1411), CajaText_Pago.Text)

            End If

            ' CajaText_Pago.Text must convert with CDbl, or an InvalidCastException is thrown
            ' before the dialog opens.
            Dim cobro As New frmCobrar_Estetica(_Ubic, _Tamaño, CDbl(CajaText_Pago.Text), frCliente.Tag, _EsDeposito, dtpFechaVenta.Value, lbl_Empleado.Tag)
            Dim resultado As DialogResult = cobro.ShowDialog()
            If resultado = Windows.Forms.DialogResult.OK Then

                ' Keeps the caption up to and including its first carriage return and appends the
                ' new active-sale count. "Activas" & vbCr & "3" becomes "Activas" & vbCr plus the
                ' count. With no vbCr, IndexOf gives -1 and only the count remains.
                cmd_VentasActivas.Text = cmd_VentasActivas.Text.Substring(0, cmd_VentasActivas.Text.IndexOf(vbCr) + 1) & CStr(SalesGlobals.Sale.ObtenerCantidadVentasActivas(SalesGlobals.Database))
                ' The screen is cleared before the last-sale summary is filled, so the summary
                ' survives the clear.
                LimpiarPantalla()

                Dim _ubicUltimaVenta As New System.Drawing.Point(grid_Detalles.Left + grid_Detalles.Width - fr_UltimaVenta.Width - 8, cmd_Salir.Top - fr_UltimaVenta.Height)
                ' The number of decimal places is SalesGlobals.TaxPercent, and the same setting is
                ' used for all three amounts.
                txtTotal.Text = FormatNumber(cobro.Total, SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.True)
                txtEntrega.Text = FormatNumber(cobro.Entrega, SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.True)
                txtCambio.Text = FormatNumber(cobro.Devolucion, SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.True)
                lblFormaPago.Text = cobro.FormaPago
                fr_UltimaVenta.Location = _ubicUltimaVenta
                fr_UltimaVenta.Visible = True

                lblUltimaFactura.Text = SalesGlobals.Sale.ObtenerUltimoNumFacReal(SalesGlobals.Database)

            End If

        End If

    End Sub


    ''' <summary>
    ''' Places frDeuda just right of the vertical separator and below the horizontal one, then
    ''' starts tmrfinDeuda to slide it off to the right.
    ''' </summary>
    Private Sub ShowDebtPanel(importe As Double)


        lblNomClienteDeuda.Text = txtnomCliente.Text
        txtImporteDeuda.Text = FormatNumber(importe, SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.True)
        frDeuda.Top = fr_SeparacionH1.Top + fr_SeparacionH1.Height
        frDeuda.Left = fr_SeparacionV.Left + fr_SeparacionV.Width
        tmrfinDeuda.Interval = 10
        tmrfinDeuda.Enabled = True
        frDeuda.Visible = True

    End Sub

    Private Sub AnimateDebtPanel(sender As Object, e As System.EventArgs) Handles tmrfinDeuda.Tick
        ' The first tick fires after 10 ms and later ticks after 5 ms. The panel moves 500 per
        ' tick until its Left reaches the form width, then focus returns to the client name.
        tmrfinDeuda.Interval = 5

        If frDeuda.Left < Me.Width Then
            frDeuda.Left = frDeuda.Left + 500
        Else
            tmrfinDeuda.Enabled = False
            txtnomCliente.Focus()
        End If


    End Sub


    Private Sub OpenDetailLookup(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        ' Header-row clicks report RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        Dim borde_arriba_sin_titlebar As Integer
        borde_arriba_sin_titlebar = CInt((Me.Width - Me.ClientSize.Width) / 2)
        ' The lookup dialog opens just below the grid and fills the rest of the form's height,
        ' less 5.
        Dim ubic As Point = New Point(borde_arriba_sin_titlebar, borde_arriba_sin_titlebar + ChildPanel.Top + grid_Detalles.Top + grid_Detalles.Height + 2)
        Dim tamaño As Size = New Size(ChildPanel.Width, Me.Height - ubic.Y - 5)
        Dim _Lupa As New frmLupa(ubic, tamaño, grid_Detalles.Rows(e.RowIndex), CajaText_Pago)
        Dim resultado As DialogResult = _Lupa.ShowDialog()
        If resultado = Windows.Forms.DialogResult.OK Then

            ' On OK the grid is emptied and reloaded from the sale data, so changes made in
            ' frmLupa show.
            Do While grid_Detalles.Rows.Count > 0
                grid_Detalles.Rows.RemoveAt(0)
            Loop

            SalesGlobals.Sale.ObtenerDatosDetalle(SalesGlobals.Database, SalesGlobals.DefaultRate, grid_Detalles)
        End If

        ' Focus goes back to the client name whatever the dialog result was.
        txtnomCliente.Focus()


    End Sub


    Private Sub SelectClientNameText(sender As Object, e As System.EventArgs) Handles txtnomCliente.Click
        txtnomCliente.SelectAll()
    End Sub

    Private Sub MoveFloatingPanel(sender As Object, e As System.EventArgs) Handles tmrModificarVenta.Tick
        ' Direction flips when the panel's right edge passes cmd_Salir's right edge, or its left
        ' edge passes cmd_Ayuda's left. The tick that flips does not move the panel, and other
        ' ticks move it 15 pixels.
        If _floatingPanelMovesRight And _floatingPanel.Left + _floatingPanel.Width > cmd_Salir.Left + cmd_Salir.Width Then
            _floatingPanelMovesRight = False
            Exit Sub
        ElseIf _floatingPanelMovesRight = False And _floatingPanel.Left < cmd_Ayuda.Left Then
            _floatingPanelMovesRight = True
            Exit Sub
        End If
        Dim paso As Integer = 15
        If _floatingPanelMovesRight = False Then paso = -paso

        _floatingPanel.Left = _floatingPanel.Left + paso
    End Sub

    ''' <summary>
    ''' Sets the shared panel and direction before enabling the timer, because MoveFloatingPanel
    ''' reads both on its first tick.
    ''' </summary>
    Private Sub ShowAdvancePanel()

        frAbonoVenta.Top = cmd_Ayuda.Top + cmd_Ayuda.Height + 2
        frAbonoVenta.Left = cmd_Ayuda.Left
        frAbonoVenta.Visible = True
        _floatingPanel = frAbonoVenta
        _floatingPanelMovesRight = True
        tmrModificarVenta.Enabled = True
    End Sub

    Private Sub OpenCashDepositDialog(sender As Object, e As System.EventArgs) Handles cmdAddNuevoDeposito.Click


        Dim _ubic As New System.Drawing.Point(ChildPanel.Left + frCliente.Left + 8, ChildPanel.Top + frCliente.Top + 8)
        Dim _Tamaño As New Size(frCliente.Width, cmd_Salir.Top + cmd_Salir.Height - frCliente.Top)
        Dim _Deposito As New frmImporteDinDep(_ubic, _Tamaño, True)
        Dim resultado As DialogResult = _Deposito.ShowDialog()
        If resultado = Windows.Forms.DialogResult.OK Then

            ' The client id is saved before LimpiarPantalla and used to reload the same customer
            ' after it.
            Dim _IdCliente As Long = txtnomCliente.Tag
            Call LimpiarPantalla()
            Call LoadCustomer(_IdCliente)

            ' The deposit amount becomes a product line and is added through Venta like any other
            ' item.
            Dim _ItemDeposito As SalesGlobals.ProductLine = SalesGlobals.Sale.CrearItemDinDeposito(_Deposito.Valor)

            Venta(_ItemDeposito)

            lblinfoTarjetaRegalo.Visible = True
            Label22.Visible = True
            lblNomCliDinDep.Text = txtnomCliente.Text
            ' Switches to deposit entry: the info panel covers the item area, the finish panel
            ' fills the space below and right of the grid, and the client frame is hidden.
            frInfoDinDep.Location = fr_ItemsTactil.Location
            frInfoDinDep.Visible = True
            frTerminarIngresoDeposito.Top = grid_Detalles.Top + grid_Detalles.Height
            frTerminarIngresoDeposito.Left = grid_Detalles.Left
            frTerminarIngresoDeposito.Height = ChildPanel.Height - frTerminarIngresoDeposito.Top
            frTerminarIngresoDeposito.Width = ChildPanel.Width - frTerminarIngresoDeposito.Left
            frTerminarIngresoDeposito.BackColor = ChildPanel.BackColor
            frTerminarIngresoDeposito.Visible = True
            frCliente.Visible = False
            cmdFichaTecnica.Visible = False

        End If

    End Sub

    Private Sub ShrinkConsumoButton(sender As Object, e As System.EventArgs) Handles tmrHistorialConsumo.Tick

        ' Shrinks 15 per tick and snaps the bottom exactly to cmdHistXFechas.Top once it reaches
        ' or passes it.
        If cmd_Consumo.Top + cmd_Consumo.Height <= cmdHistXFechas.Top Then
            cmd_Consumo.Height = cmdHistXFechas.Top - cmd_Consumo.Top
            tmrHistorialConsumo.Enabled = False
        Else
            cmd_Consumo.Height = cmd_Consumo.Height - 15
        End If

    End Sub

    Private Sub OpenClientHistory(sender As Object, e As System.EventArgs) Handles cmdHistXFechas.Click

        ' lbl_Empleado.Tag must hold an EmployeeEntry and txtnomCliente.Tag a client id, since
        ' both are converted to Long for the history form.
        Dim empleado As SalesGlobals.EmployeeEntry = lbl_Empleado.Tag

        Dim _Historial As New Clientes.frmHistorial(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, CLng(empleado.Code), CLng(txtnomCliente.Tag))
        _Historial.Show()
        ' The history form is modeless, so cmd_Consumo's height is reset right after Show, without
        ' waiting for the form to close.
        cmd_Consumo.Height = cmd_Observaciones.Height

    End Sub

    Private Sub OpenHairstyleCatalog(sender As Object, e As System.EventArgs) Handles Button3.Click
        Dim _frmCatalogoPeinado As New frmCatalogoPeinados
        _frmCatalogoPeinado.Show()
    End Sub

    Private Sub AnimateConsumoInfoPanel(sender As Object, e As System.EventArgs) Handles tmrMovInfoConsumo.Tick
        ' Sets the tick to 10 ms, then slides frInfoConsumos right by 500 until its Left reaches
        ' the form width.
        tmrMovInfoConsumo.Interval = 10
        If frInfoConsumos.Left >= Me.Width Then
            tmrMovInfoConsumo.Enabled = False
        Else
            frInfoConsumos.Left = frInfoConsumos.Left + 500
        End If

    End Sub

End Class
