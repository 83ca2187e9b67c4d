' Handles the payment side of a checkout form: keypad input, the cash and card split of a mixed
' payment, the change shown, a blinking cue on the payment-method panel, and closing the sale
' outright, as debt, or from a customer deposit. In mixed mode, editing one amount box sets the
' other to the total minus it, and two write flags keep the pair of TextChanged handlers from
' rewriting each other. UpdateChange then decides which finishing buttons to show. Every path that
' ends the sale calls FinalizarVenta, then sets DialogResult to OK and closes the form.
Imports App

Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private Sub BlinkFormasPago(sender As Object, e As EventArgs) Handles tmrFormasPago.Tick
        ' Tag counts ticks (the designer's container mark counts as 0). After 12 colour toggles the
        ' panel is left on the focus colour, the timer stops, and Tag goes back to 0 so the next
        ' flash starts fresh.
        If Val(frFormasPago.Tag) < 12 Then
            ' Each tick swaps the panel between the focus colour and the highlight colour.
            If frFormasPago.BackColor = _colorizer.ObtenerColor_Foco Then
                frFormasPago.BackColor = SalesGlobals.HighlightColor
            Else
                frFormasPago.BackColor = _colorizer.ObtenerColor_Foco
            End If
            ' Val reads the Tag whatever its stored type, and the tick count is written back as an
            ' Integer.
            frFormasPago.Tag = CInt(Val(frFormasPago.Tag)) + 1
        Else
            frFormasPago.BackColor = _colorizer.ObtenerColor_Foco
            tmrFormasPago.Enabled = False
            frFormasPago.Tag = 0
        End If
    End Sub

    Private Sub ConfirmSale(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        FinalizarVenta()
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub ShowDebtDialog(sender As Object, e As EventArgs) Handles cmdDeuda.Click
        ' Places the debt dialog to the right of the vertical separator and below the top
        ' horizontal one. Its width is the form's width minus that computed X.
        Dim ubicacion As New Point(Left + fr_SeparacionV.Left + fr_SeparacionV.Width, Top + fr_SeparacionH1.Height)
        Dim tamaño As New Size(Width - ubicacion.X, Height - fr_SeparacionH1.Height)
        ' The dialog is handed the outstanding balance from ComputeAmountDue.
        Dim dialogoDeuda As New frmInfoDeuda(ubicacion, tamaño, _customerCode, _customerLabel, ComputeAmountDue())
        ' Abort is the debt dialog's signal to close the sale leaving the rest as debt.
        If dialogoDeuda.ShowDialog() = Windows.Forms.DialogResult.Abort Then
            ' The flag is raised before FinalizarVenta is called.
            _leaveAsDebt = True
            FinalizarVenta()
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the total minus what was handed over, and in mixed mode the cash and card boxes are
    ''' added together. For example, total 100, cash 30 and card 50 give 20. An overpayment gives a
    ''' negative result. Empty boxes count as 0, and non-numeric text makes CDbl throw.
    ''' </summary>
    Private Function ComputeAmountDue() As Double
        Dim Entrega As Double
        If lblNomFPago.Tag = EnumFormasPagos.Mixto Then
            Dim IngresadoEfectivo As Double = 0
            Dim IngresadoTarjeta As Double = 0
            If txtMixtoEfectivo.Text.Length > 0 Then IngresadoEfectivo = CDbl(txtMixtoEfectivo.Text)
            If txtMixtoTarjeta.Text.Length > 0 Then IngresadoTarjeta = CDbl(txtMixtoTarjeta.Text)
            Entrega = IngresadoEfectivo + IngresadoTarjeta
        Else
            If txtEntrega.Text.Length > 0 Then
                Entrega = CDbl(txtEntrega.Text)
            Else
                Entrega = 0
            End If
        End If
        Return CDbl(txtTotal.Text) - Entrega
    End Function

    ''' <summary>
    ''' True only if the line is longer than 5 characters and has a non-empty key and value on
    ''' either side of its first tab. The value must also have non-empty text on both sides of its
    ''' first cCaja.ValueDelimiter. Any fields after the second are ignored.
    ''' </summary>
    Private Function IsValidPaymentString(ByVal Linea As String) As Boolean
        Dim valida As Boolean = False
        If Linea.Length > 5 Then
            If Linea.Contains(ControlChars.Tab) Then
                Dim clave, valor As String
                ' The Contains check above guarantees that Split yields at least two pieces, so
                ' index 1 exists.
                clave = Split(Linea, ControlChars.Tab, , CompareMethod.Text)(0)
                valor = Split(Linea, ControlChars.Tab, , CompareMethod.Text)(1)
                If clave.Length > 0 And valor.Length > 0 Then
                    If valor.Contains(cCaja.ValueDelimiter) Then
                        ' And does not short-circuit, so both splits always run. Index 1 is safe
                        ' because valor is known to contain the delimiter.
                        If Split(valor, cCaja.ValueDelimiter, , CompareMethod.Text)(0).Length > 0 And Split(valor, cCaja.ValueDelimiter, , CompareMethod.Text)(1).Length > 0 Then valida = True
                    End If
                End If
            End If
        End If
        Return valida
    End Function

    Private Sub KeypadClick(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, _
                                                                        Button3.Click, Button4.Click, _
                                                                        Button5.Click, Button6.Click, _
                                                                        Button7.Click, Button8.Click, _
                                                                        Button9.Click, Button10.Click, _
                                                                        Button11.Click, Button12.Click
        ' All twelve keypad buttons share this handler, and EscribirTeclado receives the button
        ' that was clicked.
        EscribirTeclado(sender)
    End Sub
    ''' <summary>
    ''' _writingCashBox and _writingCardBox act as re-entry guards. This handler raises _writingCashBox
    ''' while it writes the cash box, so SyncCashAmount skips its write-back and the two TextChanged
    ''' handlers do not loop.
    ''' </summary>
    Private Sub SyncCardAmount(sender As Object, e As EventArgs) Handles txtMixtoTarjeta.TextChanged
        If _writingCardBox = False Then
            _writingCashBox = True
            If txtMixtoTarjeta.Text.Length > 0 Then
                Dim IngresadoTarjeta As Double = CDbl(txtMixtoTarjeta.Text)
                Dim IngresadoEfectivo As Double = 0
                If txtMixtoEfectivo.Text.Length > 0 Then IngresadoEfectivo = CDbl(txtMixtoEfectivo.Text)
                Dim Total As Double = CDbl(txtTotal.Text)
                ' The cash share becomes the total minus the card amount, which replaces the value
                ' read just above. For example, total 100 and card 120 give cash -20, so cash
                ' shows 0 and change shows 20.
                IngresadoEfectivo = Total - IngresadoTarjeta
                If IngresadoEfectivo < 0 Then
                    ' FormatNumber takes its second argument as the number of decimal places.
                    txtMixtoEfectivo.Text = FormatNumber(0, SalesGlobals.TaxPercent)
                    txtMixtoCambio.Text = FormatNumber(-IngresadoEfectivo, SalesGlobals.TaxPercent)
                Else
                    txtMixtoEfectivo.Text = FormatNumber(IngresadoEfectivo, SalesGlobals.TaxPercent)
                    txtMixtoCambio.Text = FormatNumber(0, SalesGlobals.TaxPercent)
                End If
            Else
                ' An empty card box puts the whole total on cash.
                txtMixtoEfectivo.Text = txtTotal.Text
            End If
            _writingCashBox = False
        End If
        ' This runs even when the guard skipped the body, so the change display refreshes on every
        ' edit.
        UpdateChange()
    End Sub
    ''' <summary>
    ''' Mirror of SyncCardAmount. _writingCardBox stays raised while the card box is written, so
    ''' SyncCardAmount does not recompute the cash box.
    ''' </summary>
    Private Sub SyncCashAmount(sender As Object, e As EventArgs) Handles txtMixtoEfectivo.TextChanged
        If _writingCashBox = False Then
            _writingCardBox = True
            If txtMixtoEfectivo.Text.Length > 0 Then
                Dim IngresadoEfectivo As Double = CDbl(txtMixtoEfectivo.Text)
                Dim IngresadoTarjeta As Double = 0
                If txtMixtoTarjeta.Text.Length > 0 Then IngresadoTarjeta = CDbl(txtMixtoTarjeta.Text)
                Dim Total As Double = CDbl(txtTotal.Text)
                ' For example, total 100 and cash 40 give card 60 and change 0.
                IngresadoTarjeta = Total - IngresadoEfectivo
                If IngresadoTarjeta < 0 Then
                    txtMixtoTarjeta.Text = FormatNumber(0, SalesGlobals.TaxPercent)
                    txtMixtoCambio.Text = FormatNumber(-IngresadoTarjeta, SalesGlobals.TaxPercent)
                Else
                    txtMixtoTarjeta.Text = FormatNumber(IngresadoTarjeta, SalesGlobals.TaxPercent)
                    txtMixtoCambio.Text = FormatNumber(0, SalesGlobals.TaxPercent)
                End If
            Else
                ' An empty cash box puts the whole total on card.
                txtMixtoTarjeta.Text = txtTotal.Text
            End If
            _writingCardBox = False
        End If
        UpdateChange()
    End Sub

    Private Sub UpdateChange()
        Dim Entrega As Double = 0
        If frPagoMixto.Visible = True Then
            ' In mixed mode, the amount handed over stays 0 unless both boxes hold text.
            If txtMixtoTarjeta.Text.Length > 0 And txtMixtoEfectivo.Text.Length > 0 Then Entrega = CDbl(txtMixtoEfectivo.Text) + CDbl(txtMixtoTarjeta.Text)
        Else
            If txtEntrega.Text.Length > 0 Then Entrega = CDbl(txtEntrega.Text)
        End If
        Dim Total As Double = CDbl(txtTotal.Text)
        ' When what was handed over covers the total, the change shows and the sale may be
        ' finished.
        If Entrega >= Total Then
            txtCambio.Text = FormatNumber(Entrega - Total, SalesGlobals.TaxPercent)
            cmdDeuda.Visible = True
            ' A debit payment does not reveal the finish button here. It starts the blink timer on
            ' the payment panel instead.
            If lblNomFPago.Tag = EnumFormasPagos.Debito Then
                tmrFormasPago.Enabled = True
            Else
                cmdTerminarVenta.Visible = True
            End If
        Else
            txtCambio.Text = FormatNumber(0, SalesGlobals.TaxPercent)
            ' When the payment falls short, the debt option appears only for a customer with a
            ' positive code.
            If _customerCode > 0 Then cmdDeuda.Visible = True
        End If
    End Sub
    Private Sub ShowCashInfo(sender As Object, e As EventArgs) Handles cmdCancelarDinDep.Click
        ' Cancelling the deposit hides its panel and makes the amount-handed-over box read-only.
        frInfoDinDep.Visible = False
        txtEntrega.ReadOnly = True
    End Sub
    Private Sub ConfirmCashPayment(sender As Object, e As EventArgs) Handles cmdAceptarDinDep.Click
        _depositUsed = True
        ' A deposit that covers the total pays it all and closes the sale; a smaller one is spent
        ' whole and lowers the total.
        If _customer.Amount >= CDbl(txtTotal.Text) Then
            ' For example, a deposit of 150 against a total of 100 records 100 and closes the sale
            ' as a deposit payment.
            _depositAmount = CDbl(txtTotal.Text)
            txtEntrega.Text = txtTotal.Text
            lblNomFPago.Tag = EnumFormasPagos.Deposito
            FinalizarVenta()
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' For example, a deposit of 40 against a total of 100 records 40 and leaves a total of
            ' 60 to pay by other means.
            _depositAmount = _customer.Amount
            Dim NuevoTotal As Double = CDbl(txtTotal.Text) - _customer.Amount
            txtTotal.Text = FormatNumber(NuevoTotal, SalesGlobals.TaxPercent)
            frInfoDinDep.Visible = False
            txtEntrega.ReadOnly = True
        End If
    End Sub
End Class
