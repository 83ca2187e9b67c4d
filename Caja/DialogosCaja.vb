Imports App

''' <summary>
''' The till's small dialogs: each opens at the place and size its caller gives (over a panel of
''' the till), coloured as the program's windows are, and closes with Aceptar (OK) or Cancelar.
''' </summary>
Public Class frmDialogoCaja
    Inherits Form

    Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Size = New Size(100, 40), .DialogResult = DialogResult.OK}
    Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Size = New Size(100, 40), .DialogResult = DialogResult.Cancel}

    Public Sub New()
    End Sub

    Public Sub New(ubicacion As Point, tamaño As Size)
        Name = Me.GetType.Name
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        Location = ubicacion
        Size = New Size(Math.Max(tamaño.Width, 240), Math.Max(tamaño.Height, 120))
        cmdAceptar.Location = New Point(12, ClientSize.Height - 52)
        cmdCancelar.Location = New Point(124, ClientSize.Height - 52)
        Controls.AddRange({cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
        If SalesGlobals.DbConnection IsNot Nothing Then
            Dim colorear As New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End If
    End Sub

    ''' <summary>A text box for an amount, placed on the dialog.</summary>
    Protected Function CajaImporte(nombre As String) As TextBox
        Dim caja As New TextBox With {.Name = nombre, .Location = New Point(12, 12), .Width = 200, .Font = New Font("Arial", 16), .TextAlign = HorizontalAlignment.Right}
        Controls.Add(caja)
        Return caja
    End Function

    ''' <summary>The amount typed, 0 when it is not a number.</summary>
    Protected Shared Function Importe(caja As TextBox) As Double
        Dim valor As Double
        Return If(Double.TryParse(caja.Text, valor), valor, 0)
    End Function
End Class

''' <summary>A discount for the whole sale: a percentage (Porcentaje) or an amount (Importe). Valor is the number typed.</summary>
Public Class frmDescuento
    Inherits frmDialogoCaja

    Friend ReadOnly txtDescuento As TextBox
    Public ReadOnly TipoDescuento As String

    Public Sub New(ubicacion As Point, tamaño As Size, titulo As String, tipoDescuento As String)
        MyBase.New(ubicacion, tamaño)
        Text = titulo
        Me.TipoDescuento = tipoDescuento
        txtDescuento = CajaImporte("txtDescuento")
    End Sub

    Public ReadOnly Property Valor As Double
        Get
            Return Importe(txtDescuento)
        End Get
    End Property
End Class

''' <summary>
''' A sale line, looked at closely: its units can be changed (Aceptar writes the line through
''' ModificarFilaVenta) or the line removed (Eliminar, through EliminarFilaVenta); the till then
''' reloads the sale's lines.
''' </summary>
Public Class frmLupa
    Inherits frmDialogoCaja

    Private ReadOnly _fila As DataGridViewRow
    Private ReadOnly _total As TextBox
    Friend ReadOnly txtUnidades As TextBox
    Friend WithEvents cmdEliminar As New Button With {.Name = "cmdEliminar", .Text = "Eliminar", .Size = New Size(100, 40)}

    Public Sub New(ubicacion As Point, tamaño As Size, fila As DataGridViewRow, cajaTotal As TextBox)
        MyBase.New(ubicacion, tamaño)
        _fila = fila
        _total = cajaTotal
        txtUnidades = CajaImporte("txtUnidades")
        If fila.DataGridView.Columns.Contains("dg_uds") Then txtUnidades.Text = CStr(fila.Cells("dg_uds").Value)
        cmdEliminar.Location = New Point(236, cmdAceptar.Top)
        Controls.Add(cmdEliminar)
    End Sub

    Private Sub Modificar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If _fila.DataGridView.Columns.Contains("dg_uds") Then _fila.Cells("dg_uds").Value = Importe(txtUnidades)
        SalesGlobals.Sale.ModificarFilaVenta(SalesGlobals.Database, SalesGlobals.DefaultRate, _fila, New List(Of Object), _total)
    End Sub

    Private Sub Eliminar(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        SalesGlobals.Sale.EliminarFilaVenta(SalesGlobals.Database, SalesGlobals.DefaultRate, _fila, _total)
        DialogResult = DialogResult.OK
    End Sub
End Class

''' <summary>The amount of a deposit or of a gift card sold as a sale item. Valor is the amount typed.</summary>
Public Class frmImporteDinDep
    Inherits frmDialogoCaja

    Friend ReadOnly txtImporte As TextBox
    Public ReadOnly EsDeposito As Boolean

    Public Sub New(ubicacion As Point, tamaño As Size, esDeposito As Boolean)
        MyBase.New(ubicacion, tamaño)
        Me.EsDeposito = esDeposito
        txtImporte = CajaImporte("txtImporte")
    End Sub

    Public ReadOnly Property Valor As Double
        Get
            Return Importe(txtImporte)
        End Get
    End Property
End Class

''' <summary>
''' The customer's consumptions of vouchers and packs, for the sale on screen. Valor is the code
''' of the item to consume and TipoBono its kind, as typed.
''' </summary>
Public Class frmInfoConsumos
    Inherits frmDialogoCaja

    Public ReadOnly CodCliente As Long
    Friend ReadOnly txtCodigo As New TextBox With {.Name = "txtCodigo", .Location = New Point(12, 12), .Width = 200}
    Friend ReadOnly txtTipoBono As New TextBox With {.Name = "txtTipoBono", .Location = New Point(12, 44), .Width = 200}

    Public Sub New(ubicacion As Point, tamaño As Size, titulo As String, codCliente As Long, nombreCliente As String, tipo As String, gridDetalles As DataGridView, cajaTotal As TextBox)
        MyBase.New(ubicacion, tamaño)
        Text = nombreCliente
        Me.CodCliente = codCliente
        txtTipoBono.Text = tipo
        Controls.AddRange({txtCodigo, txtTipoBono})
    End Sub

    Public ReadOnly Property Valor As String
        Get
            Return txtCodigo.Text
        End Get
    End Property

    Public ReadOnly Property TipoBono As String
        Get
            Return txtTipoBono.Text
        End Get
    End Property
End Class

''' <summary>
''' A password, asked before the till's protected options: only an employee's (empleados.clave)
''' closes it with OK; another leaves it open with its message. Valor is the text typed.
''' </summary>
Public Class frmPedirClave
    Inherits frmDialogoCaja

    Friend ReadOnly txtClave As New TextBox With {.Name = "txtClave", .Location = New Point(12, 12), .Width = 200, .UseSystemPasswordChar = True}
    Friend ReadOnly lblClave As New Label With {.Name = "lblClave", .Text = "Clave incorrecta", .Location = New Point(230, 16), .AutoSize = True, .Visible = False}

    Public Sub New(ubicacion As Point, tamaño As Size, soloNumeros As Boolean)
        MyBase.New(ubicacion, tamaño)
        Controls.AddRange({txtClave, lblClave})
        cmdAceptar.DialogResult = DialogResult.None
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Using cmd As New OleDb.OleDbCommand("SELECT codigo FROM empleados WHERE clave = ?", SalesGlobals.DbConnection)
            cmd.Parameters.Add(New OleDb.OleDbParameter("", txtClave.Text))
            If cmd.ExecuteScalar() IsNot Nothing Then DialogResult = DialogResult.OK Else lblClave.Visible = True
        End Using
    End Sub

    Public ReadOnly Property Valor As String
        Get
            Return txtClave.Text
        End Get
    End Property
End Class

''' <summary>The kind of closed sale to list: tipo is the one chosen.</summary>
Public Class frmSelTipoVenta
    Inherits frmDialogoCaja

    Friend ReadOnly cbTipo As New ComboBox With {.Name = "cbTipo", .Location = New Point(12, 12), .Width = 200}

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
        Controls.Add(cbTipo)
    End Sub

    Public ReadOnly Property tipo As String
        Get
            Return cbTipo.Text
        End Get
    End Property
End Class
