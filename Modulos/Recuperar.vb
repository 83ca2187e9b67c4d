Namespace Recuperar

    ''' <summary>
    ''' Recovers a deleted service (028): a window listing the services marked deleted in the
    ''' table servicios; the chosen one is put back in use. Recuperar returns it as
    ''' "id¬section¬code", or "" when nothing is recovered.
    ''' </summary>
    Public Class Servicios
        Public Function Recuperar(conexion As OleDbConnection) As String
            Dim s = Volver(conexion, "Recuperar servicios", "SELECT codigo AS Id, codigo AS Código, nombre AS Nombre, Seccion FROM servicios WHERE Estado = False ORDER BY nombre",
                           "UPDATE servicios SET Estado = True WHERE codigo = ?", "Código", "Nombre")
            If s Is Nothing Then Return ""
            Return s("Id").ToString & "¬" & s("Seccion").ToString & "¬" & s("Código").ToString
        End Function
    End Class

    ''' <summary>
    ''' Recovers a deleted pack or service (023): a window listing the rows of PackServicios marked
    ''' deleted; the chosen one is put back in use. Recuperar returns it as "code,name", or "%"
    ''' when nothing is recovered.
    ''' </summary>
    Public Class PackServicios
        Public Function Recuperar(conexion As OleDbConnection) As String
            Dim p = Volver(conexion, "Recuperar packs de servicios", "SELECT Id, IdServicio, Servicio, Tipo FROM PackServicios WHERE Estado = False ORDER BY Servicio",
                           "UPDATE PackServicios SET Estado = True, ModificadoLocal = 'SI' WHERE Id = ?", "IdServicio", "Servicio")
            If p Is Nothing Then Return "%"
            Return p("IdServicio").ToString & "," & p("Servicio").ToString
        End Function
    End Class

    Friend Module Recuperacion
        ''' <summary>
        ''' Lists the deleted rows that lista reads, narrowed by the text typed in the given columns;
        ''' the chosen row is put back in use by the update actualizar (its Id as the parameter) and
        ''' returned. Nothing when the window is left without a choice.
        ''' </summary>
        Friend Function Volver(conexion As OleDbConnection, titulo As String, lista As String, actualizar As String, ParamArray columnas As String()) As DataRowView
            Using ventana As New Buscar.frmBuscarLista(conexion, titulo, lista, columnas)
                If ventana.ShowDialog() <> DialogResult.OK Then Return Nothing
                Using cmd As New OleDbCommand(actualizar, conexion)
                    cmd.Parameters.Add(New OleDbParameter("", ventana.Elegido("Id")))
                    cmd.ExecuteNonQuery()
                End Using
                Return ventana.Elegido
            End Using
        End Function
    End Module
End Namespace
