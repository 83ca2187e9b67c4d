Imports Utilidades
Imports System.Data.OleDb
Imports App.Runtime

Namespace Clientes

    ''' <summary>
    ''' A customer's history by dates, which the till (006) opens for its customer and employee: the
    ''' customer's events as RecordLoader.FillReportGrid lays them out, all of them on opening, then
    ''' those between two dates, optionally only the employee's. The sync state (mensajeNovedades,
    ''' enviarSMS) is received but not used: the window writes nothing.
    ''' </summary>
    Public Class frmHistorial
        Inherits Form

        Private ReadOnly _conexion As OleDbConnection
        Private ReadOnly _codEmpleado As Long
        Private ReadOnly _codCliente As Long
        Friend WithEvents gridHistorial As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}
        Friend WithEvents frFiltro As New Panel With {.Dock = DockStyle.Top, .Height = 40}
        Friend WithEvents dtpDesde As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(8, 8), .Width = 120}
        Friend WithEvents dtpHasta As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(136, 8), .Width = 120}
        Friend WithEvents chkEmpleado As New CheckBox With {.Text = "Empleado", .Location = New Point(264, 10), .Width = 100}
        Friend WithEvents cmdFiltrar As New Button With {.Text = "Ver", .Location = New Point(372, 6), .Size = New Size(80, 28)}
        Friend WithEvents cmd_Salir As New Button With {.Text = "Salir", .Location = New Point(460, 6), .Size = New Size(80, 28)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, mensajeNovedades As String, enviarSMS As Boolean, codEmpleado As Long, codCliente As Long)
            _conexion = conexion
            _codEmpleado = codEmpleado
            _codCliente = codCliente
            ClientSize = New Size(800, 500)
            frFiltro.Controls.AddRange({dtpDesde, dtpHasta, chkEmpleado, cmdFiltrar, cmd_Salir})
            Controls.AddRange({gridHistorial, frFiltro})
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
            RecordLoader.FillReportGrid(_conexion, _codCliente, gridHistorial, CStr(_codEmpleado), chkEmpleado.Checked)
        End Sub

        Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click
            RecordLoader.FillReportGrid(_conexion, _codCliente, gridHistorial, CStr(_codEmpleado), chkEmpleado.Checked, dtpDesde.Value.Date, dtpHasta.Value.Date)
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
