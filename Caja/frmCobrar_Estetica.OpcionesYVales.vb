' Handles the option and voucher controls of the checkout form. Two checkboxes save per-user
' ticket-printing and drawer-opening preferences to the database and to SalesGlobals. The invoice
' checkbox asks for a customer and shows the sale observations frame. The voucher panel takes a
' voucher number and checks it with AplicaVale. A voucher that covers the whole total finishes the
' sale at once, and one that fails shows why. The fields _customer, _appliedVoucher and
' _handOutVoucher are set here and kept on the form.
Imports App

Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

#Region " Variables Globales "

#End Region

#Region " Controles "

#End Region

#Region " Eventos Formulario "

    Private Sub SaveTicketPrintSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImprimirTicket.CheckedChanged
        ' The in-memory flag is updated first, then two GrabacionBD statements run in this order:
        ' one closed with QQ, then one carrying the yes/no value between SQLsiguiente and
        ' SQLfecha.
        Dim SNTicket As String = IIf(chkImprimirTicket.Checked, mdlGeneral.SI, mdlGeneral.NO)
        SalesGlobals.AutoPrintTicket = chkImprimirTicket.Checked
        SalesGlobals.Database.GrabacionBD(an.Correo_ModoImpresionTicket & SalesGlobals.UserCode & SalesGlobals.UserName & QQ)
        SalesGlobals.Database.GrabacionBD(AutoPrint_Ticket & SalesGlobals.UserCode & SalesGlobals.UserName & SQLsiguiente & SNTicket & SQLfecha)
    End Sub

    Private Sub SaveBoxPrintSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Cajetin.CheckedChanged
        ' Same two-statement save as the ticket setting, but for opening the cash drawer.
        Dim SNCajetin As String = IIf(chk_Cajetin.Checked, mdlGeneral.SI, mdlGeneral.NO)
        SalesGlobals.AutoOpenDrawer = chk_Cajetin.Checked

        SalesGlobals.Database.GrabacionBD(AutoAbrirCajetin & SalesGlobals.UserCode & SalesGlobals.UserName & QQ)
        SalesGlobals.Database.GrabacionBD(AutoOpen_Drawer & SalesGlobals.UserCode & SalesGlobals.UserName & SQLsiguiente & SNCajetin & SQLfecha)
    End Sub

    Private Sub UpdateObservationsVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFactura.CheckedChanged
        ' SelectInvoiceClient can untick the box when the dialog is cancelled, which fires this
        ' handler again. chkFactura is read afresh below, so the observations frame stays hidden
        ' after a cancel.
        If sender.Checked = True Then
            SelectInvoiceClient(sender)
        End If

        If chkFactura.Checked Then
            frObservacionesVenta.Visible = True
        Else
            frObservacionesVenta.Visible = False
        End If
    End Sub

    Private Sub SelectInvoiceClient(ByVal sender As Object)
        'preguntar que cliente es y grabarlo
        If _customer Is Nothing Then
            Dim Posicion As New System.Drawing.Point(Left + fr_SeparacionV.Left + fr_SeparacionV.Width, Top + fr_SeparacionH1.Height)
            Dim tamaño As New System.Drawing.Size(Me.Width - Posicion.X, Me.Height - fr_SeparacionH1.Height)
            Dim selector = New frmSelClienteFactura(Posicion, tamaño, _employee)
            If selector.ShowDialog = Windows.Forms.DialogResult.OK Then
                _customer = selector._selectedClient
            Else
                ' Unticking on cancel means the label code below is only reached when _customer
                ' has been set.
                sender.Checked = False
            End If
            selector.Dispose()
        End If

        If sender.Checked = True Then
            ' The label shows the checkbox caption, then the customer code and description.
            lblNomCliente.Text = sender.Text & " " & _customer.Code & " " & _customer.Description
            lblNomCliente.Visible = True
        End If
    End Sub

    Private Sub UpdateObservationsCounter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObsVenta.TextChanged
        ' Shows how many of 500 characters are left. For example, 120 typed characters show 380.
        ' The integer goes into Text through implicit conversion.
        lblCaracteresObsVenta.Text = 500 - txtObsVenta.Text.Length
    End Sub

    Private Sub PaintGradientBar(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_SeparacionV2.Paint
        ' The gradient starts 15 pixels down and is as tall as the control, so its bottom 15
        ' pixels fall outside the painted area.
        Dim vertical As Integer = 15
        Dim horizonal As Integer = 0
        Dim width As Integer = sender.Width
        Dim altoVBarra As Integer = sender.Height

        Dim cBarras As Color = _colorizer.ObtenerColor_Barras
        Dim cFin As Color = Color.White

        'Pintar horizontas
        Dim Brush As New Drawing2D.LinearGradientBrush(New Point(horizonal, vertical), New Point(horizonal, vertical + altoVBarra), cBarras, cFin)
        e.Graphics.FillRectangle(Brush, horizonal, vertical, width, altoVBarra)
        Brush.Dispose()
        vertical += altoVBarra + 3
    End Sub

    Private Sub PaintLabelColors(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label1.Paint, Label3.Paint, Label2.Paint, Label7.Paint
        ' These four labels are forced to a transparent background and black text on every paint.
        sender.BackColor = System.Drawing.Color.Transparent
        sender.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub ToggleFinishButtonColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrParpadeoTerminarVenta.Tick
        ' Each tick switches between the accent colour and the exit button's colour, which makes
        ' the finish button blink.
        If cmdTerminarVenta.BackColor = cmdSalirCobrar.BackColor Then
            cmdTerminarVenta.BackColor = SalesGlobals.AccentColor
        Else
            cmdTerminarVenta.BackColor = cmdSalirCobrar.BackColor
        End If
    End Sub

#End Region

#Region "controles funcionales"

    Private Sub SetBlinkTimerState(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTerminarVenta.VisibleChanged
        ' The blink timer only runs while the finish button is visible.
        If sender.Visible = True Then
            tmrParpadeoTerminarVenta.Enabled = True
        Else
            tmrParpadeoTerminarVenta.Enabled = False
        End If
    End Sub

    Private Sub InitializeSale(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntregarVale.Click
        'option="descuento por vale"
        _handOutVoucher = True
        lblNomFPago.Tag = Vale_Descuento
        ConfirmSale(cmdTerminarVenta, Nothing)
    End Sub

    Private Sub ShowVoucherPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdapliVale.Click
        'ponerlo en estado de poner numero de vale
        cmdTerminarVenta.Enabled = False
        cmdDeuda.Enabled = False
        cmdSalirCobrar.Enabled = False

        frPideVale.Location = fr_SeparacionV2.Location
        frPideVale.Visible = True
        txtnumVale.Focus()
    End Sub

    Private Sub HighlightTextBoxOnEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumVale.GotFocus
        ' The text box is remembered as the focused one, tinted, and its contents selected so
        ' typing replaces them.
        _focusedTextBox = sender
        _focusedTextBox.BackColor = _colorizer.ObtenerColor_Foco
        _focusedTextBox.SelectAll()
    End Sub

    Private Sub ShowDeliveryInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelaVale.Click
        ' Undoes ShowVoucherPanel. It is also called after a voucher is accepted.
        cmdTerminarVenta.Enabled = True
        cmdDeuda.Enabled = True
        cmdSalirCobrar.Enabled = True

        frPideVale.Visible = False
        txtEntrega.Focus()
    End Sub

    Private Sub ValidateVoucher(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAplicaVale.Click
        If txtnumVale.Text.Length > 0 Then
            ' These start at 0, empty and 1 Jan 1900; the failure branch reads whatever values
            ' they hold after AplicaVale.
            Dim numVale As Long = 0
            Dim fecha As String = ""
            Dim empleado As String = ""
            Dim fCaduca As Date = New Date(1900, 1, 1)
            If AplicaVale(txtnumVale.Text, numVale, fecha, empleado, fCaduca) Then 'aplica el descuento del vale
                ' Once a voucher is applied the exit button is hidden, so the sale cannot be
                ' abandoned.
                cmdSalirCobrar.Visible = False 'es obligatorio meter el vale y el cliente y no puede ser anonimo

                _appliedVoucher = CType(txtnumVale.Text, Long)
                ShowDeliveryInput(cmdCancelaVale, Nothing)

                'Si el total es 0 para cobrar porque cubre el total entonces no se cobra nada.
                If CType(txtTotal.Text, Double) = 0 Then
                    SeleccionFPago(Factura, Vale_Cubre)
                    ConfirmSale(cmdTerminarVenta, Nothing)
                End If

            Else
                'mostrar un mensaje en amarillo.....numero de vale no existe
                If numVale > 0 Then
                    Panel3.Visible = True
                    lblFactura.Text = numVale
                    lblEmpleado.Text = empleado
                    lblFecha.Text = fecha
                    lblCaducidad.Text = fCaduca.ToShortDateString
                    If fCaduca = New Date(1900, 1, 1) Then lblCaducidad.Text = "no caduca" ' por si es nula  0:00:00 
                Else
                    Panel3.Visible = False
                End If

                frNoExisteVale.Visible = True
                txtnumVale.Focus()
            End If
        Else
            'mostrar mensaje en amarillo.....falta poner el numero de vale
            lblFaltaNumero.Visible = True
            txtnumVale.Focus()
        End If
    End Sub

#End Region

End Class
