Imports Utilidades

Namespace Pedidos

    ''' <summary>
    ''' The orders module's windows that the stock menus open: the orders window and the entry of
    ''' goods against an order. The module itself is not part of this source; each window only
    ''' opens, coloured as the program's windows are, and closes.
    ''' </summary>
    Public MustInherit Class VentanaPedidos
        Inherits Form

        Friend WithEvents lblTitulo As New Label With {.Name = "lblTitulo", .Location = New Point(12, 12), .Size = New Size(400, 30), .Font = New Font("Arial", 14)}
        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(312, 60), .Size = New Size(100, 30)}

        Protected Sub New(conexion As OleDbConnection, disco As String, proc As String, titulo As String)
            Name = Me.GetType.Name
            Text = titulo
            lblTitulo.Text = titulo
            ClientSize = New Size(424, 102)
            Controls.AddRange({lblTitulo, cmd_Salir})
            CancelButton = cmd_Salir
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class

    Public Class frmPrincipal
        Inherits VentanaPedidos

        Private Shared _instancia As frmPrincipal

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, "Pedidos")
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frmPrincipal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frmPrincipal(conexion, disco, proc, tamaño, idioma)
                Return _instancia
            End Get
        End Property
    End Class

    Public Class frmEntradaPedido
        Inherits VentanaPedidos

        Private Shared _instancia As frmEntradaPedido

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, "Entrada de pedido")
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frmEntradaPedido
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frmEntradaPedido(conexion, disco, proc, tamaño, idioma)
                Return _instancia
            End Get
        End Property
    End Class
End Namespace
