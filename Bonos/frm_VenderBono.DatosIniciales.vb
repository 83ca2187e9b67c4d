' Prepares the bono sale form: it loads its settings from the database, reacts to focus and typing
' in the price, sessions and discount boxes, and builds the payment-method buttons.
' CargarDatosIniciales fills the shared fields _isUpdating, _decimalDigits, _bonoId, Reference and
' _taxIncluded, and the checkbox states. RecalculatePrice and OnDiscountChanged then rewrite
' txtPrecio from UnitPrice, the session count and the discount, rounded to _decimalDigits. Focus
' handlers and tmrResalto make the debt banner blink while the price is read-only.
' LoadPaymentButtons hands one panel object per payment type to panelFormasPago, and each object
' routes clicks to OnPaymentMethodSelected.
Imports Utilidades
Imports BonoReferences

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

    Public Sub CargarDatosIniciales()
        ' Four queries run one after another, and each reader is closed before the next is opened
        ' on the same connection; only the first row of each result is used.
        Dim dsDatos = _dbConnection.ConsultaBD(ResourceStrings.ReadString(27065))
        If (dsDatos.Read) Then
            ' The flag is true only when the column equals 1.
            _isUpdating = IIf(dsDatos(ResourceStrings.ReadString(27201)) = 1, True, False)
            ' A null column falls back to 2 decimal places, which every later FormatNumber call in
            ' this form uses.
            _decimalDigits = IIf(IsDBNull(dsDatos(ResourceStrings.ReadString(19094))), 2, dsDatos(ResourceStrings.ReadString(19094)))
        End If
        dsDatos.Close()

        'Se añade para el bono-cajetin: si es true se imprime automáticamente
        dsDatos = _dbConnection.ConsultaBD(ResourceStrings.ReadString(27222) + AppSettings.DatabaseName + AppSettings.TableSuffix + ResourceStrings.ReadString(18594))
        If dsDatos.Read Then
            ' A null value unchecks the box; otherwise it is checked only when the value equals
            ' the resource string compared against.
            If IsDBNull(dsDatos(ResourceStrings.ReadString(27380))) Then chkImprimir.Checked = False Else chkImprimir.Checked = IIf(dsDatos(ResourceStrings.ReadString(27380)) = ResourceStrings.ReadString(27391), True, False)
        End If
        dsDatos.Close()

        dsDatos = _dbConnection.ConsultaBD(ResourceStrings.ReadString(27396) + AppSettings.DatabaseName + AppSettings.TableSuffix + ResourceStrings.ReadString(18594))
        If dsDatos.Read Then
            If IsDBNull(dsDatos(ResourceStrings.ReadString(27380))) Then chkCajetin.Checked = False Else chkCajetin.Checked = IIf(dsDatos(ResourceStrings.ReadString(27380)) = ResourceStrings.ReadString(27391), True, False)
        End If
        dsDatos.Close()

        'recuperar el registro para hacer las comprobaciones
        dsDatos = _dbConnection.ConsultaBD(ResourceStrings.ReadString(27550) + AppSettings.ClientFilter + ResourceStrings.ReadString(18594))
        ' If no row comes back, _bonoId and Reference keep whatever values they already held.
        If (dsDatos.Read) Then

            _bonoId = dsDatos(ResourceStrings.ReadString(792))
            Reference = dsDatos(ResourceStrings.ReadString(23327))
        End If
        dsDatos.Close()

        'a ver si es con IVA incluido esta ventana
        _taxIncluded = _sale.ObtenerImpuestoIncluido(_dbConnection)

    End Sub

#Region "ayuda"
    Private Sub OnHelpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim fichero As String = ""
        If AppSettings.HelpType = ResourceStrings.ReadString(2852) Then fichero = ResourceStrings.ReadString(2875)
        ' The help page path is the startup path plus lblTitulo.Text, lower-cased, with every
        ' occurrence of a resource string removed; fichero stays empty unless the help type
        ' matches.
        AppSettings.FormScaler.AbrirAyuda(fichero, Application.StartupPath + ResourceStrings.ReadString(2962) + LCase(Replace(lblTitulo.Text, ResourceStrings.ReadString(2979), "", 1)) + ResourceStrings.ReadString(2982))

    End Sub
#End Region


