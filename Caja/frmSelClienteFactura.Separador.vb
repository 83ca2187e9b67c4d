Partial Class frmSelClienteFactura
    ''' <summary>The separator of the customer search's answer (Buscar.Clientes: "code:name").</summary>
    Private NotInheritable Class Conexion
        Public Const c_separador_campo As String = ":"
    End Class
End Class
