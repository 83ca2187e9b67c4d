Namespace Recuperar

    ''' <summary>
    ''' Recovers a deleted service (028): a window listing the services marked deleted in the
    ''' table Servicio; the chosen one is put back in use. Recuperar returns it as
    ''' "id¬section¬code", or "" when nothing is recovered.
    ''' </summary>
    Public Class Servicios
        Public Function Recuperar(conexion As OleDbConnection) As String
            Using ventana As New Buscar.frmBuscarLista(conexion, "Recuperar servicios", "SELECT Id, Código, Nombre, Seccion FROM Servicio WHERE Estado = False ORDER BY Nombre", "Código", "Nombre")
                If ventana.ShowDialog() <> DialogResult.OK Then Return ""
                Dim s = ventana.Elegido
                Volver(conexion, "UPDATE Servicio SET Estado = True WHERE Id = ?", s("Id"))
                Return s("Id").ToString & "¬" & s("Seccion").ToString & "¬" & s("Código").ToString
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Recovers a deleted pack or service (023): a window listing the rows of PackServicios marked
    ''' deleted; the chosen one is put back in use. Recuperar returns it as "code,name", or "%"
    ''' when nothing is recovered.
    ''' </summary>
    Public Class PackServicios
        Public Function Recuperar(conexion As OleDbConnection) As String
            Using ventana As New Buscar.frmBuscarLista(conexion, "Recuperar packs de servicios", "SELECT Id, IdServicio, Servicio, Tipo FROM PackServicios WHERE Estado = False ORDER BY Servicio", "IdServicio", "Servicio")
                If ventana.ShowDialog() <> DialogResult.OK Then Return "%"
                Dim p = ventana.Elegido
                Volver(conexion, "UPDATE PackServicios SET Estado = True, ModificadoLocal = 'SI' WHERE Id = ?", p("Id"))
                Return p("IdServicio").ToString & "," & p("Servicio").ToString
            End Using
        End Function
    End Class

    Friend Module Recuperacion
        ''' <summary>Runs the update that puts the chosen row back in use.</summary>
        Friend Sub Volver(conexion As OleDbConnection, sql As String, id As Object)
            Using cmd As New OleDbCommand(sql, conexion)
                cmd.Parameters.Add(New OleDbParameter("", id))
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Module
End Namespace
