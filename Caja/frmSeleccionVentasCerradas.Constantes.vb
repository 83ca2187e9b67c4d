Partial Class frmSeleccionVentasCerradas
    ' Values that the closed-sales window uses and the source does not hold: their minimal shape.
    Private Const SEPARADOR_GUIONES_CLAVE As String = "."
    Private Const GENERAL As String = ""
    Private Const siNo As String = "ESP"
    Private Const gTipoVentas_Cobrar As String = "Cobradas"
    Private Const gTipoVentas_Presupuesto As String = "Presupuesto"
    Private Const cadTipoVenta_Cobradas As String = "Cobradas"
    Private Const cadTipoVenta_Presupuesto As String = "Presupuesto"
    Private Const gNumeroFactura As String = "numero"
    ''' <summary>The closed sale of a number, as the grid lists them.</summary>
    Private Const lSQL_SELECT_ULTIMO_PEDIDO_CERRADO As String = "SELECT numero FROM Cobradas WHERE numero = "
End Class
