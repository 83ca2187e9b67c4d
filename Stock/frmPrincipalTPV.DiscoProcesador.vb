' Reads the disk and processor identifiers from the first row of the ControlVersiones table in the
' Datos.mdb Access database beside the executable, and returns them through the ByRef parameters.
Partial Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        ' Both outputs stay empty if the table has no rows.
        disco = ""
        procesador = ""

        Dim cadenaConexion As String = "provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\Datos.mdb"
        Dim conn As New System.Data.OleDb.OleDbConnection(cadenaConexion)
        conn.Open()

        Dim con As New Utilidades.ConexionBD(conn)

        Dim Resultado As System.Data.OleDb.OleDbDataReader
        Resultado = con.ConsultaBD("SELECT * FROM ControlVersiones")

        ' Only the first row returned is read.
        If Resultado.Read = True Then
            disco = Resultado.Item("IDdisco")
            procesador = Resultado.Item("IDprocesador")
        End If

        conn.Close()
    End Sub

End Class
