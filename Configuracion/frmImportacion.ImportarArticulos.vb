Imports System.Data.OleDb
Imports App

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    Private Sub RunImport()
        Dim comandoStr As String
        Dim NumVAlmacenMax As Long = 1
        Dim comando As OleDbCommand
        Dim registrosDestino As Long

        registrosDestino = CountTargetRecords()

        If registrosDestino > 0 Then
            Dim frmAviso As New frmAvisoInfoDestino(_batchCode, registrosDestino)
            Dim res As DialogResult = frmAviso.ShowDialog
            frmAviso.Dispose()

            If res = DialogResult.Yes Then
                comando = New OleDbCommand(StringDecoder.GetString(6016) & _batchCode, _connection)
                Dim i1 As Integer = comando.ExecuteNonQuery
                comando.Dispose()
            ElseIf res = DialogResult.Retry Then
                NumVAlmacenMax = CountSourceRecords() + 1
            Else 'se cancela la importación
                Exit Sub
            End If
        End If

        Dim connectionString As String = StringDecoder.GetString(5376) & _sourceFilePath & StringDecoder.GetString(5469)
        Dim Connection As New OleDbConnection(connectionString)

        Try

            Connection.Open()

            If Connection.State = ConnectionState.Open Then

                'Panel de progreso
                frProgreso.Visible = True
                cmdImportar.Visible = False

                Dim NombreProductos As String = cmdProd_Nombre.Tag
                Dim PrecioProductos As String = cmdProd_Precio.Tag
                Dim ImpuestoProductos As String = cmdProd_Impuesto.Tag
                Dim CosteProductos As String = cmdProd_Coste.Tag
                Dim StockProductos As String = cmdProd_Stock.Tag
                Dim CBarrasProductos As String = cmdProd_CBarras.Tag

                Dim _Tabla As String = ReadFirstTableName(_sourceFilePath)
                Dim ComandoProductos As OleDbCommand = New OleDbCommand(StringDecoder.GetString(6045) & _Tabla & StringDecoder.GetString(5682), Connection)
                Dim DatosProductos = New DataTable
                Dim DatosProductos_adaptador = New OleDbDataAdapter(ComandoProductos)
                DatosProductos_adaptador.Fill(DatosProductos)
                Dim Nombre, cBarras As String
                Dim Precio, Impuesto, coste, stock As Double
                Dim Ilinea As Double
                For Each filaProductos As DataRow In DatosProductos.Rows

                    Nombre = GetFieldValue(filaProductos, NombreProductos, 0, True)
                    Precio = GetFieldValue(filaProductos, PrecioProductos, 1, False)
                    Impuesto = GetFieldValue(filaProductos, ImpuestoProductos, 2, False)
                    coste = GetFieldValue(filaProductos, CosteProductos, 3, False)
                    stock = GetFieldValue(filaProductos, StockProductos, 4, False)
                    cBarras = GetFieldValue(filaProductos, CBarrasProductos, 5, True)

                    Ilinea = Precio - coste

                    If Nombre Is StringHolder.Value = False Then
                        comandoStr = StringDecoder.GetString(6076) & NumVAlmacenMax & StringDecoder.GetString(6540) & NumVAlmacenMax &
                            StringDecoder.GetString(6545) & Nombre & StringDecoder.GetString(6552) & cBarras &
                            StringDecoder.GetString(6581) & coste & StringDecoder.GetString(6581) & Precio &
                            StringDecoder.GetString(6590) & stock & StringDecoder.GetString(6581) & Impuesto &
                            StringDecoder.GetString(6611)
                        comando = New OleDbCommand(comandoStr, _connection)
                        comando.ExecuteNonQuery()
                        comando.Dispose()
                    End If

                    NumVAlmacenMax += 1
                    'Una barra cada 15 registros
                    If NumVAlmacenMax Mod 15 = 0 Then
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If
                    End If
                Next
                DatosProductos.Dispose()
                DatosProductos_adaptador.Dispose()
                ComandoProductos.Dispose()

                comandoStr = StringDecoder.GetString(6642)
                comando = New OleDbCommand(comandoStr, _connection)
                Dim filas As New DataTable
                filas.Load(comando.ExecuteReader)
                With filas.CreateDataReader
                    While .Read
                        Dim comandoInsercion As New OleDbCommand(StringDecoder.GetString(6822) & .Item(StringDecoder.GetString(6943)) & StringDecoder.GetString(6007), _connection)
                        Dim i As Integer = comandoInsercion.ExecuteNonQuery
                        comandoInsercion.Dispose()
                    End While
                    .Close()
                End With
                comando.Dispose()

                ClearPendingImportFlag()
                RunImportCheck()

                frProgreso.Visible = False
                Me.lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            Dim r As MsgBoxResult = MsgBox(StringDecoder.GetString(6968), vbCritical, ObjectHolder.Value)
        Finally
            Connection.Dispose()
        End Try
    End Sub

End Class
