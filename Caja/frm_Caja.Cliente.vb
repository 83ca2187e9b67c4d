' Loads a customer into the till form and manages the panels that depend on that customer: name,
' deposit money, discount label, pack consumption buttons, debt panel and the editable observation
' list. LoadCustomer drives the flow. It reads one customer row, wraps it in a
' SalesGlobals.CommissionEntry kept in frCliente.Tag, and then calls DineroDeposito,
' MostrarPanelPacks and MostrarDescuentoFichaCliente. The observation editor depends on state left
' by LoadCustomer: txtnomCliente.Tag holds the customer code that SaveObservation converts back
' with CLng. Editing swaps frCliente for frModObsCaja, and both cancel and save swap them back.
Imports System.Data.OleDb
Imports System.Math
Imports Utilidades
Imports Clientes.CtlClientes
Imports Empleados.ClsEmpleados
Imports Utilidades.ClsEmpleados
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
#End Region

#Region "Procedimientos MDI"
    ''' <summary>
    ''' Fills the customer side of the till from one database row; if the query returns no row,
    ''' nothing on the form changes.
    ''' </summary>
    Private Sub LoadCustomer(codCliente As Long)
        Dim lector1 As OleDbDataReader


        lector1 = SalesGlobals.Database.ConsultaBD(consFichaClientes & codCliente)
        If lector1.Read Then
            ' Bonuses and discount percentage may be DBNull and fall back to 0, while city, name,
            ' surnames, neighbourhood and e-invoice flag are converted directly, so a null in
            ' those columns makes the conversion throw.
            Dim fichaCliente As New SalesGlobals.CommissionEntry(SalesGlobals.DbConnection, SalesGlobals.Database, CLng(lector1(col_ciudad)), CStr(lector1(col_Nombre)), CStr(lector1(col_Apellidos)), CStr(lector1(col_Barrio)), CBool(lector1(col_DatosFactElec)), _
                                                    CDbl(IIf(IsDBNull(lector1(col_bonificaciones)), 0, lector1(col_bonificaciones))), _
                                                    CDbl(IIf(IsDBNull(lector1(col_PorcDescuento)), 0, lector1(col_PorcDescuento))))
            txtnomCliente.Text = lector1(col_Nombre) & " " & lector1(col_Apellidos)
            ' The code is kept in the tag because SaveObservation later reads it back with CLng as
            ' the customer to update.
            txtnomCliente.Tag = codCliente
            'Dinero depósito
            DineroDeposito(fichaCliente)

            cmd_Observaciones.Text = lblObserva & txtnomCliente.Text
            ' Keeps the button caption short: a 30-character name shows only its first 27
            ' characters after the label prefix.
            If txtnomCliente.Text.Length > 27 Then
                cmd_Observaciones.Text = lblObserva & txtnomCliente.Text.Substring(0, 27)
            End If
            SalesGlobals.FillAgendaGrid(SalesGlobals.DbConnection, codCliente, lb_Observaciones, SalesGlobals.Comment)
            lb_Observaciones.ClearSelection()

            'Carga del grid de consumo
            gridConsumo.DataSource = fichaCliente.RawValue

            gridConsumo.ClearSelection()

            'Mostrar los paneles de los consumos  de packs
            MostrarPanelPacks(codCliente)

            'Mostrar la etiqueta del descuento
            MostrarDescuentoFichaCliente(fichaCliente.Discount)

            ' frDeuda is hidden first so a previous customer's debt does not stay on screen when
            ' TieneDeuda returns False; when it returns True, the amount comes back through
            ' cantDeudaCliente.
            Dim cantDeudaCliente As Double = 0
            frDeuda.Visible = False
            If SalesGlobals.Sale.TieneDeuda(SalesGlobals.Database, codCliente, cantDeudaCliente) Then
                ShowDebtPanel(cantDeudaCliente)
            End If
            ' The customer goes onto the header of the sale on screen only while its number
            ' equals EvroRia.
            If (SalesGlobals.DefaultRate = EvroRia) = True Then
                SalesGlobals.Sale.AsignarClienteCabeceraFactura(SalesGlobals.Database, SalesGlobals.DefaultRate, fichaCliente.RecordId)
            End If
            ' The whole customer entry is stored in the panel tag so other handlers can reach it
            ' without querying again.
            frCliente.Tag = fichaCliente
            frCliente.Visible = True
            cmdFichaTecnica.Visible = SalesGlobals.IsTaxDocument(SalesGlobals.UserRole)
            ' This test must run before cmdTerminarVenta is hidden below, because its current
            ' visibility decides whether the customer-specific finish button appears.
            If cmdTerminarVenta.Visible Then
                cmdTerminarVentaCliente.Visible = True
                ' The budget button appears only when the result of UserRole.Contains(stBono)
                ' equals EsSalon.
                If SalesGlobals.UserRole.Contains(stBono) = EsSalon Then
                    cmdGenPresupuesto.Visible = True
                End If

            End If

            cmdTerminarVenta.Visible = False

            'Comprobar los permisos para ver la ficha Cliente
            OnShowNotesClick(Nothing, EventArgsHolder.LastEventArgs)
            ' Shown after the permission handler runs, so the notes view is refreshed before the
            ' button to open the customer record appears.
            cmdVerFichaCliente.Visible = True

            txtnomCliente.Focus()
        End If
        ' The reader is closed whether or not a row was read.
        lector1.Close()

    End Sub

    ''' <summary>
    ''' The panel is hidden first, so a zero or negative discount leaves it hidden; decimals come
    ''' from SalesGlobals.TaxPercent, so 10 with TaxPercent 2 shows as 10.00 in the current locale,
    ''' followed by lblDesc.
    ''' </summary>
    Public Sub MostrarDescuentoFichaCliente(ByVal descuento As Double)

        frDescuento.Visible = False

        If descuento > 0 Then
            lblDescuento.Text = FormatNumber(descuento, SalesGlobals.TaxPercent, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & lblDesc
            frDescuento.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Each active pack adds its own bit (bonos 1, services 2, spa 4), so the sum from 1 to 7 names
    ''' exactly one combination, and the Select lays out only those buttons across the panel width.
    ''' </summary>
    Public Sub MostrarPanelPacks(ByVal codCliente As Long)
        'Inicializar los Panel de consumo , pasar los panel a los botones
        cmdConsumoBonos.Visible = False
        cmdConsumoPackServ.Visible = False
        cmdConsumoPackSpa.Visible = False
        ' The consumption panel is set visible even when no pack is active.
        frInfoConsumos.Visible = True

        'Combinamos los packs activos para redistribuir el ancho de los botones
        Dim cantPanelpack As Integer = 0

        'Miramos si tiene activo el Pack Bonos
        If SalesGlobals.CheckAuditEntry(codCliente) Then
            cantPanelpack += 1

        End If

        'Miramos si tiene activo el Pack servicios
        If SalesGlobals.HasRecordById(codCliente) Then
            cantPanelpack += 2
        End If

        ' Miramos si tiene activo el Pack spa
        If SalesGlobals.IsRecordEligible(codCliente) Then
            cantPanelpack += 4
        End If

        If cantPanelpack > 0 Then
            ' The panel is placed over the deposit-money frame and given that frame's size.
            frInfoConsumos.Location = frDindep.Location
            frInfoConsumos.Size = frDindep.Size
            frInfoConsumos.Visible = True

            Select Case cantPanelpack
                Case 1
                    cmdConsumoBonos.Left = 1
                    cmdConsumoBonos.Width = frInfoConsumos.Width - 2
                    cmdConsumoBonos.Visible = True

                Case 2
                    cmdConsumoPackServ.Left = 1
                    cmdConsumoPackServ.Width = frInfoConsumos.Width - 2
                    cmdConsumoPackServ.Visible = True

                Case 3

                    'Pack Bonos
                    cmdConsumoBonos.Left = 1
                    ' Width is an Integer, so the Double quotient is rounded on assignment: with a
                    ' panel 202 wide each of the two buttons gets 100.
                    cmdConsumoBonos.Width = (frInfoConsumos.Width - 2) / 2
                    cmdConsumoBonos.Visible = True


                    'Pack servicio
                    cmdConsumoPackServ.Left = cmdConsumoBonos.Width
                    cmdConsumoPackServ.Width = cmdConsumoBonos.Width
                    cmdConsumoPackServ.Visible = True

                Case 4
                    cmdConsumoPackSpa.Left = 1
                    cmdConsumoPackSpa.Width = frInfoConsumos.Width - 2
                    cmdConsumoPackSpa.Visible = True

                Case 5

                    'Pack Bonos
                    cmdConsumoBonos.Left = 1
                    cmdConsumoBonos.Width = (frInfoConsumos.Width - 2) / 2
                    cmdConsumoBonos.Visible = True


                    'Pack SPA
                    cmdConsumoPackSpa.Left = cmdConsumoBonos.Width
                    cmdConsumoPackSpa.Width = cmdConsumoBonos.Width
                    cmdConsumoPackSpa.Visible = True

                Case 6

                    'Pack servicio
                    cmdConsumoPackServ.Left = 1
                    cmdConsumoPackServ.Width = (frInfoConsumos.Width - 2) / 2
                    cmdConsumoPackServ.Visible = True


                    'Pack SPA
                    cmdConsumoPackSpa.Left = cmdConsumoPackServ.Width
                    cmdConsumoPackSpa.Width = cmdConsumoPackServ.Width
                    cmdConsumoPackSpa.Visible = True

                Case 7
                    'Para cuando los tres packs estan dados de alta

                    'Pack bono
                    cmdConsumoBonos.Left = 1
                    ' With a panel 302 wide each button is 100 wide; bonos starts at 1, services
                    ' at 100 and spa at 200.
                    cmdConsumoBonos.Width = (frInfoConsumos.Width - 2) / 3
                    cmdConsumoBonos.Visible = True


                    'Pack servicio
                    cmdConsumoPackServ.Left = cmdConsumoBonos.Width
                    cmdConsumoPackServ.Width = cmdConsumoBonos.Width
                    cmdConsumoPackServ.Visible = True

                    'Pack SPA
                    cmdConsumoPackSpa.Left = cmdConsumoPackServ.Left + cmdConsumoPackServ.Width
                    cmdConsumoPackSpa.Width = cmdConsumoPackServ.Width
                    cmdConsumoPackSpa.Visible = True


            End Select

            ' The movement timer is started only when the deposit frame is showing, because the
            ' consumption panel now sits in the same place.
            If frDindep.Visible Then
                tmrMovInfoConsumo.Interval = 15
                tmrMovInfoConsumo.Enabled = True
            End If

            ' The blink counter is reset before the blink timer is enabled, so each customer load
            ' starts a fresh blink sequence.
            _blinkCount = 0
            tmrParpadeoInfoConsumos.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Does nothing when SalesGlobals.IsLicensed is False, leaving frDindep as it was; otherwise
    ''' the argument must be a CommissionEntry or the CType throws.
    ''' </summary>
    Public Sub DineroDeposito(cliente As Object)
        If SalesGlobals.IsLicensed Then
            Dim fichaCliente As SalesGlobals.CommissionEntry = CType(cliente, SalesGlobals.CommissionEntry)

            ' Only an active entry shows its amount; an inactive one hides the frame.
            If fichaCliente.IsActive Then
                txtValDinDep.Text = fichaCliente.Amount
                frDindep.Visible = True
            Else
                frDindep.Visible = False
            End If
        End If
    End Sub

#End Region

#Region "Modificar observaciones"
    Private Sub EditObservation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarObservacion.Click
        ' Editing is refused while the closed-modification frame is visible.
        If frModificandoCerrada.Visible Then
            MsgBox(txt20, MsgBoxStyle.Information, lblAviso)
            Exit Sub
        End If

        'Guardamos en el tag de la caja de Observaciones, el id del cliente para saber cual se ha modificado
        Dim id_Cliente As String = lb_Observaciones.CurrentRow.Cells(col_id_cliente).Value.ToString
        Dim id_Observacion As String = lb_Observaciones.CurrentRow.Cells(col_id_observacion).Value.ToString
        Dim txtObservacion As String = lb_Observaciones.CurrentRow.Cells(col_Observacion).Value.ToString

        ' Opens the editor only when the selected row is not RowHolder.CurrentRow and it has a
        ' customer id.
        If (lb_Observaciones.CurrentRow Is RowHolder.CurrentRow) = False Then
            If id_Cliente.Length > 0 Then
                ' Customer id, observation id and text are packed into one tag joined by
                ' Separador; txtobs is later passed whole to ModificarObservacion, so its text and
                ' tag travel together.
                txtobs.Tag = id_Cliente & Separador & id_Observacion & Separador & txtObservacion
                frModObsCaja.Location = frDindep.Location
                frModObsCaja.BackColor = _colorizer.ObtenerColor_Foco
                frModObs.BackColor = _colorizer.ObtenerColor_Foco
                frModObsCaja.Visible = True
                frModObs.Visible = True
                ' The customer panel is hidden while the editor occupies its place, and
                ' CancelObservationEdit or SaveObservation shows it again.
                frCliente.Visible = False
                cmdFichaTecnica.Visible = False
                txtobs.Text = txtObservacion
            End If
        End If

    End Sub
    Private Sub CancelObservationEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelarMod.Click
        frModObsCaja.Visible = False
        frCliente.Visible = True
        ' Visibility is recomputed from the user role, as in LoadCustomer, rather than simply
        ' restored to its previous state.
        cmdFichaTecnica.Visible = SalesGlobals.IsTaxDocument(SalesGlobals.UserRole)

    End Sub

    Private Sub SaveObservation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptarMod.Click
        ' The customer code comes from txtnomCliente.Tag, which LoadCustomer sets; without a
        ' loaded customer the tag is Nothing and CLng gives 0.
        SalesGlobals.ModificarObservacion(SalesGlobals.Database, txtobs, CLng(txtnomCliente.Tag), txtnomCliente.Text)
        frModObsCaja.Visible = False
        frCliente.Visible = True
        cmdFichaTecnica.Visible = SalesGlobals.IsTaxDocument(SalesGlobals.UserRole)

        ' The observation grid is reloaded after saving so it shows the changed text, this time
        ' with _currentCode instead of SalesGlobals.Comment.
        SalesGlobals.FillAgendaGrid(SalesGlobals.DbConnection, CLng(txtnomCliente.Tag), lb_Observaciones, _currentCode)

    End Sub
#End Region
End Class
