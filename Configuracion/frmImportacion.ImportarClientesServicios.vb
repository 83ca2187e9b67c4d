Imports System.Windows.Forms

Imports System.Data.OleDb

Imports App

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

#Region "Exportar Información"

    Private Sub ImportClients()

        Dim numCliente As Long = IntConstants.GetValue(4364)
        Dim consulta As String
        Dim Comando As OleDbCommand
        Dim Numero As Long = CountTargetRecords()

        If Numero > IntConstants.GetValue(4368) Then
            Dim f As New frmAvisoInfoDestino(_batchCode, Numero)
            Dim dr As DialogResult = f.ShowDialog
            f.Dispose()

            If dr = IntConstants.GetValue(4372) Then
                Comando = New System.Data.OleDb.OleDbCommand(StringDecoder.GetString(6016) & _batchCode, _connection)
                Dim LineasEliminadas As Integer = Comando.ExecuteNonQuery

                Comando.Dispose()
            ElseIf dr = IntConstants.GetValue(4376) Then
                numCliente = CountSourceRecords() + IntConstants.GetValue(4380)
            Else
                Exit Sub
            End If
        End If

        Dim ConexionExporta As String
        ConexionExporta = StringDecoder.GetString(5376) & _sourceFilePath & StringDecoder.GetString(5469)
        Dim conExportar As New OleDbConnection(ConexionExporta)

        Try
            'abrimos la conexión
            conExportar.Open()

            If conExportar.State = IntConstants.GetValue(4384) Then

                frProgreso.Visible = IntConstants.GetValue(4388) <> 0
                cmdImportar.Visible = IntConstants.GetValue(4392) <> 0

                Dim btnNombre As String = cmd_Cliente_Nombre.Tag
                Dim btnApellidos As String = cmd_Cliente_Apellidos.Tag
                Dim btnTelefono As String = cmd_Cliente_Telefono.Tag
                Dim btnEmail As String = cmd_Cliente_Email.Tag
                Dim btnDireccion As String = cmd_Cliente_Direccion.Tag
                Dim btnPoblacion As String = cmd_Cliente_Poblacion.Tag
                Dim btnProvincia As String = cmd_Cliente_Provincia.Tag
                Dim btnMovil As String = cmd_Cliente_Movil.Tag
                Dim btnCif As String = cmd_Cliente_Cif.Tag
                Dim btnCP As String = cmd_Cliente_CP.Tag

                Dim nombreTabla As String = ReadFirstTableName(_sourceFilePath)

                Dim cmd As New OleDbCommand(StringDecoder.GetString(6045) & nombreTabla & StringDecoder.GetString(5682), conExportar)
                Dim dtList As New DataTable

                Dim daImport As New OleDbDataAdapter(cmd)

                Dim fila As Integer = daImport.Fill(dtList)

                For Each drFila As DataRow In dtList.Rows

                    Dim Nombre As String = GetFieldValue(drFila, btnNombre, IntConstants.GetValue(4396), IntConstants.GetValue(4400) <> 0)
                    Dim Apellidos As String = GetFieldValue(drFila, btnApellidos, IntConstants.GetValue(4404), IntConstants.GetValue(4408) <> 0)
                    Dim Telefono As String = GetFieldValue(drFila, btnTelefono, IntConstants.GetValue(4412), IntConstants.GetValue(4416) <> 0)
                    Dim Email As String = GetFieldValue(drFila, btnEmail, IntConstants.GetValue(4420), IntConstants.GetValue(4424) <> 0)
                    Dim Direccion As String = GetFieldValue(drFila, btnDireccion, IntConstants.GetValue(4428), IntConstants.GetValue(4432) <> 0)
                    Dim Poblacion As String = GetFieldValue(drFila, btnPoblacion, IntConstants.GetValue(4436), IntConstants.GetValue(4440) <> 0)
                    Dim Provincia As String = GetFieldValue(drFila, btnProvincia, IntConstants.GetValue(4444), IntConstants.GetValue(4448) <> 0)
                    Dim Movil As String = GetFieldValue(drFila, btnMovil, IntConstants.GetValue(4452), IntConstants.GetValue(4456) <> 0)
                    Dim Cif As String = GetFieldValue(drFila, btnCif, IntConstants.GetValue(4460), IntConstants.GetValue(4464) <> 0)
                    Dim CP As String = GetFieldValue(drFila, btnCP, IntConstants.GetValue(4468), IntConstants.GetValue(4472) <> 0)

                    Dim Datos() As String = StringArrayFactory.Create(IntConstants.GetValue(4476))

                    Datos(IntConstants.GetValue(4480)) = StringDecoder.GetString(7053)
                    Datos(IntConstants.GetValue(4484)) = numCliente
                    Datos(IntConstants.GetValue(4488)) = StringDecoder.GetString(6540)
                    Datos(IntConstants.GetValue(4492)) = numCliente
                    Datos(IntConstants.GetValue(4496)) = StringDecoder.GetString(6545)
                    Datos(IntConstants.GetValue(4500)) = Replace(Nombre, "'", "''")
                    Datos(IntConstants.GetValue(4504)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4508)) = Replace(Apellidos, "'", "''")
                    Datos(IntConstants.GetValue(4512)) = StringDecoder.GetString(7381)
                    Datos(IntConstants.GetValue(4516)) = Replace(Cif, "'", "''")
                    Datos(IntConstants.GetValue(4520)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4524)) = Replace(Telefono, "'", "''")
                    Datos(IntConstants.GetValue(4528)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4532)) = Replace(Movil, "'", "''")
                    Datos(IntConstants.GetValue(4536)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4540)) = Replace(Direccion, "'", "''")
                    Datos(IntConstants.GetValue(4544)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4548)) = Replace(Poblacion, "'", "''")
                    Datos(IntConstants.GetValue(4552)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4556)) = Replace(Provincia, "'", "''")
                    Datos(IntConstants.GetValue(4560)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4564)) = Replace(CP, "'", "''")
                    Datos(IntConstants.GetValue(4568)) = StringDecoder.GetString(7408)
                    Datos(IntConstants.GetValue(4572)) = Now.Date
                    Datos(IntConstants.GetValue(4576)) = StringDecoder.GetString(7441)

                    consulta = String.Concat(Datos)

                    'creamos el comando
                    Comando = New System.Data.OleDb.OleDbCommand(consulta, _connection)

                    'Insertamos los datos
                    Comando.ExecuteNonQuery()

                    'liberamos los recursos
                    Comando.Dispose()

                    numCliente = numCliente + IntConstants.GetValue(4580)
                    If numCliente Mod IntConstants.GetValue(4584) = IntConstants.GetValue(4588) Then
                        If Me.progreso.Value = Me.progreso.Maximum Then
                            Me.progreso.Value = IntConstants.GetValue(4592)
                        Else
                            Me.progreso.Value = Me.progreso.Value + IntConstants.GetValue(4596)
                        End If
                    End If
                Next

                dtList.Dispose()
                daImport.Dispose()
                cmd.Dispose()

                frProgreso.Visible = IntConstants.GetValue(4600) <> 0
                lblImportacionFinalizada.Visible = IntConstants.GetValue(4604) <> 0

            End If

        Catch ex As Exception

            MsgBox(StringDecoder.GetString(6968), CType(IntConstants.GetValue(4608), MsgBoxStyle), ObjectHolder.Value)

        Finally
            conExportar.Dispose()
        End Try

    End Sub

    Private Sub ImportServices()

        Dim numServicio As Long = IntConstants.GetValue(4612)
        Dim consulta As String
        Dim Comando As OleDbCommand
        Dim Numero As Long = CountTargetRecords()

        If Numero > IntConstants.GetValue(4616) Then
            Dim f As New frmAvisoInfoDestino(_batchCode, Numero)
            Dim dr As DialogResult = f.ShowDialog
            f.Dispose()

            If dr = IntConstants.GetValue(4620) Then
                Comando = New System.Data.OleDb.OleDbCommand(StringDecoder.GetString(6016) & _batchCode, _connection)
                Dim LineasEliminadas As Integer = Comando.ExecuteNonQuery

                Comando.Dispose()

            ElseIf dr = IntConstants.GetValue(4624) Then
                numServicio = CountSourceRecords() + IntConstants.GetValue(4628)
            Else
                Exit Sub
            End If
        End If

        Dim ConexionExporta As String
        ConexionExporta = StringDecoder.GetString(5376) & _sourceFilePath & StringDecoder.GetString(5469)
        Dim conExportar As New OleDbConnection(ConexionExporta)

        Try
            'abrimos la conexión
            conExportar.Open()

            If conExportar.State = IntConstants.GetValue(4632) Then

                frProgreso.Visible = IntConstants.GetValue(4636) <> 0
                cmdImportar.Visible = IntConstants.GetValue(4640) <> 0

                Dim btnDescripcion As String = cmdServ_Descripcion.Tag
                Dim btnPrecio As String = cmdServ_Precio.Tag
                Dim btnImpuesto As String = cmdServ_Impuesto.Tag

                Dim nombreTabla As String = ReadFirstTableName(_sourceFilePath)

                Dim cmd As New OleDbCommand(StringDecoder.GetString(6045) & nombreTabla & StringDecoder.GetString(5682), conExportar)
                Dim dtList As New DataTable

                Dim daImport As New OleDbDataAdapter(cmd)

                Dim fila As Integer = daImport.Fill(dtList)

                For Each drFila As DataRow In dtList.Rows

                    Dim Descripcion As String = GetFieldValue(drFila, btnDescripcion, IntConstants.GetValue(4644), IntConstants.GetValue(4648) <> 0)
                    Dim Precio As Double = GetFieldValue(drFila, btnPrecio, IntConstants.GetValue(4652), IntConstants.GetValue(4656) <> 0)
                    Dim Impuesto As Double = GetFieldValue(drFila, btnImpuesto, IntConstants.GetValue(4660), IntConstants.GetValue(4664) <> 0)

                    Dim Datos() As String = StringArrayFactory.Create(IntConstants.GetValue(4668))

                    Datos(IntConstants.GetValue(4672)) = StringDecoder.GetString(7446)
                    Datos(IntConstants.GetValue(4676)) = numServicio
                    Datos(IntConstants.GetValue(4680)) = StringDecoder.GetString(6540)
                    Datos(IntConstants.GetValue(4684)) = numServicio
                    Datos(IntConstants.GetValue(4688)) = StringDecoder.GetString(6545)
                    Datos(IntConstants.GetValue(4692)) = Replace(Descripcion, "'", "''")
                    Datos(IntConstants.GetValue(4696)) = StringDecoder.GetString(7748)
                    Datos(IntConstants.GetValue(4700)) = IntConstants.GetValue(4704)
                    Datos(IntConstants.GetValue(4708)) = StringDecoder.GetString(6545)
                    Datos(IntConstants.GetValue(4712)) = Precio
                    Datos(IntConstants.GetValue(4716)) = StringDecoder.GetString(6581)
                    Datos(IntConstants.GetValue(4720)) = Impuesto
                    Datos(IntConstants.GetValue(4724)) = StringDecoder.GetString(7765)

                    consulta = String.Concat(Datos)

                    'creamos el comando
                    Comando = New System.Data.OleDb.OleDbCommand(consulta, _connection)

                    'Insertamos los datos
                    Dim lineas As Integer = Comando.ExecuteNonQuery()

                    'liberamos los recursos
                    Comando.Dispose()

                    numServicio = numServicio + IntConstants.GetValue(4728)
                    If numServicio Mod IntConstants.GetValue(4732) = IntConstants.GetValue(4736) Then
                        If Me.progreso.Value = Me.progreso.Maximum Then
                            Me.progreso.Value = IntConstants.GetValue(4740)
                        Else
                            Me.progreso.Value = Me.progreso.Value + IntConstants.GetValue(4744)
                        End If
                    End If
                Next

                dtList.Dispose()
                daImport.Dispose()
                cmd.Dispose()

                ClearPendingImportFlag()

                frProgreso.Visible = IntConstants.GetValue(4748) <> 0
                lblImportacionFinalizada.Visible = IntConstants.GetValue(4752) <> 0

            End If

        Catch ex As Exception

            MsgBox(StringDecoder.GetString(6968), CType(IntConstants.GetValue(4756), MsgBoxStyle), ObjectHolder.Value)

        Finally
            conExportar.Dispose()
        End Try

    End Sub

    Private Sub ClearPendingImportFlag()

        Try
            Dim consulta As String
            Dim Comando As OleDbCommand
            Dim lector As OleDbDataReader

            consulta = StringDecoder.GetString(7876)

            'Creamos el comando
            Comando = New OleDbCommand(consulta, _connection)

            'Nos asignamos un nuevo DataReader para ir leyendo los datos
            lector = Comando.ExecuteReader

            'Leemos el primer registro
            If lector.Read Then

                If lector(StringDecoder.GetString(8006)) = IntConstants.GetValue(4760) Then

                    lector.Close()
                    Comando.Dispose()

                    Comando = New OleDbCommand(StringDecoder.GetString(8023), _connection)
                    Dim LineasInsertadas As Integer = Comando.ExecuteNonQuery

                    'liberamos los recursos
                    Comando.Dispose()

                End If

            End If

            'cerramos el DataReader
            lector.Close()

            'liberamos los recursos del comando
            Comando.Dispose()

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
