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
            Using ventana As New frmBuscarLista(conexion, "Buscar productos", "SELECT CodArticulo, Descripcion, IdArticulo FROM Articulos ORDER BY Descripcion", "CodArticulo", "Descripcion")
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido("CodArticulo").ToString & "," & ventana.Elegido("IdArticulo").ToString
            End Using
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The customer search: a window listing the customers (Clientes), narrowed by the text typed
    ''' (code or name). Buscar returns the chosen customer as "code:name", or "Cancelado por el
    ''' Usuario." when the window is left without a choice.
    ''' </summary>
    Public Class Clientes
        Public Const CANCELADO As String = "Cancelado por el Usuario."

        Public Function Buscar(conexion As OleDbConnection) As String
            Using ventana As New frmBuscarLista(conexion, "Buscar clientes", "SELECT Codigo, Nombre FROM Clientes ORDER BY Nombre", "Codigo", "Nombre")
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido("Codigo").ToString & ":" & ventana.Elegido("Nombre").ToString
            End Using
            Return CANCELADO
        End Function
    End Class
End Namespace

Namespace Buscar

    ''' <summary>
    ''' The services search (028): a window listing the services in use (table servicios), narrowed
    ''' by the text typed (code or name). Buscar returns the chosen service as "code¬section", or
    ''' "" when the window is left without a choice.
    ''' </summary>
    Public Class Servicios
        Public Function Buscar(conexion As OleDbConnection) As String
            Using ventana As New frmBuscarLista(conexion, "Buscar servicios", "SELECT codigo AS Código, nombre AS Nombre, Seccion FROM servicios WHERE Estado = True ORDER BY nombre", "Código", "Nombre")
                If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido("Código").ToString & "¬" & ventana.Elegido("Seccion").ToString
            End Using
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The packs search (023): a window listing the packs and services in use (PackServicios),
    ''' narrowed by the text typed, starting from texto. Buscar returns the choice as "code;name",
    ''' or "" when the window is left without a choice. It reads the program's own database.
    ''' </summary>
    Public Class PackServicios
        Public Function Buscar(texto As String) As String
            Dim bd = Utilidades.ConexionBD.AbrirConexion()
            Try
                Using ventana As New frmBuscarLista(bd._conexion, "Buscar packs de servicios", "SELECT IdServicio, Servicio, Tipo FROM PackServicios WHERE Estado = True ORDER BY Servicio", "IdServicio", "Servicio")
                    ventana.txtBuscar.Text = texto
                    If ventana.ShowDialog() = DialogResult.OK Then Return ventana.Elegido("IdServicio").ToString & ";" & ventana.Elegido("Servicio").ToString
                End Using
            Finally
                bd._conexion.Close()
            End Try
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' A window that lists the rows of a query and narrows them to those whose given columns hold
    ''' the text typed; Aceptar or a double click chooses the current row (Elegido).
    ''' </summary>
    Friend Class frmBuscarLista
        Inherits Form

        Private ReadOnly _columnas As String()
        Friend Elegido As DataRowView
        Friend WithEvents txtBuscar As New TextBox With {.Name = "txtBuscar", .Location = New Point(12, 12), .Width = 456}
        Friend WithEvents gridLista As New DataGridView With {.Name = "gridLista", .Location = New Point(12, 44), .Size = New Size(456, 300), .ReadOnly = True,
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 356), .Size = New Size(100, 30)}
        Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(368, 356), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}

        Public Sub New(conexion As OleDbConnection, titulo As String, sql As String, ParamArray columnas As String())
            _columnas = columnas
            Name = "frmBuscarLista"
            Text = titulo
            ClientSize = New Size(480, 398)
            StartPosition = FormStartPosition.CenterScreen
            Controls.AddRange({txtBuscar, gridLista, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
            Dim tabla As New DataTable()
            Using adaptador As New OleDbDataAdapter(sql, conexion)
                adaptador.Fill(tabla)
            End Using
            gridLista.DataSource = tabla.DefaultView
        End Sub

        ''' <summary>Keeps the rows whose columns contain the typed text.</summary>
        Private Sub Filtrar() Handles txtBuscar.TextChanged
            Dim texto = System.Text.RegularExpressions.Regex.Replace(txtBuscar.Text.Replace("'", "''"), "[\[\]*%]", "[$0]")
            CType(gridLista.DataSource, DataView).RowFilter = If(texto = "", "", String.Join(" OR ", _columnas.Select(Function(c) "CONVERT([" & c & "], 'System.String') LIKE '%" & texto & "%'")))
        End Sub

        Private Sub Elegir() Handles cmdAceptar.Click, gridLista.CellDoubleClick
            If gridLista.CurrentRow Is Nothing Then Return
            Elegido = CType(gridLista.CurrentRow.DataBoundItem, DataRowView)
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
