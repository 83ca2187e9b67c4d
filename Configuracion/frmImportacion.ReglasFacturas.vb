Imports System.Data.OleDb
Imports Utilidades.Conversiones
Imports Utilidades.ConexionBBDD
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Applies the invoice series rule to the first row of the business-rule query.
    ''' </summary>
    Private Sub RunImportCheck()
        Try
            Dim consulta As String
            consulta = consultasAsignaCampos.asignaConsulta(ID.Consultas.comprobarReglasNegocioFacturas)
            Dim cmComprobarReglasNegocio As New OleDbCommand(consulta, _connection)
            Dim reader As OleDbDataReader
            reader = cmComprobarReglasNegocio.ExecuteReader
            ' Only the first row is checked; an empty result skips the update.
            If reader.Read Then
                ' The series must equal the factura and ticket values joined, in that order.
                If reader.Item(ID.EstructuraFacturas.serie) = ID.Tablas.factura & ID.Tablas.ticket Then
                    cmComprobarReglasNegocio.Dispose()
                    cmComprobarReglasNegocio = New OleDbCommand(consultasAsignaCampos.asignaConsulta(ID.Consultas.updateFACTURASSerieFT), _connection)
                    cmComprobarReglasNegocio.ExecuteNonQuery()
                    cmComprobarReglasNegocio.Dispose()
                End If
            End If
            reader.Close()
            cmComprobarReglasNegocio.Dispose()
        Catch ex As Exception

        End Try

    End Sub



End Class
