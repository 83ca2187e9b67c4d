Partial Class frmAbonoVenta
    ' Values that the refund window uses and the source does not hold: their minimal shape.
    Private Const cero As Integer = 0
    Private Const uno As Integer = 1
    Private Const vacio As String = ""
    Private Const EMPTY As String = ""
    Private ReadOnly NEGRO As String = Color.Black.Name
    Private ReadOnly cantidadCantSelectDel As String = ""
    Private ReadOnly texto As String = ""

    Private NotInheritable Class frmMenuPrincipal
        Public Shared ReadOnly factura_recibo As String = ""
    End Class
End Class
