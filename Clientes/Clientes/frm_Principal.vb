Imports Utilidades
Imports System.Data.OleDb

Namespace Clientes

    ''' <summary>
    ''' The customers window that the maintenance menu (024) and the till (006) open through Instance:
    ''' the customers on record, with the one the till is serving (codCliente) as the current one.
    ''' </summary>
    Public Class frm_Principal
        Inherits Form

        Private Shared _instancia As frm_Principal
        Private ReadOnly _conexion As OleDbConnection
        Private ReadOnly _clientes As New BindingSource()
        Friend WithEvents gridClientes As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Friend WithEvents cmd_Salir As New Button With {.Text = "Salir", .Dock = DockStyle.Bottom, .Height = 36}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, Optional codCliente As Long = 0)
            _conexion = conexion
            ClientSize = New Size(800, 500)
            Controls.AddRange({gridClientes, cmd_Salir})
            gridClientes.DataSource = _clientes
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
            MostrarCliente(codCliente)
        End Sub

        ''' <summary>The one window, made on first use; on each call it reloads and moves to codCliente.</summary>
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, Optional codCliente As Long = 0) As frm_Principal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                    _instancia = New frm_Principal(conexion, disco, proc, tamaño, idioma, codCliente)
                Else
                    _instancia.MostrarCliente(codCliente)
                End If
                Return _instancia
            End Get
        End Property

        ''' <summary>The code of the current customer, 0 when there is none.</summary>
        Public ReadOnly Property CodigoCliente As Long
            Get
                If _clientes.Current Is Nothing Then Return 0
                Return CLng(CType(_clientes.Current, DataRowView)("Codigo"))
            End Get
        End Property

        ''' <summary>Loads the customers and makes codCliente the current one (the first, when it is not on record).</summary>
        Public Sub MostrarCliente(codCliente As Long)
            _clientes.DataSource = New ConexionBD(_conexion).ConsultaBD_DataTable("SELECT * FROM Clientes ORDER BY Codigo")
            Dim posicion = _clientes.Find("Codigo", codCliente)
            If posicion >= 0 Then _clientes.Position = posicion
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
