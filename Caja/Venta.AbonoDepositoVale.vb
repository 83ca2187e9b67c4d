' Records the money side of returns and vouchers for a sale: a credit-note header copied from an
' existing invoice, changes to a customer's deposit balance, the deposit amount spent on an
' invoice, and a discount voucher tied to an invoice. Each method takes an open ConexionBD and
' builds a string of "field = value;" pairs, which it hands to the local insert or update helpers.
' The methods share no state beyond the branch code and temporary flag of this Venta, and none
' needs another to run first.
Imports System.Data.OleDb
Imports Utilidades
Imports App

Partial Public Class Venta

    ''' <summary>
    ''' Copies the header of invoice NumVenta into FacturasVenta_Abonos under the new numbers
    ''' numAbono and NumFacturaAbono. If that invoice is not found, nothing is written.
    ''' </summary>
    Public Sub GrabarCabecera_Abono(ByVal bd As ConexionBD, ByVal identificador As String, ByVal numAbono As Long, ByVal NumVenta As Long, ByVal formaPago As Long, ByVal EntregaTarjeta As Double, ByVal NumFacturaAbono As Long, ByVal EsBoleta As Boolean)
        Dim consulta As String
        ' The credit note's FechaEntrada comes from AsignarDiaVenta, not from the original
        ' invoice.
        Dim fechaVenta As Date = AsignarDiaVenta(bd, identificador)
        Dim rs As OleDbDataReader = bd.ConsultaBD("SELECT * FROM FacturasVenta where NumFactura=" & NumVenta)
        If rs.Read Then
            consulta = "NumAbono = " & numAbono & ";"
            consulta = consulta & "NumFactura = " & NumFacturaAbono & ";"
            consulta = consulta & "ENTREGASACTUAL = " & rs("ENTREGASACTUAL") & ";"
            ' Nullable numeric columns are written as -1 instead of an empty value.
            consulta = consulta & "Dinero_dev = " & IIf(IsDBNull(rs("Dinero_dev")), -1, rs("Dinero_dev")) & ";"
            consulta = consulta & "Codigo_Cliente = " & IIf(IsDBNull(rs("Codigo_Cliente")), -1, rs("Codigo_Cliente")) & ";"
            consulta = consulta & "Telefono = " & rs("Telefono") & ";"
            consulta = consulta & "Dinero_Fin = " & IIf(IsDBNull(rs("Dinero_Fin")), -1, rs("Dinero_Fin")) & ";"
            ' The amount paid is stored negated, so an original ACUENTA of 50 becomes -50 on the
            ' credit note.
            consulta = consulta & "ACUENTA = " & -rs("ACUENTA") & ";"
            consulta = consulta & "nDESCUENTO = " & IIf(IsDBNull(rs("nDESCUENTO")), -1, rs("nDESCUENTO")) & ";"
            ' HoraSalida is the current time, while HoraEntrada keeps the original invoice's time.
            consulta = consulta & "HoraSalida = " & System.DateTime.Now.ToShortTimeString & ";"
            consulta = consulta & "TOTAL = " & rs("TOTAL") & ";"
            consulta = consulta & "FORMAPAGO = " & formaPago & ";"
            consulta = consulta & "HoraEntrada = " & Format(rs("HoraEntrada"), "HH:mm:ss") & ";"
            consulta = consulta & "VALOR_FABRICA = " & rs("VALOR_FABRICA") & ";"
            consulta = consulta & "ENTREGA_TARJETA = " & EntregaTarjeta & ";"
            ' Only forma de pago 6 leaves an amount pending: ACUENTA 100 with EntregaTarjeta 30
            ' gives PENDIENTE 70. Every other value gives 0.
            If formaPago = 6 Then
                consulta = consulta & "PENDIENTE = " & FormatNumber(CDbl(rs("ACUENTA")) - EntregaTarjeta, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.False) & ";"
            Else
                consulta = consulta & "PENDIENTE = 0;"
            End If
            consulta = consulta & "NumAlbaran = " & rs("NumAlbaran") & ";"
            consulta = consulta & "PagoParcial = " & IIf(rs("PagoParcial") = 1, 1, 0) & ";"
            consulta = consulta & "FechaEntrada = " & fechaVenta.ToShortDateString() & ";"
            consulta = consulta & "PuntosGenerados = " & rs("PuntosGenerados") & ";"
            consulta = consulta & "Baja = " & IIf(rs("Baja") = 1, 1, 0) & ";"
            consulta = consulta & "ValorRecompensa = " & rs("ValorRecompensa") & ";"
            consulta = consulta & "VALOR_VENTA = " & rs("VALOR_VENTA") & ";"
            consulta = consulta & "Situacion = 1;"
            consulta = consulta & "cambio = 0;"
            consulta = consulta & "EsBoleta = " & EsBoleta & ";"
            ' For a real customer (code above 0), the last purchase date is set to today before
            ' the credit note row is inserted.
            If Not IsDBNull(rs("CODIGO_CLIENTE")) AndAlso rs("CODIGO_CLIENTE") > 0 Then
                Dim datosCliente As String = "FECHA_ULTIMA_COMPRA = " & System.DateTime.Now.Date & ";"
                bd.Update_BD_Local("CLIENTES", datosCliente, Me.BranchCode, Me.IsTemporary, "CODIGO=" & rs("CODIGO_CLIENTE") & " AND CODIGO_SUCURSAL='" & Me.BranchCode & "'", False, "", "", "", 0)
            End If
            bd.Insert_BD_Local("FacturasVenta_Abonos", consulta, Me.BranchCode, Me.IsTemporary, "")
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Adds importe, which may be negative, to the customer's deposit balance. A null balance
    ''' counts as 0.
    ''' </summary>
    Public Sub AumentarDinDeposito(ByVal bd As ConexionBD, ByVal codigoCliente As Long, ByVal importe As Double)
        Dim rs As Data.OleDb.OleDbDataReader = bd.ConsultaBD("SELECT * FROM CLIENTES WHERE CODIGO=" & codigoCliente)
        If rs.Read Then
            Dim dineroInicial As Double = CDbl(IIf(IsDBNull(rs("DINERO_DEPOSITO")), 0, rs("DINERO_DEPOSITO")))
            Dim dinero_tras_venta As Double = dineroInicial + importe
            ' The result never goes below MIN_DINERO_DEPOSITO. For example, 20 plus -30 gives -10,
            ' which is raised to that minimum whenever -10 is under it.
            If dinero_tras_venta < MIN_DINERO_DEPOSITO Then dinero_tras_venta = MIN_DINERO_DEPOSITO
            Dim consulta As String = "DINERO_DEPOSITO = " & dinero_tras_venta & ";"
            rs.Close()
            bd.Update_BD_Local("CLIENTES", consulta, Me.BranchCode, Me.IsTemporary, "CODIGO = " & codigoCliente, False, "", "", "", 0)
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Overwrites DinDepositoConsumido on the invoice with the given value rather than adding to
    ''' it.
    ''' </summary>
    Public Sub VentaConDinDeposito(ByVal bd As ConexionBD, ByVal numFactura As Long, ByVal ValorConsumoDinDeposito As Double)
        bd.Update_BD_Local("FacturasVenta", "DinDepositoConsumido = " & ValorConsumoDinDeposito & ";", Me.BranchCode, Me.IsTemporary, "NumFactura=" & numFactura, False, "", "", "", 0)
    End Sub

    ''' <summary>
    ''' Saves a voucher for the invoice that starts out unused (USADO = 0), valid from desde to
    ''' hasta, with a minimum amount for the next purchase.
    ''' </summary>
    Public Sub guardoVale(ByVal bd As ConexionBD, ByVal NumFactura As Long, ByVal IMPORTE As Double, ByVal descuento As Double, ByVal desde As Date, ByVal hasta As Date, ByVal minproxCompra As Double)

        Dim consulta As String = "NumFactura = " & NumFactura & ";"
        consulta = consulta & "IMPORTE_BASE = " & IMPORTE & ";"
        consulta = consulta & "nDESCUENTO = " & descuento & ";"
        consulta = consulta & "desde = " & desde.ToShortDateString() & ";" ' estamos forzando a string, para que no aparezca tipo mes dia
        consulta = consulta & "hasta = " & hasta.ToShortDateString() & ";" ' estamos forzando a string, para que no aparezca tipo mes dia
        consulta = consulta & "min_prox_compra = " & minproxCompra & ";"
        consulta = consulta & "USADO = 0;"

        ' Deleting first replaces any voucher rows already stored for this invoice instead of
        ' adding another.
        bd.Delete_BD_Local(TablasBD.VALES, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "NumFactura = " & NumFactura)
        bd.Insert_BD_Local(TablasBD.VALES, consulta, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "")
    End Sub

End Class
