' The dialogs of the payment and the till options. Only their shape is here, as the callers use
' them: each opens and closes with Aceptar or Cancelar.

Public Class frmInfoDeuda
    Inherits frmDialogoCaja

    Public Sub New(ubicacion As Point, tamaño As Size, codCliente As Long, nombreCliente As String, total As Double)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmSelTarjetaRegalo
    Inherits frmDialogoCaja

    Public numTarjetaRegal As Long
    Public importeTotalVale As Double

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmBuscarEmail
    Inherits frmDialogoCaja

    Public CodCliente As Long
    Public Destinatario As String = ""
    Public RemitenteCorreo As String = ""
    Public NombreEmp As String = ""

    Public Sub New(ubicacion As Point, tamaño As Size, empleado As Object)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmObsFinalesVales_TarjetasRegalo
    Inherits frmDialogoCaja

    Public Sub New(vales As Boolean, ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmGastos
    Inherits frmDialogoCaja

    Public Sub New(ubicacion As Point, tamaño As Size, clave As Object)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmCajaInicial
    Inherits frmDialogoCaja

    Public Sub New(ubicacion As Point, tamaño As Size, clave As Object)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmPresupuestos
    Inherits frmDialogoCaja

    Public Valor As Long

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class

Public Class frmProcesoIrreversible
    Inherits frmDialogoCaja

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
    End Sub
End Class
