' Drives the cash-desk form's buttons and timers for client consumptions, bonuses, budgets and the
' linked client, pet, debt and clinical-history windows, plus two blink animations and custom
' panel painting. The three consumption handlers open frmInfoConsumos over the region right of and
' below the separator frames. They pass it the client id, the detail grid and the payment box. On
' OK, the bonus handler adds one product line through Venta, while the other two clear the screen
' and redisplay the sale numbered by SalesGlobals.DefaultRate. Most handlers read shared state
' from SalesGlobals and convert txtnomCliente.Tag with CLng, which throws if the tag holds
' non-numeric text.
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form


#Region ""


    'SUB QUE SE USA PARA LOS BONOS
    Private Sub ApplyBonusFromConsumos(sender As System.Object, e As System.EventArgs) Handles cmdConsumoBonos.Click
        ' The dialog starts one pixel past both separators: with ChildPanel.Left 0,
        ' fr_SeparacionV.Left 200 and Width 4, X is 205, and the width on the next line is
        ' ChildPanel.Width minus 204, so it covers the panel's right-hand part.
        Dim ubicacion As New Point(Me.ChildPanel.Left + Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width + 1, Me.ChildPanel.Top + Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height + 1)
        Dim tamaño As New Size(Me.ChildPanel.Width - (Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width), Me.ChildPanel.Height - (Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height))
        ' The live detail grid and payment box are handed to the dialog together with the client
        ' id and name.
        Dim consumos As New frmInfoConsumos(ubicacion, tamaño, "", CLng(Me.txtnomCliente.Tag), Me.txtnomCliente.Text, "", Me.grid_Detalles, Me.CajaText_Pago)
        Dim resultadoDLG As DialogResult = consumos.ShowDialog

        ' Only an OK result touches the sale; any other result leaves the screen as it was.
        If resultadoDLG = DialogResult.OK Then

            ' CurrentSection is changed only while the bonus line is added and is put back below.
            Dim seccionAnterior As String = SalesGlobals.CurrentSection
            Dim prod As SalesGlobals.ProductLine = Nothing

            ' The bonus type decides which section is set before the item is looked up by the code
            ' returned in consumos.Valor; if neither branch matches, prod stays Nothing and no
            ' line is added.
            If consumos.TipoBono = "" Then
                SalesGlobals.CurrentSection = ""
                prod = CType(SalesGlobals.Sale.ObtenerItemXCodigo(SalesGlobals.Database, consumos.Valor, ""), SalesGlobals.ProductLine)
            ElseIf consumos.TipoBono = "" Then
                SalesGlobals.CurrentSection = ""
                prod = CType(SalesGlobals.Sale.ObtenerItemXCodigo(SalesGlobals.Database, consumos.Valor, ""), SalesGlobals.ProductLine)
            End If

            ' prod is Nothing when no branch matched or the lookup returned nothing, so Venta is
            ' only called with a real product line.
            If prod IsNot Nothing Then
                Me.Venta(prod)
            End If

            ' Restoring the saved section here means later lookups on the form are not affected by
            ' the bonus section.
            SalesGlobals.CurrentSection = seccionAnterior
        End If
    End Sub

    Private Sub ReloadSaleAfterConsumos(sender As System.Object, e As System.EventArgs) Handles cmdConsumoPackSpa.Click
        Dim ubicacion As New Point(Me.ChildPanel.Left + Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width + 1, Me.ChildPanel.Top + Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height + 1)
        Dim tamaño As New Size(Me.ChildPanel.Width - (Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width), Me.ChildPanel.Height - (Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height))
        Dim consumos As New frmInfoConsumos(ubicacion, tamaño, "", CLng(Me.txtnomCliente.Tag), Me.txtnomCliente.Text, "", Me.grid_Detalles, Me.CajaText_Pago)
        Dim resultadoDLG As DialogResult = consumos.ShowDialog

        If resultadoDLG = DialogResult.OK Then

            ' The sale number comes from DefaultRate, and the screen is cleared before
            ' MostrarVenta so the redisplay starts from empty controls.
            Dim numVenta As Long = SalesGlobals.DefaultRate

            LimpiarPantalla()
            MostrarVenta(numVenta)
        End If
    End Sub

    ''' <summary>
    ''' Same dialog and same reload-on-OK flow as the pack-spa handler; no single line is added
    ''' here.
    ''' </summary>
    Private Sub ReloadSaleAfterPayment(sender As System.Object, e As System.EventArgs) Handles cmdConsumoPackServ.Click
        Dim ubicacion As New Point(Me.ChildPanel.Left + Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width + 1, Me.ChildPanel.Top + Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height + 1)
        Dim tamaño As New Size(Me.ChildPanel.Width - (Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width), Me.ChildPanel.Height - (Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height))
        Dim consumos As New frmInfoConsumos(ubicacion, tamaño, "", CLng(Me.txtnomCliente.Tag), Me.txtnomCliente.Text, "", Me.grid_Detalles, Me.CajaText_Pago)

        Dim resultadoDLG As DialogResult = consumos.ShowDialog

        If resultadoDLG = DialogResult.OK Then

            Dim numVenta As Long = SalesGlobals.DefaultRate

            LimpiarPantalla()
            MostrarVenta(numVenta)
        End If
    End Sub


    ''' <summary>
    ''' Toggles the consumptions frame between two colours on each tick. Starting from a count of 0,
    ''' the ticks with counts 0 through 5 toggle six times, and the seventh tick sets the final
    ''' colour and stops the timer.
    ''' </summary>
    Private Sub BlinkInfoConsumos(sender As System.Object, e As System.EventArgs) Handles tmrParpadeoInfoConsumos.Tick

        If Me._blinkCount > 5 Then
            Me.frInfoConsumos.BackColor = Me._colorizer.ObtenercolorNieto
            Me.tmrParpadeoInfoConsumos.Enabled = False
        Else

            ' Any colour other than ObtenercolorNieto is switched to ObtenercolorNieto, so the
            ' frame always returns to that base colour.
            If Me.frInfoConsumos.BackColor = Me._colorizer.ObtenercolorNieto Then
                Me.frInfoConsumos.BackColor = Me._colorizer.ObtenerColor_Barras
            Else
                Me.frInfoConsumos.BackColor = Me._colorizer.ObtenercolorNieto
            End If

            Me._blinkCount += 1
        End If
    End Sub

    Private Sub ShowClientsWithDebt(sender As System.Object, e As System.EventArgs) Handles cmdClientesDeuda.Click
        Dim FrmClientesDeuda = ClientesConDeuda.frmClientesConDeuda.Instance(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode, CLng(Me.txtnomCliente.Tag))
        Call FrmClientesDeuda.ShowDialog()
    End Sub


    'PARA COLOREAR EL PANEL QUE SUJETA LoS TOUCHPANELS
    Private Sub MakePanelSeccionesTransparent(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles panelSecciones.Paint, fr_ItemsTactil.Paint, Panel1.Paint
        ' sender is Object, so BackColor and Name are resolved late-bound at run time; every panel
        ' listed in Handles is set transparent on each paint.
        sender.BackColor = Color.Transparent

        If sender.Name = "" Then
            Me.panelSecciones.BackColor = Color.Transparent
        End If
    End Sub

    'pintar el panel donde van los consumos y demás
    Private Sub PaintGradientBackground(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles ChildPanel.Paint
        'Las declaraciones de las variables anteriores son p(x,x) y los siguientes dos puntos determinan un cuadrado, son R(x,x)
        Dim pX As Integer = 15
        ' The brush runs vertically from (15,10) to (15,10+height), and the filled rectangle has
        ' the panel's full size offset by (15,10). For a 300-pixel-high panel the gradient spans y
        ' 10 to 310, fading from the panel's BackColor to white.
        Dim pY As Integer = 10
        Dim rX As Integer = sender.Width
        Dim rY As Integer = sender.Height

        Dim color1 As Color = Me.ChildPanel.BackColor
        Dim color2 As Color = Color.White

        Dim oGradient As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(pX, pY), New Point(pX, (pY + rY)), color1, color2)
        e.Graphics.FillRectangle(oGradient, pX, pY, rX, rY)
        ' The brush is disposed on each paint because a new one is created every time the panel
        ' repaints.
        oGradient.Dispose()

        pY += (rY + 20)
    End Sub

    Private Sub OpenClientesPrincipal(sender As System.Object, e As System.EventArgs) Handles cmdVerFichaCliente.Click
        ' While the closed-budget frame is visible, the client file is not opened and only a
        ' warning is shown.
        If Me.frModificandoCerrada.Visible = True Then
            MsgBox("El presupuesto está cerrado, no se pueden realizar cambios", MsgBoxStyle.Exclamation, "")
        Else

            Dim FichaCliente = Clientes.frm_Principal.Instance(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode, CLng(Me.txtnomCliente.Tag))
            Call FichaCliente.ShowDialog()
        End If

    End Sub

    Private Sub PrintBudget(sender As System.Object, e As System.EventArgs) Handles cmdGenPresupuesto.Click
        ' The current sale is marked paid and then cancelled, in that order, before the budget is
        ' printed.
        SalesGlobals.MarkAsPaid(SalesGlobals.DefaultRate)

        Call SalesGlobals.MarkAsCancelled(SalesGlobals.DefaultRate)

        'Creamos la impresión

        Dim ubicacion As New Point(CInt(Me.Width / 2 - 89), CInt(Me.Height / 2 - 108))

        ' The 178x216 box is centred on the form, since 89 and 108 are half its width and height;
        ' on a 1024x768 form it lands at (423, 276).
        Dim tamañoMensaje As New Size(178, 216)

        ' The secondary connection is opened before the print object is created and closed after
        ' the budget is printed and the screen is cleared.
        SalesGlobals.SecondaryConnection.Open()
        Dim impresion As New Ticket.ImprimirFactura(SalesGlobals.DbConnection, SalesGlobals.SecondaryConnection, ubicacion, tamañoMensaje, Me._colorizer, SalesGlobals.Resizer, SalesGlobals.BranchCode)
        impresion.CrearPresupuesto(SalesGlobals.DefaultRate)
        LimpiarPantalla()

        SalesGlobals.SecondaryConnection.Close()
    End Sub

    Private Sub OpenPetsOrTechnicalSheet(sender As System.Object, e As System.EventArgs) Handles cmdFichaTecnica.Click
        If Me.frModificandoCerrada.Visible = True Then
            MsgBox("El presupuesto está cerrado, no se pueden realizar cambios", MsgBoxStyle.Exclamation, "")
        Else
            ' The user role chooses the window: one branch opens the pets window modelessly, and
            ' the other opens the technical sheet for the employee stored in lbl_Empleado.Tag.
            If SalesGlobals.UserRole = "" Or SalesGlobals.UserRole = "" Or SalesGlobals.UserRole = "" Then
                Dim empleado As SalesGlobals.EmployeeEntry = CType(Me.lbl_Empleado.Tag, SalesGlobals.EmployeeEntry)
                Dim FrmMascotas = Mascotas.frm_Principal.Instance(SalesGlobals.DbConnection, _
                                                                  SalesGlobals.UserCode, _
                                                                  SalesGlobals.UserName, _
                                                                  SalesGlobals.Resizer, SalesGlobals.BranchCode, CLng(Me.txtnomCliente.Tag), 0)
                FrmMascotas.Show()
            Else
                ' lbl_Empleado.Tag must hold an EmployeeEntry; if it is Nothing, reading Code
                ' fails before the window opens.
                Dim empleadoFicha As SalesGlobals.EmployeeEntry = CType(Me.lbl_Empleado.Tag, SalesGlobals.EmployeeEntry)
                Dim FrmFichaTecnica = FichaTecnica.frmPrincipal.Instance(SalesGlobals.DbConnection, _
                                                                         SalesGlobals.UserCode, _
                                                                         SalesGlobals.UserName, _
                                                                         SalesGlobals.Resizer, SalesGlobals.BranchCode, CLng(Me.txtnomCliente.Tag), CLng(empleadoFicha.Code))
                FrmFichaTecnica.Show()
            End If
        End If
    End Sub

    Private Sub LoadSaleTotalIntoPayment()
        Dim empleado As SalesGlobals.EmployeeEntry = Nothing
        Dim codCliente As String = CStr(0)
        Dim total As Double = 0
        Dim fecha As DateTime = DateTime.Now

        SalesGlobals.Sale.ObtenerDatosCabecera(SalesGlobals.Database, SalesGlobals.DefaultRate, empleado, codCliente, fecha, total)
        ' FormatNumber uses TaxPercent as the number of decimals, a leading zero, a minus sign
        ' rather than parentheses, and digit grouping; with 2 decimals, 1234.5 shows as 1,234.50
        ' under an English culture.
        Me.CajaText_Pago.Text = FormatNumber(total, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.True)
    End Sub

    Private Sub ToggleLastSalePanel(sender As System.Object, e As System.EventArgs) Handles txtnomCliente.TextChanged
        ' Any edit to the client name hides the last-sale panel.
        Me.fr_UltimaVenta.Visible = False
    End Sub

    Private Sub BlinkFinishSaleButton(ByVal sender As Object, ByVal e As EventArgs) Handles tmrParpadeoTerminarVenta.Tick
        ' Each tick swaps the finish button between the exit button's colour and the accent
        ' colour, and the client finish button copies the result so both blink together.
        If Me.cmdTerminarVenta.BackColor = Me.cmd_Salir.BackColor Then
            Me.cmdTerminarVenta.BackColor = SalesGlobals.AccentColor
        Else
            Me.cmdTerminarVenta.BackColor = Me.cmd_Salir.BackColor
        End If

        Me.cmdTerminarVentaCliente.BackColor = Me.cmdTerminarVenta.BackColor
    End Sub

    Private Sub UpdateFinishSaleTimer(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTerminarVenta.VisibleChanged, cmdTerminarVentaCliente.VisibleChanged
        ' Both finish buttons share one timer, so whichever VisibleChanged event fires last
        ' decides whether blinking runs.
        If sender.Visible = True Then
            'Aqui arrancará el timer
            Me.tmrParpadeoTerminarVenta.Enabled = True
        Else
            Me.tmrParpadeoTerminarVenta.Enabled = False
        End If
    End Sub

    Private Sub OpenClinicalHistory(sender As System.Object, e As System.EventArgs) Handles cmdHistorialClinico.Click
        Dim formulario = HistorialClinico.frmPrincipal.Instance(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, _
                                                                SalesGlobals.Resizer, SalesGlobals.BranchCode, CLng(Me.txtnomCliente.Tag))
        ' Shown modally, so the cash desk waits until the clinical history window closes.
        formulario.ShowDialog()
    End Sub


#End Region

End Class
