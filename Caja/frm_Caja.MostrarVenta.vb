' Runs the cash-register screen's sale lifecycle: it clears the screen, starts a new sale, loads a
' stored sale (open or already closed) into the detail grid, and shows the top-sales reports.
' Picking an active sale runs MostrarUltimaVenta, then LimpiarPantalla, then MostrarVenta; a new
' sale runs the same first two steps and then the employee picker. SalesGlobals.DefaultRate
' carries the number of the sale on screen (0 after clearing), and MostrarVenta sends it to every
' sale query. While frModificandoCerrada is visible, a closed sale is being edited, and selecting
' a sale, starting one or opening a top report is refused. Grid row events keep the action buttons
' in step with whether the sale has lines.
Imports Utilidades
Imports Clientes
Imports Mascotas
Imports Empleados
Imports GoogleSearchAPI
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    Private Sub SelectActiveSale(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_VentasActivas.Click

        If frModificandoCerrada.Visible Then
            MsgBox("Ya se està modificando una venta cerrada", MsgBoxStyle.Exclamation, msgTitulo)
            Exit Sub
        End If

        ' borde is half the gap between outer and client width, used as the frame thickness; for
        ' example 816 and 800 give 8. The dialog is placed over the area right of fr_SeparacionV
        ' and below fr_SeparacionH1.
        Dim borde As Integer = CInt((Me.Width - Me.ClientSize.Width) / 2)
        Dim posicionTablaAcciones As New Point(borde + ChildPanel.Left + fr_SeparacionV.Left + fr_SeparacionV.Width, borde + ChildPanel.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + 3)
        Dim sizeTablaAcciones As New Size(ChildPanel.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width), ChildPanel.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height) - 6)
        Dim ventasActivas As New frmVentasActivas(posicionTablaAcciones, sizeTablaAcciones)

        ' The screen is replaced only on OK, and Valor is then taken as the sale number to load.
        ' Focus goes back to the customer name box in both cases.
        Dim result = ventasActivas.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            SalesGlobals.MostrarUltimaVenta()
            LimpiarPantalla()
            MostrarVenta(ventasActivas.Valor)
        End If

        txtnomCliente.Focus()

    End Sub

    Private Sub StartNewSale(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevaVenta.Click
        If frModificandoCerrada.Visible Then
            MsgBox("Ya se està modificando una venta cerrada", MsgBoxStyle.Exclamation, msgTitulo)
            Exit Sub
        End If

        SalesGlobals.MostrarUltimaVenta()
        LimpiarPantalla()
        ShowEmployeePicker()

    End Sub

    ''' <summary>
    ''' Rows are removed one at a time, so RowsRemoved fires for each one and
    ''' UpdateButtonsOnRowsRemoved hides the action buttons once the grid is empty.
    ''' </summary>
    Public Sub LimpiarPantalla()

        Do While (grid_Detalles.Rows.Count <> 0)
            grid_Detalles.Rows.RemoveAt(0)
        Loop

        ' FormatNumber takes SalesGlobals.TaxPercent as its number of decimal places. Tag holds
        ' the raw total and Text holds the formatted one.
        CajaText_Pago.Text = FormatNumber(0, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.True)
        CajaText_Pago.Tag = 0
        txtnomCliente.Text = ""
        frCliente.Tag = ObjectHolder.StoredObject
        txtnomCliente.Tag = -1
        cmdVerFichaCliente.Visible = False
        frCliente.Visible = False
        cmdFichaTecnica.Visible = False
        frDindep.Visible = False
        frInfoConsumos.Visible = False
        frDescuento.Visible = False
        ' DefaultRate 0 means no sale is loaded. MostrarVenta later sets it to the sale number and
        ' sets MinimumAmount to 0.
        SalesGlobals.DefaultRate = 0
        SalesGlobals.MinimumAmount = 1
        ct_buscar_n.Text = ""
        ct_buscar_c.Text = ""

        ' Calls the category handler directly, as if cmdServicios had been clicked, so the catalog
        ' returns to services.
        Me.OnCategoryButtonClick(cmdServicios, EventArgsHolder.LastEventArgs)

        cmdTerminarVenta.Visible = False
        cmdDescuentoXImporte.Visible = False
        cmdDescuentoXPorcentaje.Visible = False
        dtpFechaVenta.Value = Date.Now
        cmd_Borrar.Visible = False
        ' Hiding this frame and stopping its timer releases the closed-sale lock that the click
        ' handlers check.
        frModificandoCerrada.Visible = False
        frAbonoVenta.Visible = False
        tmrModificarVenta.Enabled = False
        frInfoDinDep.Visible = False
        frTerminarIngresoDeposito.Visible = False

        If SalesGlobals.ViewerEnabled Then
            SalesGlobals.Viewer.MostrarTexto(SalesGlobals.ViewerTitle, "Cuenta Corriente")
        End If

    End Sub

    ''' <summary>
    ''' Numbers of 0 or below leave the screen untouched.
    ''' </summary>
    Public Sub MostrarVenta(ByVal numVentaMostrar As Long)
        If numVentaMostrar > 0 Then

            SalesGlobals.DefaultRate = numVentaMostrar
            SalesGlobals.MinimumAmount = 0
            Dim codCliente As String = "0"
            Dim empleado As SalesGlobals.EmployeeEntry = Nothing
            Dim fechaVentaNueva As DateTime = DateTime.Now
            Dim totalpago As Double = 0
            ' Header values come back through the arguments. The local defaults apply only if the
            ' call leaves them unchanged.
            SalesGlobals.Sale.ObtenerDatosCabecera(SalesGlobals.Database, SalesGlobals.DefaultRate, empleado, codCliente, fechaVentaNueva, totalpago)

            SalesGlobals.Sale.ObtenerDatosDetalle(SalesGlobals.Database, SalesGlobals.DefaultRate, Me.grid_Detalles)

            ' Selecting the last row leaves the most recent line highlighted.
            If grid_Detalles.Rows.Count > 0 Then
                grid_Detalles.Rows(grid_Detalles.Rows.Count - 1).Selected = True
            End If
            CajaText_Pago.Tag = totalpago
            CajaText_Pago.Text = FormatNumber(totalpago, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.True)
            TratarEmpleado(empleado)
            LoadCustomer(codCliente)

            SalesGlobals.cargarPanelPagoCtaCte(SalesGlobals.DefaultRate)
            ' This date is overwritten below when the sale is already closed.
            dtpFechaVenta.Value = fechaVentaNueva

            ' Assigning Nothing to a Long gives 0 before VentaYaCerrada runs.
            Dim numFacturaCerrada As Long = Nothing

            ' For a closed sale, the banner is placed just below cmdTarjetaRegalo, the delete
            ' button is shown, and the date, number and payment form of the closed invoice are
            ' displayed.
            If SalesGlobals.Sale.VentaYaCerrada(SalesGlobals.Database, SalesGlobals.DefaultRate, numFacturaCerrada) Then
                frModificandoCerrada.Top = cmdTarjetaRegalo.Top + cmdTarjetaRegalo.Height + 2
                frModificandoCerrada.Left = cmdTarjetaRegalo.Left
                frModificandoCerrada.Visible = True
                Mover(frModificandoCerrada)
                tmrModificarVenta.Enabled = True

                Dim formaPago As Long = Nothing
                dtpFechaVenta.Value = SalesGlobals.Sale.obtenerFechaVentaYaCerrada_ConFormaPago(SalesGlobals.Database, SalesGlobals.DefaultRate, numFacturaCerrada, formaPago)

                cmd_Borrar.Visible = True
                txtNumeroMod.Text = numFacturaCerrada
                txtFechaMod.Text = CStr(dtpFechaVenta.Value)

                ' The payment form name is looked up only when formaPago exceeds SIN_DEPENDENCIA.
                ' Otherwise txtFPagoMod keeps its earlier text.
                If formaPago > SalesGlobals.SIN_DEPENDENCIA Then
                    txtFPagoMod.Text = SalesGlobals.GetFieldByCode(SalesGlobals.Database, CStr(formaPago))
                End If
            Else
                frModificandoCerrada.Visible = False
                cmd_Borrar.Visible = False
            End If
            frDindep.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The customer-only buttons appear only while frCliente is visible. The budget button also
    ''' needs UserRole to contain the exact substring "Caja, ", trailing comma and space included.
    ''' </summary>
    Private Sub UpdateButtonsOnRowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles grid_Detalles.RowsAdded
        If frCliente.Visible Then
            cmdTerminarVentaCliente.Visible = True
            If SalesGlobals.UserRole.Contains("Caja, ") = True Then
                cmdGenPresupuesto.Visible = True
            End If
            cmdTerminarVenta.Visible = True
        Else
            cmdTerminarVentaCliente.Visible = False
            cmdGenPresupuesto.Visible = False
            cmdTerminarVenta.Visible = True
        End If
        cmdDescuentoXImporte.Visible = True
        cmdDescuentoXPorcentaje.Visible = True
        cmd_Borrar.Visible = True
        frDindep.Visible = False
    End Sub

    Private Sub UpdateButtonsOnRowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grid_Detalles.RowsRemoved
        ' This parses as (Count > 0) = 0. With 3 rows, True (-1) = 0 is False; with 0 rows, False
        ' (0) = 0 is True. So the buttons hide only when the grid is empty.
        If grid_Detalles.Rows.Count > 0 = 0 Then
            cmdTerminarVentaCliente.Visible = False
            cmdGenPresupuesto.Visible = False
            cmdTerminarVenta.Visible = False
            cmdDescuentoXImporte.Visible = False
            cmdDescuentoXPorcentaje.Visible = False
            cmd_Borrar.Visible = False
        End If
    End Sub

    Private Sub UpdateDatePanelColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaVenta.ValueChanged
        ' Any sale date other than today switches the panel to AccentColor as a visual warning.
        If dtpFechaVenta.Value.Date <> DateTime.Now.Date Then
            Panel2.BackColor = SalesGlobals.AccentColor
        Else
            Panel2.BackColor = SalesGlobals.HighlightColor
        End If

    End Sub

    Private Sub OpenCashDrawer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cajetin.Click
        SalesGlobals.Sale.AbrirCajetin(SalesGlobals.Database, SalesGlobals.DbConnection)
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons and branches on the sender's Name. Only the from-date is
    ''' reset, to two years back; the to-date keeps its value.
    ''' </summary>
    Private Sub ShowTopSales(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_TopServicios.Click, _
                                                                                                  cmd_TopProductos.Click, _
                                                                                                  cmd_TopPacks.Click, _
                                                                                                  cmd_TopClientes.Click

        If frModificandoCerrada.Visible Then
            MsgBox("Ya se està modificando una venta cerrada", MsgBoxStyle.Exclamation, msgTitulo)
            Exit Sub
        End If

        Dim boton As Button = CType(sender, Button)
        dtpdesdeTop.Value = DateTime.Now.AddYears(-2)
        lblTopInfoServ.Visible = False
        lblTopInfoProductos.Visible = False
        lblTopInfoPacks.Visible = False
        lblTopInfoClientes.Visible = False
        ' All four info labels share one location, so whichever one is made visible shows in the
        ' same spot.
        lblTopInfoProductos.Location = lblTopInfoServ.Location
        lblTopInfoPacks.Location = lblTopInfoServ.Location
        lblTopInfoClientes.Location = lblTopInfoServ.Location
        ' The panel starts at the bottom edge of ChildPanel and tmrTop slides it up. frTop.Tag
        ' records which report is showing.
        frTop.Top = ChildPanel.Height
        frTop.Left = frCliente.Left
        cmd_Ayuda.Visible = True
        cmd_Salir.Visible = True
        frTop.Visible = True

        Select Case boton.Name
            Case cmd_TopServicios.Name
                SalesGlobals.LoadReportByPeriod(SalesGlobals.DbConnection, SalesGlobals.CAJA_TOP_SERV, Me.dtpdesdeTop.Value, dtphastaTop.Value, gridTops)

                frTop.Tag = CAJA_TOP_SERV

                lblTopInfoServ.Visible = True

            Case cmd_TopProductos.Name
                SalesGlobals.LoadReportByPeriod(SalesGlobals.DbConnection, SalesGlobals.CAJA_TOP_PRODUCTOS, Me.dtpdesdeTop.Value, dtphastaTop.Value, gridTops)

                frTop.Tag = CAJA_TOP_PRODUCTOS

                lblTopInfoProductos.Visible = True

            Case cmd_TopPacks.Name
                SalesGlobals.LoadReportByPeriod(SalesGlobals.DbConnection, SalesGlobals.CAJA_TOP_PACKS, Me.dtpdesdeTop.Value, dtphastaTop.Value, gridTops)

                frTop.Tag = CAJA_TOP_PACKS

                lblTopInfoPacks.Visible = True

            Case cmd_TopClientes.Name
                SalesGlobals.LoadReportByPeriod(SalesGlobals.DbConnection, SalesGlobals.CAJA_TOP_CLI, Me.dtpdesdeTop.Value, dtphastaTop.Value, gridTops)

                frTop.Tag = CAJA_TOP_CLI

                lblTopInfoClientes.Visible = True
        End Select

        tmrTop.Enabled = True

    End Sub

    Private Sub SlideTopPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTop.Tick
        ' This parses as (frTop.Top > frCliente.Top) = False, which stops once the panel reaches
        ' or passes frCliente.Top and snaps it there exactly. With frCliente.Top 40 and frTop.Top
        ' 50, one tick moves it to 35 and the next tick sets it to 40.
        If frTop.Top > frCliente.Top = False Then
            tmrTop.Enabled = False
            frTop.Top = frCliente.Top
        Else
            frTop.Top = frTop.Top - 15
        End If
    End Sub

End Class
