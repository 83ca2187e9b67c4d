Imports Utilidades
Imports Microsoft.Reporting.WinForms

Namespace Listados_Principal

    ''' <summary>
    ''' The connection to the reports database, which the stock movement viewer opens beside the
    ''' program (CadenaConexionAccess, the program's folder, ConexionBD). The part hides the text of
    ''' this connection wherever else it builds it, so it is empty here too.
    ''' </summary>
    Public Module Conexiones
        Public CadenaConexionAccess As String = ""
        Public ConexionBD As String = ""
    End Module

    ''' <summary>
    ''' The listings module's main window, which the menus open. The module itself is not part of this
    ''' source: the window only opens, coloured as the program's windows are, and closes.
    ''' </summary>
    Public Class frmPrincipal
        Inherits Form

        Private Shared _instancia As frmPrincipal
        Friend WithEvents lblTitulo As New Label With {.Name = "lblTitulo", .Text = "Listados", .Location = New Point(12, 12), .Size = New Size(400, 30), .Font = New Font("Arial", 14)}
        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(312, 60), .Size = New Size(100, 30)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            Name = "frmPrincipal"
            Text = lblTitulo.Text
            ClientSize = New Size(424, 102)
            Controls.AddRange({lblTitulo, cmd_Salir})
            CancelButton = cmd_Salir
            Dim colorear As New Colorear(conexion, disco, proc, "Listados_Principal.frmPrincipal")
            colorear.ColorearFormulario(Me)
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frmPrincipal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frmPrincipal(conexion, disco, proc, tamaño, idioma)
                Return _instancia
            End Get
        End Property

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' Asks the order of a listing: by description, by code or by stock. orden holds the column the
    ''' listing is sorted by; the window closes with OK when one is accepted.
    ''' </summary>
    Public Class frmOrdenListado
        Inherits Form

        Private Shared ReadOnly Ordenes As String()() = {New String() {"Descripción", "Descripcion"}, New String() {"Código", "CodArticulo"}, New String() {"Stock", "Stock"}}
        Public orden As String = Ordenes(0)(1)
        Friend WithEvents lstOrden As New ListBox With {.Name = "lstOrden", .Location = New Point(12, 12), .Size = New Size(300, 80)}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 100), .Size = New Size(100, 30)}
        Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(212, 100), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}

        Public Sub New(codigoListado As String, conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar)
            Name = "frmOrdenListado"
            Text = "Orden del listado"
            ClientSize = New Size(324, 142)
            StartPosition = FormStartPosition.CenterScreen
            lstOrden.Items.AddRange(Ordenes.Select(Function(o) o(0)).ToArray())
            lstOrden.SelectedIndex = 0
            Controls.AddRange({lstOrden, cmdAceptar, cmdCancelar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCancelar
            Dim colorear As New Colorear(conexion, disco, proc, "Listados_Principal.frmOrdenListado")
            colorear.ColorearFormulario(Me)
        End Sub

        Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
            orden = Ordenes(lstOrden.SelectedIndex)(1)
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>The listings that other modules make: the product listing from the stock.</summary>
    Public Class Generales
        Private ReadOnly _bd As ConexionBD
        Private ReadOnly _colorear As Colorear

        Public Sub New(bd As ConexionBD, bdInformes As ConexionBD, colorear As Colorear, tamaño As Redimensionar, idioma As String, clave As String, tactil As Boolean)
            _bd = bd
            _colorear = colorear
        End Sub

        ''' <summary>
        ''' Lists the articles with their stock, cost and price, sorted by orden (a column of
        ''' Articulos), in a report window that shows the listing's data.
        ''' </summary>
        Public Sub CrearListadoProductos_DesdeStock(codigo As String, titulo As String, almacen As String, tipo As Integer, filtro As String, agrupar As Boolean, orden As String)
            Dim datos = _bd.ConsultaBD_DataTable("SELECT CodArticulo, Descripcion, Stock, Coste, Precio FROM Articulos ORDER BY " & orden)
            Dim visor As New ReportViewer With {.Name = "ReportViewer1", .Dock = DockStyle.Fill}
            visor.LocalReport.DataSources.Add(New ReportDataSource("DataSet1", datos))
            Dim ventana As New Form With {.Name = "frmListado", .Text = titulo, .ClientSize = New Size(800, 600)}
            ventana.Controls.Add(visor)
            If _colorear IsNot Nothing Then _colorear.ColorearFormulario(ventana)
            visor.RefreshReport()
            ventana.Show()
        End Sub
    End Class
End Namespace
