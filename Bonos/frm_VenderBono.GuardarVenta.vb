Imports System.Data.OleDb
Imports BonoReferences
Imports Ticket

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Confirms the sale. The order matters: discount, then the sale records, then ticket, drawer
    ''' and invoice, then voucher marking, and last the debt and client status. The form closes with
    ''' OK only when nothing throws.
    ''' </summary>
    Private Sub SaveSale()

        Dim lFac As Long

        ' The Tag holds the list price and the Text holds the charged price. For example, a Tag of
        ' 100 and a Text of 80 give 1 - 0.8, which is shown as a 20.00% discount.
        If CDbl(txtPrecio.Tag) > CDbl(txtPrecio.Text) Then ' Hay descuento ...
            Dim dPctDesc As Double = 0
            dPctDesc = 1 - (CDbl(txtPrecio.Text) / CDbl(txtPrecio.Tag))
            dPctDesc = dPctDesc * 100
            ' The Tag takes the charged price, so a later comparison here finds no discount.
            txtPrecio.Tag = txtPrecio.Text
            txtDesc.Text = FormatNumber(dPctDesc, 2, TriState.False, TriState.False, TriState.False)
        End If

        ' In this branch lFac is the invoice of the sale being changed.
        If _isDebtMode Then
            lFac = CLng(txtNumFactura.Text)
            UpdateSaleWithDebt()
            UpdateSaleWithoutDebt()
            FinalizeDebtSale()
        Else
            ' One invoice number is fetched once and shared by the service entry, the sale and the
            ' voucher records.
            lFac = _
                _sale.ObtenerNumFacReal(_dbConnection, True)
            ' This call resets txtPrecio to UnitPrice × sessions. SaveSaleRecord and the price checks
            ' below then read that undiscounted total, and the discount stays in txtDesc.Text.
            SaveServiceEntry(lFac)
            SaveSaleRecord(lFac)
            SaveVoucherInfo(lFac)
        End If

        If chkImprimir.Checked Then
            ' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            ' REGLA PARA MOMENTO PAGO MIXTO:
            Dim bIgnorarFPago_A_Periodico As Boolean
            Dim sDatoEntrega As String
            Dim sDatoCambio As String
            Dim MiTicket As Ticket.Imprimir
            bIgnorarFPago_A_Periodico = False
            sDatoEntrega = _
                FormatNumber(0, _decimalDigits, TriState.False, TriState.False, TriState.False)
            sDatoCambio = _
                FormatNumber(0, _decimalDigits, TriState.False, TriState.False, TriState.False)

            ' For a mixed payment, the amount handed over is card plus cash, and an empty box
            ' counts as 0.
            If frPagoMixto.Visible Then
                sDatoEntrega = _
                If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0) + _
                If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0)
                sDatoCambio = _
                If(txtMixtoCambio.Text.Length > 0, CDbl(txtMixtoCambio.Text), 0)
            Else
                sDatoEntrega = _
                    IIf(txtEntrega.Text.Length > 0, txtEntrega.Text, 0)
                sDatoCambio = _
                        IIf(txtCambio.Text.Length > 0, txtCambio.Text, 0)
            End If
            ' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            ' Creamos el Objeto TICKET
            MiTicket = New Imprimir(_dbConnection, _
                                               AppSettings.ModuloImpresion, _
                                               CInt(_decimalDigits))
            MiTicket.ImprimirTicket(_nombreFormaPago, _
                                                   _selectedIndex, _
                                                   lFac, _
                                                   sDatoEntrega, _
                                                   sDatoCambio, _
                                                   _observacionesItem, _
                                                   _languageCode, _
                                                   False, _
                                                   False)
        End If

        ' The drawer opens after the ticket is printed.
        If chkCajetin.Checked Then _sale.AbrirCajetin(_dbConnection, AppSettings.ModuloActivo)

        ' Impresión de Factura:
        If chk_Factura.Checked Then
            Dim pos As Point
            Dim tam As Size
            pos = _
                New Point(CInt(Me.Width / 2 - 180), _
                                        CInt(Me.Height / 2 - 60))
            tam = _
                New Size(400, 200)

            ' The invoice uses its own database connection, opened only for CrearFactura and
            ' closed right after.
            Dim miConex = _
                New OleDbConnection( _
                    "Provider=Microsoft.JET.OLEDB.4.0; " & _
                    "data source = " & Application.StartupPath & RutaBD)
            miConex.Open()

            Dim oFactura As ImprimirFactura
            oFactura = _
                New ImprimirFactura(AppSettings.ModuloActivo, _
                                                      miConex, _
                                                      pos, _
                                                      tam, _
                                                      _colorizer, _
                                                      AppSettings.FormScaler, _
                                                      AppSettings.Long_Header)

            oFactura.CrearFactura(lFac)


            miConex.Close()


        End If

        ' Hacemos de esta venta un Vale Normativa:
        If ch_Normativa.Checked Then
            ' A regulatory voucher is marked with True. Otherwise it is marked with False only
            ' when the report box is ticked, and with neither box ticked nothing is marked.
            SaveBonus(lFac, True)
        Else
            ' Si no es Normativa, marcamos ó no según Check de "Reportar Datos".
            If chImpReport.Checked Then SaveBonus(lFac, False)
        End If

        If _isDebtMode = True Then
            ' Puede ser por pago periódico. Si lo es, generamos la deuda. 
            Dim dImporteMes As Double
            dImporteMes = CalculateBalanceDue()
            ' A debt is only created for a positive amount due.
            If dImporteMes > 0 Then
                _sale.GenerarDeuda(_dbConnection, lFac, dImporteMes, False)
                ' Si el precio total del bono es igual al importe mensual pactado,
                ' entonces ponemos al cliente de primeras "En Reserva", de lo contrario,
                ' el pago del bono se entregaria como credito al cliente y se podria 
                ' usar mas adelante (y el cliente pasaria a 'En Reserva' una vez 
                ' consumidos los pagos del bono).
                If CDbl(txtPrecio.Text) = dImporteMes Then
                    _dbConnection.Update_BD_Local("CLIENTES", "Status = 'E'", UserName, IsLocalMode, "F_Tck = " & CStr(lFac), CBool(1), "", "", "", CLng(0))
                Else   ' Caso de pagar el bono a un mes de precio de tarifa y con 'credito excedente':
                    _dbConnection.Update_BD_Local("CLIENTES", "Status = 'P'", UserName, IsLocalMode, "F_Tck = " & CStr(lFac), CBool(1), "", "", "", CLng(0))

                    ' INSERCION EN T_LLAM DEL ABONO DE CREDITO:
                    Dim sCmd As String
                    ' Fields in these records are separated by "%@". For example, a price of 120
                    ' with 40 a month records a credit of 80 and a charge of 40.
                    sCmd = "REGISTRO ABONO DE CREDITO%@" & lblNomFPago.Tag & "%@"
                    sCmd = sCmd & "en FACTURA " & CStr(lFac) & "%@"
                    sCmd = sCmd & ResourceStrings.ReadString(28073) & CStr(CDbl(txtPrecio.Text) - dImporteMes) & "%@"
                    _dbConnection.Insert_BD_Local("T_LLAM", sCmd, UserName, IsLocalMode, "")

                    sCmd = "REGISTRO CARGO ABONO DE CREDITO%@"
                    sCmd = sCmd & "en FACTURA " & CStr(lFac) & "%@"
                    sCmd = sCmd & ResourceStrings.ReadString(28073) & CStr(dImporteMes) & "%@"
                    _dbConnection.Insert_BD_Local("T_LLAM", sCmd, UserName, IsLocalMode, "")

                End If

            End If
        End If

        ' The result is set before Close so the caller can tell a confirmed sale from a cancelled
        ' one.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds one "%@"-separated record of the service sale and inserts it into the table named by
    ''' resource 28303.
    ''' </summary>
    Private Sub SaveServiceEntry(ByVal lFac As Long)
        Dim sCand As String = ""
        Dim dbImpuestoCalculado As Double, dbPrecio As Double
        ' Val gives 0 for non-numeric text, so the price reset below would become 0.
        Dim nNumSes As Integer = CInt(Val(txtNumSesiones.Text)) ' dejamos el valor numérico, sin cadenas.

        ' The tax is worked out with the real setting: taken out of a tax-inclusive price, or
        ' added on top of a net one. The same setting decides below whether that tax is taken
        ' off the price.
        _taxIncluded = CBool(_sale.ObtenerImpuestoIncluido(_dbConnection))
        dbImpuestoCalculado = _
            _sale.ObtenerValorImpuesto(_taxIncluded, CDbl(txtPrecio.Text), TaxRate)
        ' The price and tax are taken before txtPrecio is overwritten, so the record keeps the
        ' price actually charged.
        dbPrecio = IIf(txtPrecio.Text.Length = 0, "0", txtPrecio.Text)

        Dim dbDescCalculado As Double = _
        CDbl(txtDesc.Tag)

        ' For example, a unit price of 15 and 10 sessions give 150, rounded to _decimalDigits.
        txtPrecio.Text = FormatNumber(UnitPrice * nNumSes, _decimalDigits, TriState.False, TriState.False, TriState.False)
        txtPrecio.Tag = FormatNumber(UnitPrice * nNumSes, _decimalDigits, TriState.False, TriState.False, TriState.False)

        ' Si el impuesto esta incluido, se lo restamos al precio para hacer el calculo correcto
        If _taxIncluded Then
            dbPrecio -= dbImpuestoCalculado
        End If

        sCand = ResourceStrings.ReadString(22280) & txtServicio.Tag & "%@"
        sCand = sCand & ResourceStrings.ReadString(22295) & txtServicio.Text & "%@"
        sCand = sCand & ResourceStrings.ReadString(22331) & txtNumSesiones.Text & "%@"
        sCand = sCand & ResourceStrings.ReadString(22350) & CStr(dbPrecio) & "%@"
        sCand = sCand & "en FACTURA " & CStr(lFac) & "%@"
        sCand = sCand & ResourceStrings.ReadString(22386) & txtDesc.Tag & "%@"
        sCand = sCand & ResourceStrings.ReadString(22426) & CStr(UnitPrice) & "%@"
        sCand = sCand & ResourceStrings.ReadString(22474) & CStr(dbImpuestoCalculado) & "%@"
        sCand = sCand & ResourceStrings.ReadString(22510) & CStr(TaxRate) & "%@"
        sCand = sCand & ResourceStrings.ReadString(22562) & CStr(VoucherId) & "%@"
        sCand = sCand & ResourceStrings.ReadString(22610) & Observation & "%@"
        sCand &= ResourceStrings.ReadString(28154)
        sCand &= ResourceStrings.ReadString(28181)
        sCand &= ResourceStrings.ReadString(28224)
        ' The closing field depends on whether the service type matches resource 3265.
        If ServiceType = ResourceStrings.ReadString(3265) Then
            sCand &= ResourceStrings.ReadString(28247)
        Else
            sCand &= ResourceStrings.ReadString(28274)
        End If

        _dbConnection.Insert_BD_Local(ResourceStrings.ReadString(28303), sCand, UserName, IsLocalMode, "")

    End Sub
End Class
