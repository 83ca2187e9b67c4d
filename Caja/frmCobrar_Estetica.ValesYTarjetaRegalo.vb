Imports System.Math
Imports System.Data.OleDb
Imports Utilidades.BD
Imports Utilidades.CadenasConexGlobal
Imports App
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

#Region "Vales"
    ''' <summary>
    ''' Comprobamos si existe un vale con los datos dados, y de ser así, extraemos el precio
    ''' para comprobar que el vale es válido (no ha caducado). Devolveremos un valor Boolean
    ''' indicando si ha encontrado un vale con ese código y si es válido, mostrando el precio
    ''' </summary>
    ''' <param name="numvale"></param>
    ''' <param name="numFacturaAplicada">Factura en la que se consumió el vale, si ya no tiene importe</param>
    Public Function AplicaVale(ByVal numvale As String, ByRef numFacturaAplicada As Long, ByRef fechaFacturaAplicada As String, ByRef empFactAplicada As String, ByRef fcaducidad As DateTime) As Boolean

        'Inicializamos a false
        AplicaVale = False
        Dim consultaVale As String
        Dim stringImporteVale As String
        Dim dataReaderVale As OleDbDataReader
        Dim codigoVale As Long
        ' Only plain digits pass, with no sign or spaces, so numvale is always a bare number when
        ' it is concatenated into the query. Empty or non-numeric input returns False.
        If Not Long.TryParse(numvale, System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, codigoVale) Then Exit Function
        'Buscamos el vale en la BD, y devolvemos el importe (si lo ha encontrado) en unidades monetarias (€)
        stringImporteVale = CStr(CDbl(IIf(txtTotal.Text.Length > 0, txtTotal.Text, "0")))
        ' The amount goes into the query with a point as decimal separator, whatever separator
        ' CStr produced.
        consultaVale = cs_codigo_vale & numvale & cs_cod_Validez_Vales & stringImporteVale.Replace(",", ".")

        dataReaderVale = SalesGlobals.Database.ConsultaBD(consultaVale)
        'ONLY ONE value
        If dataReaderVale.Read Then
            'Si NO esta vacia, (un resultado)
            If (IsDBNull(dataReaderVale.Item("precio"))) = False Then
                'Comprobar que el vale NO ha caducado

                fcaducidad = CType(dataReaderVale.Item("fecha_caducidad"), Date)

                ' A price of zero or below means the voucher is already consumed, so the Else
                ' branch only looks up the invoice where it was used.
                If dataReaderVale.Item("precio") > 0 Then
                    ' A date equal to Nothing (DateTime.MinValue) counts as no expiry. An expired
                    ' voucher with a positive price returns False and leaves the outputs unset.
                    If (CDate(fcaducidad) = Nothing Or CDate(fcaducidad) >= Now) Then
                        AplicaVale = True
                        _importeVale = CDbl(dataReaderVale.Item("precio"))
                        ' Keeps the full voucher value before it is capped below.
                        _voucherOriginal = _importeVale
                        ' When the voucher covers the whole amount due, the leftover stays on the
                        ' voucher and the amount applied is capped at the total. Example: voucher
                        ' 30, total 25.50 gives 4.50 left and 25.50 applied, and nothing remains
                        ' to pay.
                        If _importeVale >= CDbl(stringImporteVale) Then
                            _voucherBalance = Math.Round(_importeVale - CDbl(stringImporteVale), SalesGlobals.TaxPercent)
                            _importeVale = CDbl(stringImporteVale)
                            stringImporteVale = DECIMOS_ZERO
                        Else
                            'de lo contrario, no hay diferencia (devolución), y el "nuevo" importe total de la venta es la suma de ambos importes deducidos de lo que debía anteriormente el cliente
                            _voucherBalance = CANTIDAD_INICIAL
                            ' When the voucher is smaller than the total, it is used in full and
                            ' the rest is still due. Example: voucher 10, total 25.50 leaves
                            ' 15.50.
                            stringImporteVale = CDbl(stringImporteVale) - _importeVale

                        End If
                        'Actualizamos el TextBox del importe con la nueva cantidad
                        txtTotal.Text = FormatNumber(stringImporteVale, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.False)
                        ' Once a voucher is applied, both buttons are hidden, so no second voucher
                        ' or gift card can be added from this screen.
                        Me.cmdapliVale.Visible = False

                        'Invisible el botón de tarjeta de regalo
                        Me.cmdPagoTarjetaRegalo.Visible = False

                        ' The label shows the full voucher price, not the amount applied.
                        lblInfoVale.Text = lblInfoVale.Text.Replace(CAMBIA_PRECIO_VALE, FormatNumber(dataReaderVale.Item("precio"), SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.False))
                        lblInfoVale.Visible = True

                    End If
                Else
                    'Datos del vale aplicado
                    numFacturaAplicada = dataReaderVale.Item(CAJA_NUMFACTURAAPLICADO_STR)

                    consultaVale = cs_InfoFacturaAplicadoVale & CStr(numFacturaAplicada)
                    dataReaderVale.Close()
                    dataReaderVale = SalesGlobals.Database.ConsultaBD(consultaVale)
                    If dataReaderVale.Read Then
                        fechaFacturaAplicada = CStr(dataReaderVale.Item("fecha") & " " & dataReaderVale.Item("hora"))
                        empFactAplicada = dataReaderVale.Item("codempleado")
                    End If

                End If
            End If
        End If
        dataReaderVale.Close()
    End Function

    Public Sub GraboFacturaAplicadaEnValesDescuento(ByVal valeAplicado As Long, ByVal NumeroFacturaReal As Long)
        'Relleno el campo PlazoCentral (CAJA_NUMFACTURA_FLD) --> numFactura real creada en los probadores con el NumFacturaAplicada
        Dim SqlUpdate As String = CAJA_VALE_NUMFACTURA_CONSUMIDO & CStr(NumeroFacturaReal) & CAJA_VALE_NUMFACTURA_CONSUMIDO2
        SalesGlobals.Database.Update_BD_Local(CAJA_VALES_TABLE, SqlUpdate, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, CAJA_VALES_CODIGOBARRAS & CStr(valeAplicado), SINCRONIZAR, "", "", "", CANTIDAD_INICIAL)

    End Sub

    Private Sub GraboSaldoVale(ByVal importeSaldo As Double, ByVal importeOriginal As Double, ByVal numVale As Long)
        ' The row must match both the code and the original amount, which goes in with a point as
        ' decimal separator.
        Dim condicion As String = CAJA_SALDO_WHERE_CODIGO & CStr(numVale) & CAJA_VALE_WHERE_IMPORTE & Replace(CStr(importeOriginal), ",", ".")
        Dim SqlUpdate As String = CAJA_VALE_SET_SALDO & CStr(importeSaldo) & CAJA_VALE_NUMFACTURA_CONSUMIDO2
        ' A zero balance also marks the voucher as consumed.
        If importeSaldo = 0 Then SqlUpdate &= CAJA_SALDO_CONSUMIDO
        SalesGlobals.Database.Update_BD_Local(CAJA_VALES_SALDO_TABLE, SqlUpdate, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, condicion, SINCRONIZAR, "", "", "", CANTIDAD_INICIAL)
    End Sub

    ''' <summary>
    ''' Returns a Nothing date (DateTime.MinValue) when there is no row or the field is null.
    ''' </summary>
    Private Function ObtenerFechaFactura(ByVal numFactura As Long) As Object
        Dim fecha As Date = Nothing
        Dim consulta As String = cs_FechaCaducidadFactura & CStr(numFactura)
        Dim dataReaderFecha As OleDbDataReader = SalesGlobals.Database.ConsultaBD(consulta)
        If dataReaderFecha.Read Then
            If (IsDBNull(dataReaderFecha.Item("fecha_caducidad"))) = False Then fecha = CDate(dataReaderFecha.Item("fecha_caducidad"))
        End If
        dataReaderFecha.Close()
        Return fecha
    End Function

    ''' <summary>
    ''' False when there is no row, the balance is null, or it is zero or negative.
    ''' </summary>
    Private Function TieneSaldoPositivo(ByVal numTarjeta As Long) As Boolean
        TieneSaldoPositivo = False
        Dim consulta As String = cs_SaldoTarjetaRegalo & CStr(numTarjeta)
        Dim dataReaderSaldo As OleDbDataReader = SalesGlobals.Database.ConsultaBD(consulta)
        If dataReaderSaldo.Read Then
            If (IsDBNull(dataReaderSaldo.Item(CAJA_SALDO_FLD))) = False Then
                If dataReaderSaldo.Item(CAJA_SALDO_FLD) > 0 Then TieneSaldoPositivo = True
            End If
        End If
        dataReaderSaldo.Close()
    End Function
#End Region

#Region "Tarjetas de Regalo"

    Private Sub OnPagoTarjetaRegaloClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPagoTarjetaRegalo.Click
        Dim posicion As Point
        Dim Tamanyo As Size
        ' Places the selection dialog right of the vertical separator and below the top one,
        ' filling the rest of the form.
        posicion.X = Me.Left + fr_SeparacionV.Left + fr_SeparacionV.Width
        posicion.Y = Me.Top + fr_SeparacionH1.Height
        Tamanyo.Width = Me.Width - posicion.X
        Tamanyo.Height = Me.Height - fr_SeparacionH1.Height

        Dim selectorTarjeta = New frmSelTarjetaRegalo(posicion, Tamanyo)
        If selectorTarjeta.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _giftCard = selectorTarjeta.numTarjetaRegal
            'Valor actual a cobrar
            Dim localImporteTotal As String = CStr(CDbl(IIf(txtTotal.Text.Length > 0, txtTotal.Text, "0")))
            'Valor de la cantidad de la tarjeta
            _giftCardAmount = selectorTarjeta.importeTotalVale
            ' Keeps the card value before it is capped at the total.
            _importeTarjetaOriginal = _giftCardAmount
            'Se usa la cantidad menor (la de la tarjeta o la del Total de la compra)
            If _giftCardAmount >= CDbl(localImporteTotal) Then
                'Se guarda la diferencia que queda en la tarjeta
                _giftCardBalance = Math.Round(_giftCardAmount - CDbl(localImporteTotal), SalesGlobals.TaxPercent)
                'Se aplica el importe de la actual venta
                _giftCardAmount = CDbl(localImporteTotal)
                localImporteTotal = CStr(CANTIDAD_TARJETA_CONSUMIDA)
                SeleccionFPago(CStr(CANTIDAD_TARJETA_CONSUMIDA), FORMA_PAGOPRINCIPAL_TR)
                ConfirmSale(cmdTerminarVenta, EventArgsHolder.LastEventArgs)
            Else
                'Update the amount of money used in the current invoice
                _giftCardBalance = CDbl(CANTIDAD_TARJETA_CONSUMIDA)
                ' The card is smaller than the total, so it is fully used and the difference is
                ' still due. Example: card 20, total 32.40 leaves 12.40.
                localImporteTotal = CDbl(localImporteTotal) - _giftCardAmount

                txtTotal.Text = FormatNumber(localImporteTotal, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.False)
                ' Puts the gift card label in the same place and at the same size as the voucher
                ' label.
                lblInfoTarjetaRegalo.Location = lblInfoVale.Location
                lblInfoTarjetaRegalo.Size = lblInfoVale.Size
                lblInfoTarjetaRegalo.Text = lblInfoTarjetaRegalo.Text.Replace(CAMBIA_PRECIO_VALE, FormatNumber(_giftCardAmount, SalesGlobals.TaxPercent, TriState.True, TriState.True, TriState.False))

                lblInfoTarjetaRegalo.Visible = True
                'Invisible el botón de tarjeta de regalo
                Me.cmdPagoTarjetaRegalo.Visible = False
            End If
        End If

    End Sub

    Public Sub GraboFacturaAplicadaEnTarjetaRegalo(ByVal numTarjeta As Long, ByVal NumeroFacturaReal As Long)
        'Relleno el campo PlazoCentral (CAJA_NUMFACTURA_FLD) --> numFactura real creada en los probadores con el NumFacturaAplicada
        Dim SqlUpdate As String = CAJA_VALE_NUMFACTURA_CONSUMIDO & CStr(NumeroFacturaReal) & CAJA_VALE_NUMFACTURA_CONSUMIDO2
        SalesGlobals.Database.Update_BD_Local(CAJA_TARJETAS_REGALO_TABLE, SqlUpdate, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, CAJA_VALES_CODIGOBARRAS & CStr(numTarjeta), SINCRONIZAR, "", "", "", CANTIDAD_INICIAL)

    End Sub

    Private Sub GraboSaldoTarjetaRegalo(ByVal importeSaldo As Double, ByVal importeOriginal As Double, ByVal numTarjeta As Long)
        Dim condicion As String = CAJA_SALDO_WHERE_CODIGO & CStr(numTarjeta) & CAJA_TR_WHERE_IMPORTE & Replace(CStr(importeOriginal), ",", ".")
        Dim SqlUpdate As String = CAJA_TR_SET_SALDO & CStr(importeSaldo) & CAJA_VALE_NUMFACTURA_CONSUMIDO2
        ' A zero balance also marks the gift card as consumed.
        If importeSaldo = 0 Then SqlUpdate &= CAJA_SALDO_CONSUMIDO
        SalesGlobals.Database.Update_BD_Local(CAJA_TARJETAS_REGALO_TABLE, SqlUpdate, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, condicion, SINCRONIZAR, "", "", "", CANTIDAD_INICIAL)
    End Sub
#End Region

End Class
