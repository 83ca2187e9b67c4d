' Checks a business rule on imported invoices through the form's shared `_connection`, then may
' run an update. A check query is read for at most one row, and a match triggers a second query
' that updates the invoice series. Any exception is shown in a message box rather than propagated.
Imports System.Data.OleDb
Imports Utilidades.Conversiones
Imports Utilidades.ConexionBBDD
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form


    Private Sub RunImportCheck()
        Try
            Dim consulta As String
            consulta = consultasAsignaCampos.asignaConsulta(ID.Consultas.comprobarReglasNegocioFacturas)
            Dim cmComprobarReglasNegocio As New OleDbCommand(consulta, _connection)
            Dim reader As OleDbDataReader
            reader = cmComprobarReglasNegocio.ExecuteReader
            Dim aplicarSerie As Boolean = False
            Try
                If reader.Read Then
                    ' Only the first row counts. It matches when its series column equals the
                    ' factura and ticket identifiers joined together, and an empty result leaves
                    ' `aplicarSerie` False.
                    If reader.Item(ID.EstructuraFacturas.serie) = ID.Tablas.factura & ID.Tablas.ticket Then
                        aplicarSerie = True
                    End If
                End If
            Finally
                ' The reader is closed before the update runs, because an open reader keeps the
                ' same connection busy.
                reader.Close()
            End Try
            If aplicarSerie Then
                cmComprobarReglasNegocio.Dispose()
                cmComprobarReglasNegocio = New OleDbCommand(consultasAsignaCampos.asignaConsulta(ID.Consultas.updateFACTURASSerieFT), _connection)
                cmComprobarReglasNegocio.ExecuteNonQuery()
                cmComprobarReglasNegocio.Dispose()
            End If
            cmComprobarReglasNegocio.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub



End Class
