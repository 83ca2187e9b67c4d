Imports System.Data.OleDb
Imports App

Partial Class frmCobrar_Estetica
    ' The payment methods (TBL_FORMAS_PAGO) and the codes the window tells apart: cash (which takes
    ' cash and card together in the mixed frame), a voucher folio, debit card and deposit money.
    Private Const nm_cod_fpago As String = "COD_FPAGO"
    Private Const nom_corto As String = "NOMBRE_CORTO"
    Private Const COD_BANCO As String = "COD_BANCO"
    Private Const ACEPTA_TC As String = "ACEPTA_TC"
    Private Const COD_COM_BANCO As String = "COD_COM_BANCO"
    Private Const COLOR_FPAGO As String = "COLOR"
    Private Const COD_EFECTIVO As String = "1"
    Private Const COD_VAL_FOLIO As String = "2"
    Private Const FP_EFECTIVO As String = COD_EFECTIVO
    ''' <summary>The printer format of a boleta, as optBoleta sets it.</summary>
    Private Const NOM_BOLETA As String = "Estándar"
    Private NotInheritable Class EnumFormasPagos
        Public Const Mixto As String = COD_EFECTIVO
        Public Const Debito As String = "4"
        Public Const Deposito As String = "5"
    End Class
    Private NotInheritable Class cCaja
        Public Const ValueDelimiter As String = ";"
    End Class
    Private NotInheritable Class mdlGeneral
        Public Const SI As String = "S"
        Public Const NO As String = "N"
    End Class

    ' The user's ticket and drawer settings: the till reads them through hidden SQL
    ' (SalesGlobals.LoadSessionSettings), so where they are written is hidden too: empty.
    Private NotInheritable Class an
        Public Const Correo_ModoImpresionTicket As String = ""
    End Class
    Private Const QQ As String = ""
    Private Const SQLsiguiente As String = ""
    Private Const SQLfecha As String = ""
    Private Const AutoPrint_Ticket As String = ""
    Private Const AutoAbrirCajetin As String = ""
    Private Const AutoOpen_Drawer As String = ""

    ' Vouchers: a voucher's code is the invoice that handed it out (Vales, as Venta.guardoVale
    ' writes it); it serves a later purchase of at least its min_prox_compra, its IMPORTE_BASE is
    ' what is left of it, and the invoice it was spent on is kept. Gift cards (TarjetasRegalo) are
    ' keyed and spent the same way, their balance in saldo.
    Private Const Vale_Descuento As String = "VALE"
    Private Const Vale_Cubre As String = "VALE"
    Private Const Factura As String = "0"
    Private Const cs_codigo_vale As String = "SELECT IMPORTE_BASE AS precio, hasta AS fecha_caducidad, NumFacturaAplicado FROM Vales WHERE NumFactura = "
    Private Const cs_cod_Validez_Vales As String = " AND min_prox_compra <= "
    Private Const cs_InfoFacturaAplicadoVale As String = "SELECT Fecha_Cierre AS fecha, Hora AS hora, usu_cierre AS codempleado FROM Facturas_Cabecera WHERE Num_Factura = "
    Private Const cs_FechaCaducidadFactura As String = "SELECT hasta AS fecha_caducidad FROM Vales WHERE NumFactura = "
    Private Const cs_SaldoTarjetaRegalo As String = "SELECT saldo FROM TarjetasRegalo WHERE NumFactura = "
    Private Const CAJA_NUMFACTURAAPLICADO_STR As String = "NumFacturaAplicado"
    Private Const CAJA_SALDO_CONSUMIDO As String = "USADO = True;"
    Private Const CAJA_SALDO_FLD As String = "saldo"
    Private Const CAJA_SALDO_WHERE_CODIGO As String = "NumFactura = "
    Private Const CAJA_TARJETAS_REGALO_TABLE As String = "TarjetasRegalo"
    Private Const CAJA_TR_SET_SALDO As String = "saldo = "
    Private Const CAJA_TR_WHERE_IMPORTE As String = " AND saldo = "
    Private Const CAJA_VALES_CODIGOBARRAS As String = "NumFactura = "
    Private Const CAJA_VALES_SALDO_TABLE As String = "Vales"
    Private Const CAJA_VALES_TABLE As String = "Vales"
    Private Const CAJA_VALE_NUMFACTURA_CONSUMIDO As String = "NumFacturaAplicado = "
    Private Const CAJA_VALE_NUMFACTURA_CONSUMIDO2 As String = ";"
    Private Const CAJA_VALE_SET_SALDO As String = "IMPORTE_BASE = "
    Private Const CAJA_VALE_WHERE_IMPORTE As String = " AND IMPORTE_BASE = "
    ''' <summary>The mark in the voucher and gift card labels that their amount takes.</summary>
    Private Const CAMBIA_PRECIO_VALE As String = "#PRECIO#"
    Private Const CANTIDAD_INICIAL As Integer = 0
    Private Const CANTIDAD_TARJETA_CONSUMIDA As Integer = 0
    Private Const DECIMOS_ZERO As String = "0"
    Private Const FORMA_PAGOPRINCIPAL_TR As String = "TARJETA REGALO"
    Private Const SINCRONIZAR As Boolean = False
    ''' <summary>The final notes that Button13 (Abono) edits are those of the vouchers.</summary>
    Private ReadOnly InfVales As Boolean = True

    ''' <summary>The payment of cash and card together, as Venta.GrabarCabecera_Factura names it.</summary>
    Private Const FORMA_PAGO_MIXTA As String = "MIXTO"

    ''' <summary>
    ''' Closes the sale on screen (SalesGlobals.DefaultRate): its open header takes what was handed
    ''' over, and the invoice or boleta is written from it with the payment (a mixed payment writes
    ''' its cash and card rows) and its shared lines; the voucher, gift card and deposit money used
    ''' are spent, what is left unpaid becomes debt, the sale leaves the active ones, and the ticket
    ''' and the drawer follow their boxes. Total, Entrega, Devolucion and FormaPago then hold what
    ''' the till shows of it.
    ''' </summary>
    Private Sub FinalizarVenta()
        Dim bd As Utilidades.ConexionBD = SalesGlobals.Database
        Dim venta As Venta = SalesGlobals.Sale
        Dim numVenta As Long = SalesGlobals.DefaultRate
        Dim esBoleta As Boolean = optBoleta.Checked
        Dim total As Double = If(txtTotal.Text.Length > 0, CDbl(txtTotal.Text), 0)
        Dim tarjeta As Double = 0
        Dim entregado As Double
        If frPagoMixto.Visible Then
            If txtMixtoTarjeta.Text.Length > 0 Then tarjeta = CDbl(txtMixtoTarjeta.Text)
            If txtMixtoEfectivo.Text.Length > 0 Then entregado = CDbl(txtMixtoEfectivo.Text)
            entregado += tarjeta
        ElseIf txtEntrega.Text.Length > 0 Then
            entregado = CDbl(txtEntrega.Text)
        End If
        ' Closing with nothing handed over pays the whole total with the chosen payment.
        If entregado = 0 And Not _leaveAsDebt Then entregado = total
        Dim formaPago As String = lblNomFPago.Text
        If tarjeta > 0 Then formaPago = FORMA_PAGO_MIXTA
        Dim cambio As Double = Math.Max(entregado - total, 0)
        Dim deuda As Double = If(_leaveAsDebt, Math.Max(total - entregado, 0), 0)

        Using cmd As New OleDbCommand("UPDATE Facturas_Cabecera_Temp SET CantidadEntregada = ?, CantidadDevuelta = ?, PagoTarjeta = ?, VentaEndeudada = ? WHERE Num_Factura = ?", SalesGlobals.DbConnection)
            For Each valor As Object In New Object() {entregado, cambio, tarjeta, If(deuda > 0, mdlGeneral.SI, mdlGeneral.NO), numVenta}
                cmd.Parameters.Add(New OleDbParameter("", valor))
            Next
            cmd.ExecuteNonQuery()
        End Using
        ' The invoice customer picked (frmSelClienteFactura) is the header's.
        If chkFactura.Checked Then
            Using cmd As New OleDbCommand("UPDATE Facturas_Cabecera_Temp SET IdCliente = ? WHERE Num_Factura = ?", SalesGlobals.DbConnection)
                cmd.Parameters.Add(New OleDbParameter("", _customer.RecordId))
                cmd.Parameters.Add(New OleDbParameter("", numVenta))
                cmd.ExecuteNonQuery()
            End Using
        End If

        ' A sale reopened after closing keeps its invoice number; a new one is recorded as closed
        ' into its invoice (ventatempcerrada, which VentaYaCerrada reads).
        Dim numFactura As Long
        Dim yaCerrada As Boolean = venta.VentaYaCerrada(bd, numVenta, numFactura)
        If Not yaCerrada Then
            numFactura = venta.ObtenerNumFacReal(bd, esBoleta)
            Using cmd As New OleDbCommand("INSERT INTO ventatempcerrada (NumVentaTemporal, NumVentaAnterior, fechahistorica, FormaPago) VALUES (?, ?, ?, ?)", SalesGlobals.DbConnection)
                For Each valor As Object In New Object() {numVenta, numFactura, _saleDate, Val(CStr(lblNomFPago.Tag))}
                    cmd.Parameters.Add(New OleDbParameter("", valor))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End If
        venta.GrabarCabecera_Factura(bd, SalesGlobals.ClientTag, numFactura, numVenta, formaPago, tarjeta, yaCerrada, False, _saleDate, txtObsVenta.Text, _importeVale, _giftCardAmount, esBoleta)
        venta.GrabarDetalle_FacturaCompartida(bd, numFactura, numVenta, esBoleta)

        If _appliedVoucher > 0 Then
            GraboFacturaAplicadaEnValesDescuento(_appliedVoucher, numFactura)
            GraboSaldoVale(_voucherBalance, _voucherOriginal, _appliedVoucher)
        End If
        If _giftCard > 0 Then
            GraboFacturaAplicadaEnTarjetaRegalo(_giftCard, numFactura)
            GraboSaldoTarjetaRegalo(_giftCardBalance, _importeTarjetaOriginal, _giftCard)
            GraboinformacionVentaenTarjetaRegalo(_giftCard, numFactura, _giftCardAmount, _importeTarjetaOriginal, _saleDate)
        End If
        If _depositUsed Then
            venta.VentaConDinDeposito(bd, numFactura, _depositAmount)
            venta.AumentarDinDeposito(bd, _customerCode, -_depositAmount)
        End If
        ' A sale paid with "vale" hands the customer a voucher for its amount, valid from today for
        ' as many days as the gift cards (unlimited when none are set).
        If _handOutVoucher Then
            venta.guardoVale(bd, numFactura, total, 0, Date.Today, If(SalesGlobals.SecondQuota > 0, Date.Today.AddDays(SalesGlobals.SecondQuota), Nothing), 0)
        End If
        If deuda > 0 Then venta.GenerarDeuda(bd, numFactura, deuda, esBoleta)

        Using cmd As New OleDbCommand("DELETE FROM Venta WHERE CODIGO_VENTA = ?", SalesGlobals.DbConnection)
            cmd.Parameters.Add(New OleDbParameter("", numVenta))
            cmd.ExecuteNonQuery()
        End Using

        If chkImprimirTicket.Checked Then
            Dim miTicket As New Ticket.Imprimir(bd, "", SalesGlobals.TaxPercent)
            miTicket.ImprimirTicket(formaPago, 0, numFactura, FormatNumber(entregado, SalesGlobals.TaxPercent), FormatNumber(cambio, SalesGlobals.TaxPercent), txtObsVenta.Text, SalesGlobals.BranchCode, False, False)
        End If
        If chk_Cajetin.Checked Then venta.AbrirCajetin(bd, SalesGlobals.DbConnection)

        _total = total
        _amountHandedOver = entregado
        _change = cambio
        _paymentMethod = formaPago
    End Sub

    ''' <summary>
    ''' The payment buttons (cash, cheque, cards, mixed, currencies…) write their payment, named by
    ''' their Tag, as the chosen one, as a payment tile does.
    ''' </summary>
    Private Sub EscribirTeclado(sender As Object)
        SeleccionFPago(CStr(sender.Tag), CStr(sender.Tag))
    End Sub
End Class
