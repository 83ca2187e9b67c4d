''' <summary>
''' The template window that FrmAltaPlantilla and FrmSelPlantilla open (its file is missing): a new
''' template gets its name and is kept in Plantillas with the date it was made; opened to modify
''' one (modificar, with its name), it renames it. Guardar saves and closes with OK.
''' </summary>
Public Class frmPlantillas
    Inherits Form

    Private ReadOnly cn As OleDb.OleDbConnection
    Private ReadOnly modificar As Boolean
    Private ReadOnly nombreAnterior As String
    Private WithEvents txtNombre As New TextBox With {.Name = "txtNombre", .Location = New Point(110, 20), .Size = New Size(360, 22), .MaxLength = 255}
    Private WithEvents btnGuardar As New Button With {.Name = "btnGuardar", .Text = "Guardar", .Location = New Point(260, 70), .Size = New Size(100, 35)}
    Private WithEvents bt_salir As New Button With {.Name = "bt_salir", .Text = "Salir", .Location = New Point(370, 70), .Size = New Size(100, 35), .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)
        Me.New(conexion, ancho, alto, _disco_num, _procesador, False, "")
    End Sub

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String, ByVal _modificar As Boolean, ByVal _nombre As String)
        cn = conexion
        modificar = _modificar
        nombreAnterior = _nombre
        Name = "frmPlantillas"
        Text = "Plantilla"
        ClientSize = New Size(490, 120)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = bt_salir
        Controls.AddRange({New Label With {.Text = "Nombre", .Location = New Point(20, 22), .Size = New Size(85, 20)}, txtNombre, btnGuardar, bt_salir})
        txtNombre.Text = _nombre
        Dim colores As New Utilidades.Colorear(cn, _disco_num, _procesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        colores.ColorearFormulario(Me)
        Dim redimensionar As New Utilidades.Redimensionar(cn, _disco_num, _procesador)
        redimensionar.CambiarTamaño(Me, Width, Height, ancho, alto, True)
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If txtNombre.Text.Trim() = "" Then Return
        Dim cmd As OleDb.OleDbCommand
        If modificar Then
            cmd = New OleDb.OleDbCommand("UPDATE Plantillas SET Nombre = ? WHERE Nombre = ?", cn)
            cmd.Parameters.Add(New OleDb.OleDbParameter("", txtNombre.Text.Trim()))
            cmd.Parameters.Add(New OleDb.OleDbParameter("", nombreAnterior))
        Else
            cmd = New OleDb.OleDbCommand("INSERT INTO Plantillas (Nombre, CreacionFecha) VALUES (?, ?)", cn)
            cmd.Parameters.Add(New OleDb.OleDbParameter("", txtNombre.Text.Trim()))
            cmd.Parameters.Add(New OleDb.OleDbParameter("", Date.Now))
        End If
        cmd.ExecuteNonQuery()
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
