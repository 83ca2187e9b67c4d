Imports System.Data.OleDb

Namespace DatabaseHelpers
Module RecordHelpers
    Public Sub LoadNextCodes(conexion As Utilidades.ConexionBD, ByRef codigo As Long, txtCodigo As TextBox)

        Dim qy As String
        Dim dt As DataTableReader

        qy = ResourceStrings.ReadString(5052)
        dt = conexion.ConsultaBD_DataTableReader(qy)
        If dt.Read = True Then
            If IsDBNull(dt.Item(ResourceStrings.ReadString(5131))) = False Then
                codigo = Long.Parse(CStr(dt.Item(ResourceStrings.ReadString(5138)))) + 1
            Else
                codigo = 1
            End If
        Else
            codigo = 1
        End If

        qy = ResourceStrings.ReadString(5145)
        dt = conexion.ConsultaBD_DataTableReader(qy)
        If dt.Read = True Then
            If IsNumeric(dt.Item(ResourceStrings.ReadString(5301))) = False Then
                txtCodigo.Text = ""
            Else
                txtCodigo.Text = dt.Item(ResourceStrings.ReadString(5301)) + 1
            End If
        Else
            txtCodigo.Text = ResourceStrings.ReadString(1035)
        End If
        If txtCodigo.Text.Length < 1 Then txtCodigo.Text = ResourceStrings.ReadString(1035)

        Dim codigoaux As Long = FindRecordId(conexion, txtCodigo.Text, codigo)

        If codigoaux > -1 Then
            txtCodigo.Text = codigoaux
            If FindRecordId(conexion, txtCodigo.Text, codigo) > -1 Then 'Si se ha cogido un código anteriormente del contador gravado en la misma opción, leemos el siguiente.
                Dim x As Long = codigoaux + 1
                txtCodigo.Text = x
                While (FindRecordId(conexion, txtCodigo.Text, codigo) > -1)
                    x = x + 1
                    txtCodigo.Text = x
                End While
            End If
        End If
    End Sub
    Public Function FindRecordId(conexion As Utilidades.ConexionBD, valor As String, codigo As Long) As Long
        Dim qy As String
        Dim dt As DataTableReader

        qy = ResourceStrings.ReadString(5310) & valor & ResourceStrings.ReadString(5407) & codigo
        dt = conexion.ConsultaBD_DataTableReader(qy)
        If dt.Read = True Then
            FindRecordId = dt.Item(ResourceStrings.ReadString(2341))
        Else
            FindRecordId = -1
        End If
        dt.Close()
    End Function
    Public Function GetNameById(conexion As Utilidades.ConexionBD, codigo As Long) As String
        Dim qy As String
        Dim dt As DataTableReader

        GetNameById = ""
        qy = ResourceStrings.ReadString(5440) & CStr(codigo)
        dt = conexion.ConsultaBD_DataTableReader(qy)
        If dt.Read = True Then
            GetNameById = dt.Item(ResourceStrings.ReadString(5578))
        End If
    End Function

    Public Sub FillRecordGrid(cMasConexion As OleDbConnection, idCliente As Long, t As DataGridView, gestor As String, ingresointeresado As Boolean, Optional fechaDesde As DateTime = #1/1/1900#, Optional fechaHasta As DateTime = #1/1/1900#)

        Dim i As Long
        Dim adaptador As OleDbDataAdapter
        Dim cdbs As New DataSet
        Dim consulta As String
        Dim fechaAnterior As String = ""
        Dim grupoAnterior As String = ""
        Dim descripcion As String = ""
        Dim idAnterior As String = ""
        Dim prefijo As String = ""

        If ingresointeresado = True Then
            consulta = "SELECT * FROM (select A.*, asuntos.asunombre  from ((avisos AS A inner join clientes on clientes.cliidcliente = A.aviidcliente) left join asuntos on A.avicoasunto = asuntos.asucoasunto) where A.aviidcliente=" & CStr(idCliente) & " AND avigestor = '" & Replace(gestor, "'", "''") & "') as tabla "
        Else
            consulta = "SELECT * FROM (select A.*, asuntos.asunombre  from ((avisos AS A inner join clientes on clientes.cliidcliente = A.aviidcliente) left join asuntos on A.avicoasunto = asuntos.asucoasunto) where A.aviidcliente=" & CStr(idCliente) & ") as tabla "
        End If
        If Not (fechaDesde = #1/1/1900#) And Not (fechaHasta = #1/1/1900#) Then
            consulta = consulta & " WHERE tabla.avifechayhora >= #" & Format(fechaDesde, "MM/dd/yyyy") & "#" & " AND tabla.avifechayhora < #" & Format(fechaHasta.AddDays(1), "MM/dd/yyyy") & "#"
        End If
        consulta = consulta & " ORDER BY tabla.idavisofecha, tabla.avihora DESC;"
        adaptador = New OleDbDataAdapter(consulta, cMasConexion)
        cdbs.Reset()
        adaptador.Fill(cdbs, ResourceStrings.ReadString(7003))
        t.Rows.Clear()
        If cdbs.Tables(ResourceStrings.ReadString(7003)).Rows.Count > 0 Then
            t.ColumnCount = 5
            t.Columns(2).Visible = False
            t.Columns(3).Visible = False
            t.Columns(4).Visible = False
            t.ColumnHeadersVisible = False
            t.RowHeadersVisible = False
            t.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            t.Columns(0).FillWeight = 15
            t.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            For i = 0 To cdbs.Tables(ResourceStrings.ReadString(7003)).Rows.Count - 1

                Dim fechaActual As String = IIf(IsDBNull(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(7030))), "", cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(7030)))
                Dim grupoActual As String = IIf(IsDBNull(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668))), "", cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668)))
                If (fechaAnterior = fechaActual And grupoAnterior = grupoActual) Then

                    'Si coincide tabla con fechayhora anterior concatenamos la descripcion del aviso
                    If cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(7041)) = 1 Then
                        descripcion = descripcion & ResourceStrings.ReadString(7054)
                    End If
                    descripcion = descripcion & cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(7059))
                Else
                    AddSplitRows(descripcion, fechaAnterior, idAnterior, t, prefijo) 'grabar la fila anterior del grid
                    idAnterior = CStr(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(268)))
                    fechaAnterior = fechaActual
                    grupoAnterior = IIf(IsDBNull(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668))), "", cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668)))
                    prefijo = IIf(IsDBNull(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668))), ResourceStrings.ReadString(7082), cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(668))) & ResourceStrings.ReadString(7099) & Mid(IIf(IsDBNull(cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(681))), ResourceStrings.ReadString(7102), cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(681))), 1, 1)
                    descripcion = cdbs.Tables(ResourceStrings.ReadString(7003)).Rows(i).Item(ResourceStrings.ReadString(7059))
                End If
            Next i
            AddSplitRows(descripcion, fechaAnterior, idAnterior, t, prefijo)
        End If
    End Sub
    Public Sub AddSplitRows(descripcion As String, fecha As String, idAviso As String, grid As DataGridView, prefijo As String)
        Dim posicion As Integer
        Dim longitud As Integer
        Dim texto As String = ""
        Dim trozo As String = ""
        Dim original As String = ""
        descripcion = Replace(descripcion, ResourceStrings.ReadString(7119), ResourceStrings.ReadString(7122))
        original = descripcion
        descripcion = Replace(descripcion, ResourceStrings.ReadString(7054), ResourceStrings.ReadString(7125))

        If descripcion <> "" Then

            texto = prefijo + ResourceStrings.ReadString(7130) + descripcion

            longitud = 75
            'Me aseguro de que no dejo una parrafada de una descripcion muy grande y la muestro
            posicion = 1
            While posicion <= Len(texto)
                longitud = 75
                trozo = Mid(texto, posicion, longitud)
                If InStr(trozo, ResourceStrings.ReadString(7125)) <> 0 Then
                    longitud = InStr(trozo, ResourceStrings.ReadString(7125)) - 1
                    trozo = Mid(trozo, 1, longitud)
                    longitud = longitud + 1
                End If
                trozo = Replace(trozo, ResourceStrings.ReadString(7135), "")
                If Not trozo Is Nothing Then
                    If trozo.Length > 0 Then
                        If (trozo.Substring(0, 1)) = ResourceStrings.ReadString(7138) Then
                            trozo = Mid(trozo, 2)
                        End If
                    End If
                End If
                Dim newRow As New DataGridViewRow()
                newRow.CreateCells(grid)
                newRow.Cells(0).Value = ""
                newRow.Cells(1).Value = trozo
                newRow.Cells(2).Value = idAviso
                newRow.Cells(3).Value = original
                newRow.Cells(4).Value = fecha
                If (posicion = 1) Then
                    newRow.Cells(0).Value = fecha
                End If
                grid.Rows.Insert(grid.Rows.Count - 1, newRow)
                posicion = longitud + posicion
            End While
        End If
    End Sub
    Public Sub HidePanelIfContains(texto As String, panel As Panel)
        If texto.Contains(ResourceStrings.ReadString(7141)) Then
            panel.Visible = False
        End If
    End Sub
End Module
End Namespace
