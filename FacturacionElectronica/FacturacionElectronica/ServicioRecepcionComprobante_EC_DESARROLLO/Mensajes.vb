Namespace FacturacionElectronica.ServicioRecepcionComprobante_EC_DESARROLLO

    ''' <summary>
    ''' The message and data types that the receipt-validation contract names, which its generated
    ''' reference held and this source lacks. Nothing in the program calls the service, so they
    ''' carry no members.
    ''' </summary>
    Public Class validarComprobante
    End Class

    Public Class validarComprobanteResponse
    End Class

    Public Class mensaje
    End Class

    Public Class comprobante
    End Class

End Namespace
