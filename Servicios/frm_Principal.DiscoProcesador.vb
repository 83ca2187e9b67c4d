' Reads the DISCOCOPIAS and PROCESADORCOPIAS values from the first sisconfi row in the ACE OLEDB
' database under the startup folder, and returns them through ByRef parameters.
Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, _
            ByRef procesador As String)
        ' Both outputs start empty, so callers get empty strings when sisconfi has no rows.
        disco = ""
        procesador = ""
        Dim prov = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & Application.StartupPath & "\BDD\Servicios.gfx"
        Using con As New OleDbConnection(prov)
        con.Open()
        Dim datos As New ConexionBD(con)
        Dim rs = datos.ConsultaBD_DataTableReader("select * from sisconfi")
        If rs.Read Then
            disco = CStr(rs.Item("DISCOCOPIAS"))
            procesador = CStr(rs.Item("PROCESADORCOPIAS"))
        End If
        con.Close()
        End Using
    End Sub

End Class
