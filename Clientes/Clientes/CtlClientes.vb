Namespace Clientes

    ''' <summary>
    ''' The customers' shared members, which the till (006, frm_Caja.Cliente.vb) imports; it calls none of
    ''' them, so the class holds none.
    ''' </summary>
    Public Class CtlClientes
    End Class
End Namespace
