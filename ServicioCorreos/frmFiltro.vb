''' <summary>
''' The window that FrmSelPlantilla opens on a group of its list (its file is missing): it shows
''' the group (TbEmailsGrupo) by name with the date it was made, until Salir closes it.
''' </summary>
Public Class frmFiltro
    Inherits Form

    Private WithEvents bt_salir As New Button With {.Name = "bt_salir", .Text = "Salir", .Location = New Point(370, 70), .Size = New Size(100, 35), .DialogResult = DialogResult.Cancel}
    Private ReadOnly lblGrupo As New Label With {.Name = "lblGrupo", .Location = New Point(20, 20), .Size = New Size(450, 20)}
    Private ReadOnly lblFecha As New Label With {.Name = "lblFecha", .Location = New Point(20, 45), .Size = New Size(450, 20)}

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal _disco_num As String, ByVal _procesador As String, ByVal _idiomatrad As String, ByVal _grupo As String)
        Name = "frmFiltro"
        Text = "Grupo"
        ClientSize = New Size(490, 120)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = bt_salir
        Controls.AddRange({lblGrupo, lblFecha, bt_salir})
        Dim colores As New Utilidades.Colorear(conexion, _disco_num, _procesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        colores.ColorearFormulario(Me)
        Dim cmd As New OleDb.OleDbCommand("SELECT nombre, fecha FROM TbEmailsGrupo WHERE nombre = ?", conexion)
        cmd.Parameters.Add(New OleDb.OleDbParameter("", _grupo))
        Using r = cmd.ExecuteReader()
            If r.Read() Then
                lblGrupo.Text = CStr(r("nombre"))
                lblFecha.Text = If(IsDBNull(r("fecha")), "", CDate(r("fecha")).ToShortDateString())
            End If
        End Using
    End Sub
End Class
