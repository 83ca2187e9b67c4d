' Loads the payment methods from the database into a touch panel, records which method the cashier
' picks, and controls how the amount handed over is entered on the checkout form. OnFormLoad calls
' LoadPaymentMethods, which wires every panel button to OnPaymentMethodClick, and then selects
' cash by default through SeleccionFPago unless a minimum amount applies. Both selection paths
' store the method code in lblNomFPago.Tag and its displayed name in _paymentMethod. They then
' show the mixed cash/card frame, copy the total into txtEntrega, or decide whether
' cmdTerminarVenta may appear. Pressing Enter in txtEntrega finishes the sale through ConfirmSale,
' and each edit to txtEntrega recomputes the change.
Imports System.Data.OleDb
Imports App
Imports PanelTactil
Imports Utilidades

Partial Public Class frmCobrar_Estetica
    Inherits Form

    Public ReadOnly Property Total() As Double
        Get
            Return _total
        End Get
    End Property

    Public ReadOnly Property Devolucion() As Double
        Get
            Return _change
        End Get
    End Property

    ''' <summary>
    ''' Setting DialogResult to Cancel before closing tells a caller that showed this form modally
    ''' that checkout was abandoned.
    ''' </summary>
    Private Sub OnCancelButtonClick(sender As System.Object, e As System.EventArgs) Handles cmdSalirCobrar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadPaymentMethods()
        Dim imgColor As Color
        Dim btns As New List(Of Object)
        Dim ind As Integer = 1

        ' Methods named 'BONO' are always left out; only the sort key changes, to COD_ITAU when
        ' SalesGlobals.MinimumAmount is positive.
        Dim SQL As String = "SELECT * FROM TBL_FORMAS_PAGO WHERE NOMBRE_LARGO <> 'BONO' ORDER BY COD_COM_BANCO,NOMBRE_CORTO"
        If SalesGlobals.MinimumAmount > 0 Then
            SQL = "SELECT * FROM TBL_FORMAS_PAGO WHERE NOMBRE_LARGO <> 'BONO' ORDER BY COD_ITAU,NOMBRE_CORTO"
        End If

        Dim oDR As OleDbDataReader = SalesGlobals.Database.ConsultaBD(SQL)
        Dim flagImagen As Integer = 1

        While oDR.Read
            Dim item As New SalesGlobals.ScheduleItem(oDR(nm_cod_fpago).ToString, oDR(nom_corto).ToString, oDR(COD_BANCO).ToString, oDR(ACEPTA_TC).ToString, oDR(COD_COM_BANCO).ToString, False)
            ' A stored integer colour is applied with alpha forced to 255 so the button is opaque;
            ' an empty column falls back to the colorizer's default button background.
            If oDR(COLOR_FPAGO).ToString.Length > 0 Then
                imgColor = Color.FromArgb(255, Color.FromArgb(CInt(oDR(COLOR_FPAGO))))
            Else
                flagImagen = ind Mod 2
                imgColor = _colorizer.ObtenercolorFondoBoton
            End If
            ' The ScheduleItem becomes the panel object's value and is read back from obj.Valor in
            ' OnPaymentMethodClick; a DBNull bank code becomes an empty string.
            objFPago = SalesGlobals.BuildPanelObject(item, item.Name, IIf(IsDBNull(oDR(COD_BANCO)), "", oDR(COD_BANCO)), SalesGlobals.LabelFontColor, SalesGlobals.ButtonFontColor, imgColor, SalesGlobals.ButtonFontColor, "", False)
            AddHandler objFPago.ClickBoton, AddressOf OnPaymentMethodClick
            btns.Add(objFPago)
            ind = ind + 1
        End While
        oDR.Close()

        panelFormasPago.MostrarLista(btns)
    End Sub

    Private Sub OnPaymentMethodClick(sender As System.Object, obj As ObjetoPanel)
        ' Seleccionar la forma de pago
        frPagoMixto.Visible = False

        txtMixtoTarjeta.Text = ""
        txtMixtoEfectivo.Text = ""

        Dim idpago As String
        ' A panel object without a value clears the selection, and the empty code then falls
        ' through to the generic branch below.
        If obj.Valor Is Nothing Then
            idpago = ""
            lblNomFPago.Text = ""
        Else
            Dim objBoton As SalesGlobals.ScheduleItem = CType(obj.Valor, SalesGlobals.ScheduleItem)
            idpago = objBoton.Code
            lblNomFPago.Text = objBoton.Name
        End If
        lblNomFPago.Tag = idpago


        ' FormatNumber's second argument is the number of decimals, so with TaxPercent 2 the
        ' tendered box shows 0.00 while the split amounts are entered in the mixed frame.
        If idpago = COD_EFECTIVO Then
            frPagoMixto.Top = Label2.Top
            frPagoMixto.Left = txtEntrega.Left
            frPagoMixto.Visible = True
            txtEntrega.Text = FormatNumber(0, SalesGlobals.TaxPercent)
            txtMixtoEfectivo.Focus()
        ElseIf idpago = COD_VAL_FOLIO Then
            txtEntrega.Text = txtTotal.Text
            cmdTerminarVenta.Visible = True
        Else
            If txtEntrega.Text.Length > 0 Then
                ' Both comparisons run because Or does not short-circuit, so non-numeric text
                ' makes CDbl throw. With total 100, tendered 120 shows the finish button, while
                ' tendered 50 keeps focus on txtEntrega.
                If CDbl(txtEntrega.Text) = 0 Or CDbl(txtEntrega.Text) >= CDbl(txtTotal.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()
            End If
        End If
        ' The displayed name is stored, not the code; the code stays in lblNomFPago.Tag.
        _paymentMethod = lblNomFPago.Text
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        _boletaSelected = True
        LoadPaymentMethods()
        Label9.BackColor = Panel1.BackColor
        lblNomFPago.Text = ""
        ' With a minimum amount the deposit information frame is shown and no default method is
        ' selected.
        If SalesGlobals.MinimumAmount > 0 Then
            frAbonoInfo.Location = Label2.Location
            frAbonoInfo.Visible = True
        Else
            If _incomeInCashOrDeposit = True Then
                If _customer IsNot Nothing Then
                    ' Deposit data appears only when the customer has an available amount above
                    ' zero, and txtEntrega becomes read-only so that amount cannot be overtyped.
                    If _customer.Hay_Disponible_Para_Aplicar_A_DEP_De_La_FZA And _customer.ValorImporteFinalDEP > 0 Then
                        frInfoDinDep.Top = (fr_SeparacionH1.Top + fr_SeparacionH1.Height)
                        frInfoDinDep.Left = (fr_SeparacionV.Left + fr_SeparacionV.Width)
                        txtDinDep.Text = FormatNumber(_customer.ValorImporteFinalDEP, SalesGlobals.TaxPercent)
                        lblNomclienteDindep.Text = _customer.ValorNombre & " " & _customer.ValorApePaterno
                        frInfoDinDep.Visible = True
                        txtEntrega.ReadOnly = True
                    End If
                End If
            Else
                cmdDeuda.Visible = True
            End If

            ' Payment methods are already loaded at this point; cash is preselected with its name
            ' looked up by code.
            SeleccionFPago(FP_EFECTIVO, SalesGlobals.GetFieldByCode(SalesGlobals.Database, COD_EFECTIVO))
        End If

        chkImprimirTicket.Checked = SalesGlobals.AutoPrintTicket
        chk_Cajetin.Checked = SalesGlobals.AutoOpenDrawer
        tmrFormasPago.Enabled = True
        frBoletaFactura.Visible = SalesGlobals.HasAuditTrail

        ' A sale already closed as a boleta locks the document type to boleta.
        If SalesGlobals.Sale.VentaYaCerradaEsBoleta(SalesGlobals.Database, SalesGlobals.DefaultRate) Then
            optBoleta.Checked = True
            frBoletaFactura.Enabled = False
        Else
            If SalesGlobals.HasAuditTrail Then
                If SalesGlobals.DefaultPrinter = NOM_BOLETA Then
                    optBoleta.Checked = True
                Else
                    optFactura.Checked = True
                End If
            End If
        End If
        CargarDatosCorreo()

        lblDisponibles.BackColor = Color.Transparent
        _boletaSelected = True
    End Sub

    ''' <summary>
    ''' Besides the click handler's logic, this strips any prefix up to the first dash: for
    ''' "01-EFECTIVO", InStr returns 3 and Mid from position 4 yields "EFECTIVO". In the cash branch
    ''' it focuses the card box rather than the cash box and leaves the mixed boxes and Left
    ''' untouched.
    ''' </summary>
    Public Sub SeleccionFPago(codigo As String, nombre As String)
        lblNomFPago.Tag = codigo
        If InStr(nombre, "-") > 0 Then
            nombre = Mid(nombre, InStr(nombre, "-") + 1)
        End If
        lblNomFPago.Text = nombre

        If codigo = COD_EFECTIVO Then
            frPagoMixto.Top = Label2.Top
            frPagoMixto.Visible = True
            txtEntrega.Text = FormatNumber(0, SalesGlobals.TaxPercent)
            txtMixtoTarjeta.Focus()
        ElseIf codigo = COD_VAL_FOLIO Then
            txtEntrega.Text = txtTotal.Text
            cmdTerminarVenta.Visible = True
        Else
            If txtEntrega.Text.Length > 0 Then
                If CDbl(txtEntrega.Text) = 0 Or CDbl(txtEntrega.Text) >= CDbl(txtTotal.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()
            End If
        End If
        _paymentMethod = lblNomFPago.Text
    End Sub


    ''' <summary>
    ''' Focus is requested on Shown because a control cannot take focus before its form is visible.
    ''' </summary>
    Private Sub OnDepositInfoVisibleChanged(sender As Object, e As EventArgs) Handles Me.Shown
        If (frInfoDinDep.Visible = True) Then
            txtEntrega.Focus()
        End If
    End Sub

    Private Sub SelectDeliveryText(sender As Object, e As EventArgs) Handles txtEntrega.Click
        txtEntrega.SelectAll()
    End Sub

    Private Sub SelectMixedCashText(sender As Object, e As EventArgs) Handles txtMixtoEfectivo.Click
        txtMixtoEfectivo.SelectAll()
    End Sub


    Private Sub SelectMixedCardText(sender As Object, e As EventArgs) Handles txtMixtoTarjeta.Click
        txtMixtoTarjeta.SelectAll()
    End Sub


#Region "Eventos Focus"
    ''' <summary>
    ''' The last focused box is kept in _focusedTextBox and highlighted; SetControlColor restores
    ''' its colour on LostFocus.
    ''' </summary>
    Private Sub OnTextBoxEnter(sender As Object, e As EventArgs) Handles txtEntrega.GotFocus, txtMixtoEfectivo.GotFocus, txtMixtoTarjeta.GotFocus, txtObsVenta.GotFocus
        _focusedTextBox = CType(sender, TextBox)
        _focusedTextBox.BackColor = _colorizer.ObtenerColor_Foco
        _focusedTextBox.SelectAll()
    End Sub
#End Region

    ''' <summary>
    ''' Enter in txtEntrega confirms when the finish button is visible. Otherwise, an empty or zero
    ''' amount pays the exact total in cash, an amount above the total selects cash and confirms,
    ''' and a positive amount not above the total does nothing. Every other key, including Enter in
    ''' the mixed boxes, goes to the numeric filter.
    ''' </summary>
    Private Sub OnDeliveryKeyPress(ByVal s As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntrega.KeyPress, txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress
        If s.Name = "txtEntrega" And e.KeyChar = Convert.ToChar(Keys.Enter) Then

            If cmdTerminarVenta.Visible Then
                ConfirmSale(cmdTerminarVenta, Nothing)
            Else
                If txtEntrega.Text <> "" Then
                    If CDbl(txtEntrega.Text) = 0 Then
                        PayExactTotal()
                    Else
                        If CDbl(txtEntrega.Text) > CDbl(txtTotal.Text) Then
                            SeleccionFPago(COD_EFECTIVO, "EFECTIVO")
                            ConfirmSale(cmdTerminarVenta, Nothing)
                        End If
                    End If
                Else
                    PayExactTotal()
                End If
            End If
        Else
            ' Because entering a box selects all of its text, the first keystroke clears it, so
            ' typing replaces the old amount instead of appending to it.
            If CType(s, TextBox).SelectionLength = Len(CType(s, TextBox).Text) Then
                CType(s, TextBox).Text = ""
            End If

            Dim comprobaciones As New Comprobaciones()
            e.KeyChar = comprobaciones.textoNumerico(e.KeyChar, s, SalesGlobals.TaxPercent)
        End If
    End Sub

    ''' <summary>
    ''' This pays with no amount entered: the total is copied into txtEntrega, cash is selected, and
    ''' the sale is confirmed.
    ''' </summary>
    Private Sub PayExactTotal()
        txtEntrega.Text = txtTotal.Text
        SeleccionFPago(COD_EFECTIVO, "EFECTIVO")
        ConfirmSale(cmdTerminarVenta, Nothing)
    End Sub

    Private Sub SetControlColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrega.LostFocus, txtMixtoEfectivo.LostFocus, txtMixtoTarjeta.LostFocus, txtObsVenta.LostFocus
        sender.BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    Private Sub UpdateChangeAmount(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrega.TextChanged
        ' If either box is empty, the change shows zero and the finish button is offered.
        If txtEntrega.Text.Length > 0 And txtTotal.Text.Length > 0 Then
            UpdateChange()
        Else
            txtCambio.Text = FormatNumber(0, SalesGlobals.TaxPercent)
            cmdTerminarVenta.Visible = True
        End If
    End Sub

End Class
