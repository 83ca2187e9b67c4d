Imports Utilidades

Namespace Global.Configuracion

    ''' <summary>
    ''' The user's ticket settings (Configuracion.Usuario) that the reprint window reads: which
    ''' documents it offers, the voucher-consumption query and whether it shows its assembly name.
    ''' They are kept in the one row of the table ConfiguracionUsuario. This part's own copy: 012
    ''' and 009 call each other, so it lives here, in the namespace its callers name.
    ''' </summary>
    Friend Module Usuario

        Private Function Leer(campo As String) As Object
            Dim bd = ConexionBD.AbrirConexion()
            Try
                Dim tabla = bd.ConsultaBD_DataTable("SELECT " & campo & " FROM ConfiguracionUsuario")
                If tabla.Rows.Count = 0 Then Return DBNull.Value
                Return tabla.Rows(0)(0)
            Finally
                bd._conexion.Close()
            End Try
        End Function

        Private Function Activo(campo As String) As Boolean
            Dim valor = Leer(campo)
            Return Not IsDBNull(valor) AndAlso CBool(valor)
        End Function

        Public Function ObtTickRegalo() As Boolean
            Return Activo("TickRegalo")
        End Function

        Public Function ObtTickTicket() As Boolean
            Return Activo("TickTicket")
        End Function

        Public Function ObtTickFactura() As Boolean
            Return Activo("TickFactura")
        End Function

        Public Function ObtTickFacturaA5() As Boolean
            Return Activo("TickFacturaA5")
        End Function

        Public Function ObtTickAbono() As Boolean
            Return Activo("TickAbono")
        End Function

        Public Function ObtTickAbonoA4() As Boolean
            Return Activo("TickAbonoA4")
        End Function

        Public Function ObtTickConsumoBonos() As Boolean
            Return Activo("TickConsumoBonos")
        End Function

        ''' <summary>The query that lists the voucher consumption ("" when none is set).</summary>
        Public Function ObtTickConsumoBonosConsul() As String
            Dim valor = Leer("TickConsumoBonosConsul")
            Return If(IsDBNull(valor), "", CStr(valor))
        End Function

        Public Function gVerDll() As Boolean
            Return Activo("VerDll")
        End Function
    End Module
End Namespace