#Region "openConfiguracionRegional"
    Private Sub OnOpenMainConfigClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bandera.Click
        ' Opens the regional configuration form without blocking, passing the current module,
        ' database, table suffix, scaler and language.
        Dim frm As New ConfRegional.frm_Principal(AppSettings.ModuleId, AppSettings.DatabaseName, AppSettings.TableSuffix, AppSettings.FormScaler, AppSettings.LanguageCode)
        frm.Show()
    End Sub
#End Region

#Region "focos"
    Private Sub OnTextBoxEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.GotFocus, txtPrecio.GotFocus, txtNumSesiones.GotFocus, txtEntrega.GotFocus, txtMixtoEfectivo.GotFocus, txtMixtoTarjeta.GotFocus
        ' Remembers the box for other handlers, highlights it and selects its text so that typing
        ' replaces the old value.
        _lastFocusedTextBox = DirectCast(sender, TextBox)
        _lastFocusedTextBox.BackColor = _colorizer.ObtenerColor_Foco
        _lastFocusedTextBox.SelectAll()

        ' Entering the sessions or discount box while the price is read-only highlights the debt
        ' banner and starts its blinking.
        If _lastFocusedTextBox.Name = "txtNumSesiones" Or _lastFocusedTextBox.Name = "txtDesc" Then
            If txtPrecio.ReadOnly = True Then
                frBonoDeuda.BackColor = _colorizer.ObtenerColor_Resalto
                tmrResalto.Enabled = True
            End If
        End If
    End Sub
    Private Sub OnTextBoxLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrega.LostFocus, txtDesc.LostFocus, txtPrecio.LostFocus, txtNumSesiones.LostFocus
        Dim txt As TextBox = DirectCast(sender, TextBox)
        txt.BackColor = _colorizer.ObtenercolorTextBox
        ' Leaving any of these boxes also enables the blink timer; no handler here stops it.
        tmrResalto.Enabled = True
    End Sub

    ''' <summary>
    ''' Blinks the debt banner between the focus colour and the colour LoadSaleDetails gives it.
    ''' </summary>
    Private Sub OnResaltoTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrResalto.Tick
        If frBonoDeuda.BackColor = _colorizer.ObtenerColor_Foco Then frBonoDeuda.BackColor = _colorizer.ObtenercolorBisNieto Else frBonoDeuda.BackColor = _colorizer.ObtenerColor_Foco
    End Sub
#End Region


    Private Sub OnNumbersOnlyKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumSesiones.KeyPress
        Dim comp As New Comprobaciones
        ' The returned character replaces the typed one, so Comprobaciones decides which keys
        ' reach the box.
        e.KeyChar = comp.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub RecalculatePrice(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumSesiones.TextChanged

        Dim descuento As Double = 0

        ' Only in debt mode does the session count drive the price; Text and Tag receive the same
        ' formatted value, for example UnitPrice 12.5 with 4 sessions and 2 digits gives "50.00".
        If _isDebtMode = True Then
            If txtNumSesiones.Text.Length > 0 Then
                _taxIncluded = _sale.ObtenerImpuestoIncluido(_dbConnection)
                Dim vNumSes As Integer = Val(txtNumSesiones.Text())
                txtPrecio.Text = FormatNumber((UnitPrice * vNumSes), _decimalDigits, False, False, True)
                txtPrecio.Tag = FormatNumber((UnitPrice * vNumSes), _decimalDigits, False, False, True)
            Else
                ' An empty sessions box resets the price to zero at the configured precision.
                txtPrecio.Text = FormatNumber(0, _decimalDigits, False, False, True)
                txtPrecio.Tag = FormatNumber(0, _decimalDigits, False, False, True)
            End If
        End If
    End Sub

    Private Sub OnDiscountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesc.KeyPress
        Dim comp As New Comprobaciones
        e.KeyChar = comp.textoNumericoDosDecimales(e.KeyChar, txtDesc)
    End Sub

    Private Sub OnDiscountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        ' Does nothing until _isInitialized is set, so values loaded during setup do not trigger
        ' recalculation.
        If _isInitialized = True Then
            If txtDesc.Text.Length > 0 Then
                Dim vNumSes As Integer = Val(txtNumSesiones.Text())
                Dim porcDesc As Double = txtDesc.Text
                ' Tag holds the discount amount and Text the discounted total; UnitPrice 20, 10%
                ' and 3 sessions give a Tag of "6.00" and a price of (20 - 2) * 3 = "54.00".
                txtDesc.Tag = FormatNumber((UnitPrice * (porcDesc / 100) * vNumSes), _decimalDigits, False, False, True)
                txtPrecio.Text = FormatNumber(((UnitPrice - (UnitPrice * (porcDesc / 100))) * vNumSes), _decimalDigits, False, False, True)
            Else
                Dim vNumSes As Integer = Val(txtNumSesiones.Text())
                ' Clearing the discount sets the amount to 0 and restores the undiscounted total.
                txtDesc.Tag = 0
                txtPrecio.Text = FormatNumber((UnitPrice * vNumSes), _decimalDigits, False, False, True)
            End If
        End If
    End Sub

#Region "formas de pago"

    Private Sub LoadPaymentButtons()
        ' Listado del panel
        Dim ListaPagos As New List(Of Object)
        Dim contador As Integer = 22
        ' Payment types are read in their stored order, with the types named in the filter left
        ' out of the panel.
        Dim ds As OleDb.OleDbDataReader = _dbConnection.ConsultaBD("SELECT * FROM TiposFpagos WHERE txt_Formapago <> 'Tarjeta pendiente' and txt_Formapago <> 'Resto Bono Mixto' and txt_Formapago <> 'Resto' and txt_Formapago <> '-'  Order by orden")
        Dim resta As Integer = 0
        While ds.Read
            objFPago = New PanelTactil.ObjetoPanel
            objFPago.VisibleLabel = True
            ' A colour code longer than three characters is read as an ARGB integer and drawn with
            ' alpha 100; shorter codes use the theme's default button colour.
            If ds("Cod_Color").ToString.Length > 3 Then
                objFPago.ColorBoton = Color.FromArgb(100, Color.FromArgb(ds("Cod_Color")))
            Else
                resta = contador Mod 2
                objFPago.ColorBoton = _colorizer.ObtenercolorFondoBoton
            End If
            objFPago.AlineacionTextoLabel = ContentAlignment.MiddleLeft
            objFPago.ColorLetraLabel = lblTitulo.ForeColor
            objFPago.ModoTamañoImagenPictureBox = PictureBoxSizeMode.Zoom
            objFPago.FuenteTextoBoton = New Font(ResourceStrings.ReadString(168), 20, FontStyle.Regular)
            objFPago.TextoBoton = ds.Item(ResourceStrings.ReadString(1825))
            objFPago.Anchor = AnchorStyles.Top
            ' The button's value carries five column values of the payment type plus False, and
            ' OnPaymentMethodSelected receives it on click.
            Dim dato As BonoOption = New BonoOption(ds.Item(ResourceStrings.ReadString(1812)).ToString(), ds.Item(ResourceStrings.ReadString(1825)).ToString(), ds.Item(ResourceStrings.ReadString(3241)).ToString(), ds.Item(ResourceStrings.ReadString(3254)).ToString(), ds.Item(ResourceStrings.ReadString(1785)).ToString(), False)
            objFPago.Valor = dato
            AddHandler objFPago.ClickBoton, AddressOf Me.OnPaymentMethodSelected
            ListaPagos.Add(objFPago)
            contador = contador + 1
        End While
        ' The reader is closed before the list is displayed, and the panel receives all buttons at
        ' once.
        ds.Close()
        Me.panelFormasPago.MostrarLista(ListaPagos)

    End Sub
#End Region

    ''' <summary>
    ''' Maps a zoom factor of 1, 0.75, 0.5 or 0.25 to the background colour of fr_Zoom4 down to
    ''' fr_Zoom1; any other value returns an empty Color.
    ''' </summary>
    Private Function GetZoomButtonColor(ByVal num As Object) As System.Drawing.Color
        Dim resultado As Color
        Select Case num
            Case 1
                resultado = fr_Zoom4.BackColor
            Case 0.75
                resultado = fr_Zoom3.BackColor
            Case 0.5
                resultado = fr_Zoom2.BackColor
            Case 0.25
                resultado = fr_Zoom1.BackColor
            Case Else

        End Select
        Return resultado
    End Function

End Class
