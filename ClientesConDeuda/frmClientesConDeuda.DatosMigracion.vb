' Loads print-message settings and migration settings from the database into shared fields of
' CCDModuloFunt. CargarDatosMigracion reads through the connection it is given, while
' CargarDatosIniciales uses CCDModuloFunt.bdDefecto. Each method reads only the first returned row
' and then closes its reader.
Imports Utilidades.Varios
Imports EnvioMensajes
Imports Avisos

Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

    Public Sub CargarDatosMigracion(ByVal bd As Utilidades.ConexionBD)
        ' These defaults stay in place if the query returns no row.
        CCDModuloFunt.mensaje = ""
        CCDModuloFunt.imprimirMensaje = True

        Dim rs As OleDb.OleDbDataReader

        rs = bd.ConsultaBD(strSelImpImprimirMensaje)

        If rs.Read Then
            If IsDBNull(rs(strImpImprimirMensaje)) Then
                CCDModuloFunt.imprimirMensaje = True
                CCDModuloFunt.mensaje = ""
            Else
                ' A flag value other than empty, strTrue or strFalse leaves the defaults set at
                ' the start.
                If rs(strImpImprimirMensaje) = "" Then
                    CCDModuloFunt.imprimirMensaje = True
                    CCDModuloFunt.mensaje = ""
                End If
                If rs(strImpImprimirMensaje) = strTrue Then
                    CCDModuloFunt.imprimirMensaje = True
                    CCDModuloFunt.mensaje = CStr(rs(strImpMensaje))
                End If
                If rs(strImpImprimirMensaje) = strFalse Then
                    CCDModuloFunt.imprimirMensaje = False
                    CCDModuloFunt.mensaje = CStr(rs(strImpMensaje))
                End If
            End If
        End If
        rs.Close()
    End Sub

    Public Sub CargarDatosIniciales()
        Dim rs As OleDb.OleDbDataReader
        rs = CCDModuloFunt.bdDefecto.ConsultaBD(strSelImpTieneDatosMigracion)

        If rs.Read Then
            ' A null maximum order becomes 0, and a null migration flag becomes True.
            CCDModuloFunt.impMaxOrder = CInt(IIf(IsDBNull(rs(strImpMaxOrden)), 0, rs(strImpMaxOrden)))
            CCDModuloFunt.impTieneDatosMigracion = CBool(IIf(IsDBNull(rs(strImpTieneDatosMigracion)), True, rs(strImpTieneDatosMigracion)))
        End If
        rs.Close()
    End Sub

End Class
