Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Utilidades

''' <summary>
''' The printers of the documents (table Impresoras): for tickets and for invoices, the printer
''' (none: the system's default printer), the characters per line, the cut sequence and the print
''' mode. Guardar keeps them.
''' </summary>
Public Class frm_Impresoras
    Inherits Form

    Private Shared _instancia As frm_Impresoras
    Private ReadOnly _conexion As OleDbConnection
    Private ReadOnly _datos As DataTable
    Friend WithEvents grid_Impresoras As New DataGridView With {.Name = "grid_Impresoras", .Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Friend WithEvents fr_botones As New Panel With {.Name = "fr_botones", .Dock = DockStyle.Bottom, .Height = 52}
    Friend WithEvents cmdGuardar As New Button With {.Name = "cmdGuardar", .Text = "Guardar", .Location = New Point(12, 8), .Size = New Size(120, 36)}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(146, 8), .Size = New Size(120, 36)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        _conexion = conexion
        Name = "frm_Impresoras"
        ClientSize = New Size(720, 220)
        fr_botones.Controls.AddRange({cmdGuardar, cmd_Salir})
        Controls.AddRange({grid_Impresoras, fr_botones})
        _datos = New ConexionBD(conexion).ConsultaBD_DataTable("SELECT Documento, Impresora, NumCaracteres, SecuenciaCorte, ModoImpresion FROM Impresoras ORDER BY Documento")
        Dim impresoras As New DataGridViewComboBoxColumn With {.Name = "Impresora", .HeaderText = "Impresora", .DataPropertyName = "Impresora", .Width = 240}
        impresoras.Items.Add("")
        For Each impresora As String In PrinterSettings.InstalledPrinters
            impresoras.Items.Add(impresora)
        Next
        For Each fila As DataRow In _datos.Rows
            If Not IsDBNull(fila("Impresora")) AndAlso Not impresoras.Items.Contains(fila("Impresora")) Then impresoras.Items.Add(fila("Impresora"))
        Next
        grid_Impresoras.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Documento", .HeaderText = "Documento", .DataPropertyName = "Documento", .ReadOnly = True})
        grid_Impresoras.Columns.Add(impresoras)
        For Each campo In {"NumCaracteres", "SecuenciaCorte", "ModoImpresion"}
            grid_Impresoras.Columns.Add(New DataGridViewTextBoxColumn With {.Name = campo, .HeaderText = campo, .DataPropertyName = campo})
        Next
        grid_Impresoras.DataSource = _datos
        Call New Colorear(conexion, disco, proc, Name).ColorearFormulario(Me)
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frm_Impresoras
        Get
            If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frm_Impresoras(conexion, disco, proc, tamaño, idioma)
            Return _instancia
        End Get
    End Property

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        grid_Impresoras.EndEdit()
        For Each fila As DataRow In _datos.Rows
            Dim cmd As New OleDbCommand("UPDATE Impresoras SET Impresora = ?, NumCaracteres = ?, SecuenciaCorte = ?, ModoImpresion = ? WHERE Documento = ?", _conexion)
            For Each campo In {"Impresora", "NumCaracteres", "SecuenciaCorte", "ModoImpresion", "Documento"}
                cmd.Parameters.Add(New OleDbParameter("", fila(campo)))
            Next
            cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub
End Class
