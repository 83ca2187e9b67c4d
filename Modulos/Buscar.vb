Namespace Buscar

    ''' <summary>The search windows' shared setting: whether they run in touch mode (0: no).</summary>
    Public NotInheritable Class Base
        Public Shared Tactil As Integer = 0
    End Class

    ''' <summary>
    ''' The product search: a window listing the articles (Articulos), narrowed by the text typed
    ''' (code or description). Buscar returns the chosen article as "reference,id", or "" when the
    ''' window is left without a choice.
    ''' </summary>
    Public Class Productos
        Public Function Buscar(conexion As OleDbConnection) As String
            Using ventana As New frmBuscarProductos(conexion)
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido
            End Using
            Return ""
        End Function
    End Class

    Friend Class frmBuscarProductos
        Inherits Form

        Private ReadOnly _conexion As OleDbConnection
        Friend Elegido As String = ""
        Friend WithEvents txtBuscar As New TextBox With {.Name = "txtBuscar", .Location = New Point(12, 12), .Width = 456}
        Friend WithEvents gridProductos As New DataGridView With {.Name = "gridProductos", .Location = New Point(12, 44), .Size = New Size(456, 300), .ReadOnly = True,
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 356), .Size = New Size(100, 30)}
        Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(368, 356), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}

        Public Sub New(conexion As OleDbConnection)
            _conexion = conexion
            Name = "frmBuscarProductos"
            Text = "Buscar productos"
            ClientSize = New Size(480, 398)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({txtBuscar, gridProductos, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        ''' <summary>Lists the articles whose code or description contains the typed text.</summary>
        Private Sub Filtrar() Handles MyBase.Load, txtBuscar.TextChanged
            Dim tabla As New DataTable()
            Using adaptador As New OleDbDataAdapter("SELECT CodArticulo, Descripcion, IdArticulo FROM Articulos WHERE CodArticulo LIKE ? OR Descripcion LIKE ? ORDER BY Descripcion", _conexion)
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.Fill(tabla)
            End Using
            gridProductos.DataSource = tabla
            If gridProductos.Columns.Contains("IdArticulo") Then gridProductos.Columns("IdArticulo").Visible = False
        End Sub

        Private Sub Elegir() Handles cmdAceptar.Click, gridProductos.CellDoubleClick
            If gridProductos.CurrentRow Is Nothing Then Return
            Elegido = CStr(gridProductos.CurrentRow.Cells("CodArticulo").Value) & "," & CStr(gridProductos.CurrentRow.Cells("IdArticulo").Value)
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>
    ''' The customer search: a window listing the customers (Clientes), narrowed by the text typed
    ''' (code or name). Buscar returns the chosen customer as "code:name", or "Cancelado por el
    ''' Usuario." when the window is left without a choice.
    ''' </summary>
    Public Class Clientes
        Public Const CANCELADO As String = "Cancelado por el Usuario."

        Public Function Buscar(conexion As OleDbConnection) As String
            Using ventana As New frmBuscarClientes(conexion)
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido
            End Using
            Return CANCELADO
        End Function
    End Class

    Friend Class frmBuscarClientes
        Inherits Form

        Private ReadOnly _conexion As OleDbConnection
        Friend Elegido As String = ""
        Friend WithEvents txtBuscar As New TextBox With {.Name = "txtBuscar", .Location = New Point(12, 12), .Width = 456}
        Friend WithEvents gridClientes As New DataGridView With {.Name = "gridClientes", .Location = New Point(12, 44), .Size = New Size(456, 300), .ReadOnly = True,
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 356), .Size = New Size(100, 30)}
        Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(368, 356), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}

        Public Sub New(conexion As OleDbConnection)
            _conexion = conexion
            Name = "frmBuscarClientes"
            Text = "Buscar clientes"
            ClientSize = New Size(480, 398)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({txtBuscar, gridClientes, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        ''' <summary>Lists the customers whose code or name contains the typed text.</summary>
        Private Sub Filtrar() Handles MyBase.Load, txtBuscar.TextChanged
            Dim tabla As New DataTable()
            Using adaptador As New OleDbDataAdapter("SELECT Codigo, Nombre FROM Clientes WHERE Codigo LIKE ? OR Nombre LIKE ? ORDER BY Nombre", _conexion)
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.Fill(tabla)
            End Using
            gridClientes.DataSource = tabla
        End Sub

        Private Sub Elegir() Handles cmdAceptar.Click, gridClientes.CellDoubleClick
            If gridClientes.CurrentRow Is Nothing Then Return
            Elegido = CStr(gridClientes.CurrentRow.Cells("Codigo").Value) & ":" & CStr(gridClientes.CurrentRow.Cells("Nombre").Value)
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>
    ''' The service search of the vouchers' desk: a window listing the services (Servicios), narrowed
    ''' by the text typed (code or name). Buscar returns the chosen service as "code-name", or
    ''' "Error" when the window is left without a choice.
    ''' </summary>
    Public Class Servicios
        Public Const CANCELADO As String = "Error"

        Public Function Buscar(conexion As OleDbConnection) As String
            Using ventana As New frmBuscarServicios(conexion)
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido
            End Using
            Return CANCELADO
        End Function
    End Class

    Friend Class frmBuscarServicios
        Inherits Form

        Private ReadOnly _conexion As OleDbConnection
        Friend Elegido As String = ""
        Friend WithEvents txtBuscar As New TextBox With {.Name = "txtBuscar", .Location = New Point(12, 12), .Width = 456}
        Friend WithEvents gridServicios As New DataGridView With {.Name = "gridServicios", .Location = New Point(12, 44), .Size = New Size(456, 300), .ReadOnly = True,
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 356), .Size = New Size(100, 30)}
        Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(368, 356), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}

        Public Sub New(conexion As OleDbConnection)
            _conexion = conexion
            Name = "frmBuscarServicios"
            Text = "Buscar servicios"
            ClientSize = New Size(480, 398)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({txtBuscar, gridServicios, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
        End Sub

        ''' <summary>Lists the services whose code or name contains the typed text.</summary>
        Private Sub Filtrar() Handles MyBase.Load, txtBuscar.TextChanged
            Dim tabla As New DataTable()
            Using adaptador As New OleDbDataAdapter("SELECT codigo, nombre FROM Servicios WHERE codigo LIKE ? OR nombre LIKE ? ORDER BY nombre", _conexion)
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.SelectCommand.Parameters.AddWithValue("", "%" & txtBuscar.Text & "%")
                adaptador.Fill(tabla)
            End Using
            gridServicios.DataSource = tabla
        End Sub

        Private Sub Elegir() Handles cmdAceptar.Click, gridServicios.CellDoubleClick
            If gridServicios.CurrentRow Is Nothing Then Return
            Elegido = CStr(gridServicios.CurrentRow.Cells("codigo").Value) & "-" & CStr(gridServicios.CurrentRow.Cells("nombre").Value)
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
