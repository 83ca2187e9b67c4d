Namespace FacturacionElectronicaPV

    ''' <summary>
    ''' The electronic-invoicing printer of the till, a module that is not in the source. 012's
    ''' layout designer only declares a field of this type; nothing calls a member of it.
    ''' </summary>
    Public Class Imprimir
    End Class
End Namespace
