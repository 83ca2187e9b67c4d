' Handles the payment and employee steps of selling a voucher on a touch form. Choosing a payment
' option sets the method code on lblNomFPago.Tag and shows either the single-amount entry or the
' mixed-payment frame. Text-change handlers keep the change and split amounts in step with
' txtPrecio and show cmdDeuda when the amount given falls short. Pressing cmdAceptar opens the
' employee panel, filled by LoadEmployeePanel, and picking an employee either saves the sale at
' once in debt mode or shows the employee name.
Imports Utilidades

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

#Region "Pago"

    ''' <summary>
    ''' Handles a tap on a payment option. A tile with no Valor counts as method "1". The chosen
    ''' code is kept in lblNomFPago.Tag so later steps can read it.
    ''' </summary>
    Private Sub OnPaymentMethodSelected(ByVal sender As Object, ByVal objPanel As PanelTactil.ObjetoPanel)
        cmdDeuda.Visible = False
        frPagoMixto.Visible = False
        Dim fPago As String
        If objPanel.Valor Is Nothing Then
            fPago = "1"
            lblNomFPago.Text = ""
        Else
            Dim opcion As BonoOption = DirectCast(objPanel.Valor, BonoOption)
            fPago = opcion.Codigo
            lblNomFPago.Text = opcion.Nombre
        End If
        lblNomFPago.Tag = fPago
        ' The code is converted with CDbl, so "3" and "3.0" both open the mixed frame, and a code
        ' that is not numeric throws here. For "2" the full price is copied into txtEntrega, and
        ' for any other code it resets to zero.
        If CDbl(fPago) = 3 Then
            frPagoMixto.Top = 120
            frPagoMixto.Left = 12
            frPagoMixto.Visible = True
        Else
            If CDbl(fPago) = 2 Then
                txtEntrega.Text = txtPrecio.Text
            Else
                txtEntrega.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
            End If
        End If
        Panel4.Visible = True
        cmdAceptar.Visible = True
        ' Focus goes to txtEntrega first and moves to txtMixtoTarjeta only when the mixed frame is
        ' showing.
        txtEntrega.Focus()
        If frPagoMixto.Visible Then
            txtMixtoTarjeta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every amount box passes each keystroke through Comprobaciones.textoNumerico, which returns
    ''' the character to keep, limited by _decimalDigits.
    ''' </summary>
    Private Sub OnAmountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntrega.KeyPress, txtPrecio.KeyPress, _
        txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress


        Dim comp As New Comprobaciones
        e.KeyChar = comp.textoNumerico(e.KeyChar, sender, _decimalDigits)

    End Sub

    ''' <summary>
    ''' Recomputes txtCambio each time the amount given changes and hides cmdDeuda until a shortfall
    ''' is found again.
    ''' </summary>
    Private Sub OnDeliveredAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrega.TextChanged
        cmdDeuda.Visible = False

        If txtEntrega.Text.Length > 0 Then
            Dim precio As Double = CDbl(txtPrecio.Text)
            Dim entrega As Double = CDbl(txtEntrega.Text)

            ' A shortfall shows as negative change. For example, with price 10 and 7 given at two
            ' decimals, txtCambio shows -3.00 and cmdDeuda appears.
            If (entrega >= precio) = False Then
                txtCambio.Text = FormatNumber(entrega - precio, _decimalDigits, Nothing, Nothing, Nothing)
                cmdDeuda.Visible = True

            Else
                txtCambio.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
            End If
        Else
            txtCambio.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' An empty price hides both entry panels. Any other text shows Panel3 and leaves Panel4 hidden
    ''' until a payment method is chosen.
    ''' </summary>
    Private Sub OnPriceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecio.TextChanged
        If txtPrecio.Text.Length > 0 Then
            Me.Panel3.Visible = True
            cmdDeuda.Visible = False
        Else
            Me.Panel3.Visible = False
            Me.Panel4.Visible = False
            cmdDeuda.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the other mixed-payment box with the rest of the price. Writing txtMixtoEfectivo fires
    ''' OnMixedCashChanged, and _isCardUpdating stops that handler from rewriting this box in turn.
    ''' OnMixedCashChanged uses _isCashUpdating the same way.
    ''' </summary>
    Private Sub OnMixedCardChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMixtoTarjeta.TextChanged
        If (_isCashUpdating = False) Then
            _isCardUpdating = True
            Dim invEfec As Double = 0
            Dim tarj As Double = 0
            Dim precio As Double = CDbl(txtPrecio.Text)

            If txtMixtoTarjeta.Text.Length > 0 Then
                tarj = CDbl(txtMixtoTarjeta.Text)
                If txtMixtoEfectivo.Text.Length > 0 Then invEfec = CDbl(txtMixtoEfectivo.Text)
                ' The rest is the price minus this box's amount. For price 50 and 20 here, the
                ' other box gets 30.00. With 60 here the other box gets 0 and txtMixtoCambio shows
                ' 10.00.
                invEfec = precio - tarj
                If invEfec < 0 Then
                    txtMixtoEfectivo.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
                    txtMixtoCambio.Text = FormatNumber(-invEfec, _decimalDigits, Nothing, Nothing, Nothing)
                Else
                    txtMixtoEfectivo.Text = FormatNumber(invEfec, _decimalDigits, Nothing, Nothing, Nothing)
                    txtMixtoCambio.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
                End If
            Else
                ' When this box is cleared, the whole price moves to the other box, while tarj and
                ' invEfec stay at zero.
                txtMixtoEfectivo.Text = txtPrecio.Text
            End If

            ' With both values at zero after a clear, any positive price makes this true and shows
            ' cmdDeuda.
            If (tarj + invEfec < precio) Then
                cmdDeuda.Visible = True
            End If
            _isCardUpdating = False
        End If

    End Sub
    ''' <summary>
    ''' Mirrors OnMixedCardChanged with the two boxes swapped. Price 50 with 35 here puts 15.00 in
    ''' txtMixtoTarjeta.
    ''' </summary>
    Private Sub OnMixedCashChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMixtoEfectivo.TextChanged
        If (_isCardUpdating = False) Then
            _isCashUpdating = True
            Dim invTarjeta As Double = 0
            Dim efectivo As Double = 0
            Dim precio As Double = CDbl(txtPrecio.Text)

            If txtMixtoEfectivo.Text.Length > 0 Then
                efectivo = CDbl(txtMixtoEfectivo.Text)
                If txtMixtoTarjeta.Text.Length > 0 Then invTarjeta = CDbl(txtMixtoTarjeta.Text)
                invTarjeta = precio - efectivo
                If invTarjeta < 0 Then
                    txtMixtoTarjeta.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
                    txtMixtoCambio.Text = FormatNumber(-invTarjeta, _decimalDigits, Nothing, Nothing, Nothing)
                Else
                    txtMixtoTarjeta.Text = FormatNumber(invTarjeta, _decimalDigits, Nothing, Nothing, Nothing)
                    txtMixtoCambio.Text = FormatNumber(0, _decimalDigits, Nothing, Nothing, Nothing)
                End If
            Else
                txtMixtoTarjeta.Text = txtPrecio.Text
            End If

            ' This test is true when the box was cleared, because both values stay at zero.
            If (invTarjeta + efectivo < precio) Then
                cmdDeuda.Visible = True
            End If
            _isCashUpdating = False
        End If
    End Sub
#End Region

#Region "TECLADO"

    ''' <summary>
    ''' All twelve on-screen keys share one handler that passes the pressed button to
    ''' EscribirTeclado.
    ''' </summary>
    Private Sub OnShowKeyboard(sender As Object, e As EventArgs) Handles Button9.Click, Button10.Click, Button11.Click, Button6.Click, Button7.Click, Button8.Click, _
        Button5.Click, Button4.Click, Button3.Click, Button1.Click, Button2.Click, _
        Button12.Click
        EscribirTeclado(sender)
    End Sub
#End Region

#Region "EMPLEADOS"

    ''' <summary>
    ''' cmdAceptar does not finish the sale. It only opens the employee panel, where the choice is
    ''' made.
    ''' </summary>
    Private Sub OnShowEmployeesClick(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        frEmpleados.Visible = True
    End Sub
    Private Sub OnHideEmployeesClick(sender As Object, e As EventArgs)
        frEmpleados.Visible = False
    End Sub

    ''' <summary>
    ''' Carga los empleados en el panel
    ''' </summary>
    Private Sub LoadEmployeePanel()
        Dim nempleado As Integer = 0
        Dim lista As New List(Of Object)
        Dim registros As OleDb.OleDbDataReader

        ' Employees whose EMPEMP or COEMP is zero are left out, and the rest are listed in CHST0
        ' order.
        registros = _dbConnection.ConsultaBD("Select * from GBEMPL where GBEMPL.EMPEMP<>0 AND GBEMPL.COEMP<>0 order by CHST0 asc")

        Do While registros.Read

            Me.objPanel_Empleado = New PanelTactil.ObjetoPanel
            If IsDBNull(registros!ControlPulsera) = False Then
                If registros!ControlPulsera.ToString.Length > 0 Then
                    ' A photo is loaded only when ControlPulsera names a file that exists under
                    ' Foto_Empleados in the startup folder. Otherwise the tile has no image.
                    If System.IO.File.Exists(Application.StartupPath & "\Foto_Empleados\" & registros!ControlPulsera) Then
                        Me.objPanel_Empleado.ImagenPictureBox = System.Drawing.Image.FromFile(Application.StartupPath & "\Foto_Empleados\" & registros!ControlPulsera)
                    End If
                End If
            End If
            Dim empleado As DebtRecordDetailed
            If registros!COLORGB.ToString.Length > 0 Then
                ' The stored colour is forced to full opacity. Rows with no COLORGB get the colour
                ' returned by _colorizer.ObtenercolorFondoBoton.
                Me.objPanel_Empleado.ColorBoton = System.Drawing.Color.FromArgb(255, System.Drawing.Color.FromArgb(CInt(registros!COLORGB)))
            Else
                Dim c As Integer = nempleado Mod 15
                Me.objPanel_Empleado.ColorBoton = _colorizer.ObtenercolorFondoBoton
            End If
            Me.objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            Me.objPanel_Empleado.ColorLetraLabel = lblTitulo.ForeColor
            Me.objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.CenterImage
            Me.objPanel_Empleado.FuenteTextoBoton = New System.Drawing.Font("Arial", 20, System.Drawing.FontStyle.Regular)
            Me.objPanel_Empleado.TextoLabel = registros!NOMBRE & " " & registros!CHST0
            Me.objPanel_Empleado.Anchor = AnchorStyles.Left
            ' The record kept on the tile carries the row's fields as strings. OnEmployeeSelected
            ' later reads Codigo, Nombre and Detail from it.
            empleado = New DebtRecordDetailed(registros!EMPEMP.ToString, registros!NOMBRE.ToString, registros!CHST0.ToString, registros!ControlPulsera.ToString, registros!Coemp.ToString, registros!ANULADO.ToString, registros!Aliasempleado.ToString)

            Me.objPanel_Empleado.Valor = empleado
            AddHandler Me.objPanel_Empleado.ClickBoton, AddressOf OnEmployeeSelected
            lista.Add(Me.objPanel_Empleado)

            nempleado += 5
        Loop
        ' The reader is closed before the tiles are shown, so the connection is free again.
        registros.Close()

        panelEmpleados.MostrarLista(lista)

    End Sub

    ''' <summary>
    ''' Stores the employee code in VoucherId and the name with its detail in Observation. In debt
    ''' mode it calls SaveSale right away, and otherwise it only shows the text in lblNomEmpleado.
    ''' </summary>
    Private Sub OnEmployeeSelected(ByVal sender As Object, ByVal objPanel As PanelTactil.ObjetoPanel)

        Dim empleado As DebtRecordDetailed = DirectCast(objPanel.Valor, DebtRecordDetailed)
        ' CLng throws if Codigo, taken from EMPEMP, is not numeric.
        VoucherId = CLng(empleado.Codigo)
        Observation = empleado.Nombre & " " & empleado.Detail
        If _isDebtMode = True Then
            SaveSale()
        Else
            lblNomEmpleado.Text = Observation
        End If

        frEmpleados.Visible = False

    End Sub

    Private Sub OnCloseEmployeesClick(sender As Object, e As EventArgs) Handles cmdSalirEmpleados.Click
        frEmpleados.Visible = False
    End Sub
#End Region

End Class
