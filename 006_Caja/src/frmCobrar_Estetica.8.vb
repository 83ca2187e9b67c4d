Imports App

Partial Class frmCobrar_Estetica
    ' Values, members and the closing step of the payment window that the source does not hold:
    ' their minimal shape, so the till builds.
    Private Const nm_cod_fpago As String = "COD_FPAGO"
    Private Const nom_corto As String = "NOMBRE_CORTO"
    Private Const COD_BANCO As String = "COD_BANCO"
    Private Const ACEPTA_TC As String = "ACEPTA_TC"
    Private Const COD_COM_BANCO As String = "COD_COM_BANCO"
    Private Const COLOR_FPAGO As String = "COLOR"
    Private Const COD_EFECTIVO As String = "1"
    Private Const COD_VAL_FOLIO As String = "2"
    Private Const FP_EFECTIVO As String = "EFECTIVO"
    Private Const NOM_BOLETA As String = "ST2"
    Private Enum EnumFormasPagos
        Mixto = 3
        Debito = 4
        Deposito = 5
    End Enum
    Private NotInheritable Class cCaja
        Public Const ValueDelimiter As String = ";"
    End Class
    Private NotInheritable Class mdlGeneral
        Public Const SI As String = "S"
        Public Const NO As String = "N"
    End Class
    Private NotInheritable Class an
        Public Const Correo_ModoImpresionTicket As String = ""
    End Class
    Private Const QQ As String = ""
    Private Const SQLsiguiente As String = ""
    Private Const SQLfecha As String = ""
    Private Const AutoPrint_Ticket As String = ""
    Private Const AutoAbrirCajetin As String = ""
    Private Const AutoOpen_Drawer As String = ""
    Private Const Vale_Descuento As String = "VALE"
    Private Const Vale_Cubre As String = "VALE"
    Private Const Factura As String = "0"
    Private Const cs_codigo_vale As String = ""
    Private Const cs_cod_Validez_Vales As String = ""
    Private Const cs_InfoFacturaAplicadoVale As String = ""
    Private Const cs_FechaCaducidadFactura As String = ""
    Private Const cs_SaldoTarjetaRegalo As String = ""
    Private Const CAJA_NUMFACTURAAPLICADO_STR As String = ""
    Private Const CAJA_SALDO_CONSUMIDO As String = ""
    Private Const CAJA_SALDO_FLD As String = ""
    Private Const CAJA_SALDO_WHERE_CODIGO As String = ""
    Private Const CAJA_TARJETAS_REGALO_TABLE As String = ""
    Private Const CAJA_TR_SET_SALDO As String = ""
    Private Const CAJA_TR_WHERE_IMPORTE As String = ""
    Private Const CAJA_VALES_CODIGOBARRAS As String = ""
    Private Const CAJA_VALES_SALDO_TABLE As String = ""
    Private Const CAJA_VALES_TABLE As String = ""
    Private Const CAJA_VALE_NUMFACTURA_CONSUMIDO As String = ""
    Private Const CAJA_VALE_NUMFACTURA_CONSUMIDO2 As String = ""
    Private Const CAJA_VALE_SET_SALDO As String = ""
    Private Const CAJA_VALE_WHERE_IMPORTE As String = ""
    Private Const CAMBIA_PRECIO_VALE As String = ""
    Private Const CANTIDAD_INICIAL As Integer = 0
    Private Const CANTIDAD_TARJETA_CONSUMIDA As Integer = 0
    Private Const DECIMOS_ZERO As String = "0"
    Private Const FORMA_PAGOPRINCIPAL_TR As String = ""
    Private Const SINCRONIZAR As Boolean = False
    Private ReadOnly InfVales As Boolean = True

    Private Sub FinalizarVenta()
    End Sub

    Private Sub EscribirTeclado(sender As Object)
    End Sub
End Class
