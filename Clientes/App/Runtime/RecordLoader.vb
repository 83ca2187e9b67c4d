Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Utilidades

Namespace App.Runtime
    ''' <summary>
    ''' Funciones a la hora de modificar la ficha del animal
    ''' </summary>
    Module RecordLoader

        Public Sub AssignNextCode(ByVal _cn As ConexionBD, ByRef idcuaderno As Long, ByVal TextBoxCuadernoClinico As TextBox)
            Dim SQL As String
            Dim RegistroConsulta As OleDbDataReader
            Dim Numero As Long
            SQL = "SELECT MAX(IDHISTORIAL) AS NUMERO FROM EventosClientes"
            RegistroConsulta = _cn.ConsultaBD(SQL)
            If RegistroConsulta.Read Then
                Dim valor As Integer
                valor = IIf(IsDBNull(RegistroConsulta("NUMERO")), 0, RegistroConsulta("NUMERO"))
                If valor > 0 Then
                    idcuaderno = IIf(IsDBNull(Long.Parse(RegistroConsulta("NUMERO"))), 0, Long.Parse(RegistroConsulta("NUMERO")) + 1)
                Else
                    idcuaderno = 100000
                End If
            Else
                idcuaderno = 100000
            End If

            RegistroConsulta.Close()

            SQL = "SELECT MAX([Nº comunicación]) AS NUMERO FROM EventosClientes"

            If LCase(_cn._conexion.ConnectionString).Contains("sqlclient") Or LCase(_cn._conexion.ConnectionString).Contains("mysql") Then
                SQL = "SELECT MAX(`N COMUNICACION`) AS NUMERO FROM EventosClientes"
            End If

            RegistroConsulta = _cn.ConsultaBD(SQL)

            If RegistroConsulta.Read Then
                If IsDBNull(RegistroConsulta("NUMERO")) = False Then
                    If IsNumeric(RegistroConsulta("NUMERO")) = False Then
                        TextBoxCuadernoClinico.Text = ""
                    Else
                        TextBoxCuadernoClinico.Text = RegistroConsulta("NUMERO") + 1
                    End If
                Else
                    TextBoxCuadernoClinico.Text = "1"
                End If
            Else
                TextBoxCuadernoClinico.Text = "1"
            End If
            RegistroConsulta.Close()

            Numero = FindSequenceValue(_cn, TextBoxCuadernoClinico.Text, idcuaderno)
            If Numero > 0 Then
                TextBoxCuadernoClinico.Text = Numero

                If FindSequenceValue(_cn, TextBoxCuadernoClinico.Text, idcuaderno) > 0 Then
                    Numero = CLng(Numero) + 1
                    TextBoxCuadernoClinico.Text = Numero
                    Do Until FindSequenceValue(_cn, TextBoxCuadernoClinico.Text, idcuaderno) <= 0
                        Numero = Numero + 1
                        TextBoxCuadernoClinico.Text = Numero
                    Loop
                End If
            End If
        End Sub

        Public Function FindSequenceValue(ByVal _cn As ConexionBD, ByVal NumeroComunicacion As String, ByVal idcuaderno As Long) As Long
            Dim RegistroConsulta As OleDbDataReader
            Dim Numero As Long
            RegistroConsulta = _cn.ConsultaBD(StringTable.GetString(41390) & NumeroComunicacion & StringTable.GetString(41493) & idcuaderno & StringTable.GetString(41526))
            Numero = 0
            If RegistroConsulta.Read() Then Numero = CLng(RegistroConsulta(StringTable.GetString(4408)))
            RegistroConsulta.Close()
            Return Numero
        End Function

        Public Function GetNameById(ByVal _cn As ConexionBD, ByVal id As Long) As String
            Dim Nombre As String = ""
            Dim RegistroConsulta As OleDbDataReader
            RegistroConsulta = _cn.ConsultaBD(StringTable.GetString(41565) & id)
            If RegistroConsulta.Read() Then Nombre = CStr(RegistroConsulta(StringTable.GetString(41703)))
            RegistroConsulta.Close()
            Return Nombre
        End Function

        Public Sub SaveRecordLog(ByVal _cn As ConexionBD, ByVal _cn2 As OleDbConnection, ByVal id As Long)
            Dim Campos As String = StringTable.GetString(41710)
            Dim SQL As String = StringTable.GetString(41727) & id
            Dim RegistroConsulta As OleDbDataReader
            Dim RegistroVeterinaria As OleDbDataReader

            RegistroConsulta = _cn.ConsultaBD(SQL)
            If RegistroConsulta.Read() Then
                RegistroVeterinaria = _cn.ConsultaBD(StringTable.GetString(41804))
                If RegistroVeterinaria.Read() Then
                    If (_cn2.State = ConnectionState.Closed) = True Then _cn2.Open()
                    Dim ConexionLog As New ConexionBD(_cn2)
                    Dim Resultado As Integer = ConexionLog.GrabacionBD(StringTable.GetString(41968))
                    Dim CampoLogo As String = ""
                    Dim ValorLogo As String = ""
                    If IsDBNull(RegistroVeterinaria(StringTable.GetString(42013))) = False Then
                        If RegistroVeterinaria(StringTable.GetString(42013)).ToString.Length > 0 Then
                            CampoLogo = StringTable.GetString(42044)
                            ValorLogo = StringTable.GetString(9213) & RegistroVeterinaria(StringTable.GetString(42013)) & StringTable.GetString(2623)
                            Campos = StringTable.GetString(42057)
                        End If
                    End If
                    SQL = StringTable.GetString(42072) & CampoLogo & StringTable.GetString(42163) & RegistroConsulta("FECHA") & StringTable.GetString(4386) & RegistroConsulta(StringTable.GetString(4389)) & StringTable.GetString(42188) & StringTable.GetString(2623) & RegistroVeterinaria("FECHA") & StringTable.GetString(42188) & StringTable.GetString(2623) & RegistroVeterinaria(StringTable.GetString(1493)) & StringTable.GetString(4386) & RegistroVeterinaria(StringTable.GetString(8466)) & StringTable.GetString(4386) & RegistroVeterinaria(StringTable.GetString(8428)) & StringTable.GetString(4386) & RegistroVeterinaria(StringTable.GetString(8447)) & StringTable.GetString(42195) & ValorLogo & StringTable.GetString(42200)
                    Resultado = ConexionLog.GrabacionBD(SQL)
                End If
                RegistroVeterinaria.Close()
            End If
            RegistroConsulta.Close()
        End Sub

        ''' <summary>
        ''' Lee datos de la grilla del historial clínico
        ''' </summary>
        ''' <param name="_cn2">Variable de conexión 2</param>
        ''' <param name="cliente">Identificador de la ficha de rhistoria clínico</param>
        ''' <param name="DataGridLogHistorial">Puntero a la grilla de histora</param>
        ''' <param name="FiltrosDevetin">Filtros a aplicar</param>
        ''' <param name="FiltrarPorVeterinario">Variable lógica</param>
        Public Sub FillReportGrid(ByVal _cn2 As OleDbConnection, ByVal cliente As Long, ByVal DataGridLogHistorial As DataGridView, ByVal FiltrosDevetin As String, ByVal FiltrarPorVeterinario As Boolean, Optional ByVal FECHAINICIO As Date = #1/1/1900#, Optional ByVal FECHAFIN As Date = #1/1/1900#)
            Dim ContadorDatagrid As Long = 0
            Dim SQLHistorial As OleDbDataAdapter
            Dim DataSetHistorial As New DataSet
            Dim HistorialClinicoString As String
            Dim NumeroComunicacion As String = ""
            Dim FechaAvisa As String = ""
            Dim ControlLog As String
            Dim Evento As String = ""
            Dim animal As String = ""
            Dim Cabecera As String = ""
            Dim ControlNumero, ControlFecha As String
            Dim formatoFecha As String = "dd/MM/yyyy"
            Dim validar As Boolean = False

            If LCase(_cn2.ConnectionString).Contains("sqlclient") Or LCase(_cn2.ConnectionString).Contains("mysql") Then
                validar = True
                formatoFecha = "dd-MM-yyyy"
            End If

            ControlLog = ""
            If FiltrarPorVeterinario = True Then
                HistorialClinicoString = StringTable.GetString(42203) & cliente & StringTable.GetString(42717) & FiltrosDevetin & StringTable.GetString(2623)
            Else
                HistorialClinicoString = StringTable.GetString(42786) & cliente & StringTable.GetString(43302)
            End If

            If FECHAINICIO <> #1/1/1900# And FECHAFIN <> #1/1/1900# Then
                If validar = True Then
                    HistorialClinicoString = HistorialClinicoString & " AND FECHA BETWEEN #" & Format(FECHAINICIO, formatoFecha) & "# AND #" & Format(FECHAFIN, formatoFecha) & "#"
                Else
                    HistorialClinicoString = HistorialClinicoString & " WHERE FECHA BETWEEN #" & Format(FECHAINICIO, formatoFecha) & "# AND #" & Format(FECHAFIN, formatoFecha) & "#"
                End If
            End If

            HistorialClinicoString = HistorialClinicoString & " ORDER BY FECHA DESC, IDHISTORIAL DESC"

            SQLHistorial = New OleDbDataAdapter(HistorialClinicoString, _cn2)
            DataSetHistorial.Reset()
            SQLHistorial.Fill(DataSetHistorial, "VISITAS")

            DataGridLogHistorial.Rows.Clear()

            If DataSetHistorial.Tables("VISITAS").Rows.Count > 0 Then

                DataGridLogHistorial.ColumnCount = 5
                DataGridLogHistorial.Columns(0).Visible = False
                DataGridLogHistorial.Columns(1).Visible = False
                DataGridLogHistorial.Columns(2).Visible = False
                DataGridLogHistorial.ColumnHeadersVisible = False
                DataGridLogHistorial.RowHeadersVisible = False
                DataGridLogHistorial.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet

                DataGridLogHistorial.Columns(2).FillWeight = 250

                DataGridLogHistorial.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                While ContadorDatagrid < DataSetHistorial.Tables("VISITAS").Rows.Count
                    ControlNumero = IIf(IsDBNull(DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("N COMUNICACION")), "", DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("N COMUNICACION"))
                    ControlFecha = IIf(IsDBNull(DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA")), "", DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA"))

                    If NumeroComunicacion = ControlNumero And FechaAvisa = ControlFecha Then
                        If DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("SUJETO") = "" Then
                            Evento = Evento & " " & vbCrLf
                        End If
                        Evento = Evento & DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("EVENTO")
                    Else
                        Call AddGridRows(Evento, NumeroComunicacion, animal, DataGridLogHistorial, Cabecera)
                        animal = DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("SUJETO")
                        NumeroComunicacion = DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("N COMUNICACION")
                        FechaAvisa = IIf(IsDBNull(DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA")), "", DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA"))
                        Cabecera = IIf(IsDBNull(DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA")), StringTable.GetString(43711), DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("FECHA")) & StringTable.GetString(4386) & Mid(IIf(IsDBNull(DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)(StringTable.GetString(4389))), StringTable.GetString(43728), DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)(StringTable.GetString(4389))), 1, 30000)
                        Evento = DataSetHistorial.Tables("VISITAS").Rows(ContadorDatagrid)("EVENTO")
                    End If

                    ContadorDatagrid = ContadorDatagrid + 1
                End While

                Call AddGridRows(Evento, NumeroComunicacion, animal, DataGridLogHistorial, Cabecera)

            End If
        End Sub

        ''' <summary>
        ''' Visualiza Eventos en las tablas
        ''' </summary>
        Public Sub AddGridRows(ByVal eventos As String, ByVal numerocomunicacion As String, ByVal animales As String, ByVal Datagrid As DataGridView, ByVal encabezado As String)
            Dim Ptr, Ptr2 As Integer
            Dim Texto As String = ""
            Dim AyudaEventos As String = ""
            Dim AyudaEventosOK As String = ""

            eventos = Replace(eventos, "<NEGRO>", vbCrLf)

            AyudaEventosOK = eventos

            eventos = Replace(eventos, """", "§", 1, -1)

            If eventos <> "" Then
                Texto = encabezado & StringTable.GetString(43750) & eventos
                Ptr2 = 0
                Ptr = 1
                Do While Ptr < Len(Texto)
                    Ptr2 = 100
                    AyudaEventos = Mid(Texto, Ptr, Ptr2)
                    If InStr(AyudaEventos, "§") <> 0 Then
                        Ptr2 = InStr(AyudaEventos, "§") - 1
                        AyudaEventos = Mid(AyudaEventos, 1, Ptr2)
                        Ptr2 = Ptr2 + 1
                    End If
                    AyudaEventos = Replace(AyudaEventos, Chr(34), "", 1, -1)
                    If (AyudaEventos Is StringHolder.Text) = False AndAlso AyudaEventos.Length > 1 AndAlso AyudaEventos.Substring(0, 2) = " """ Then AyudaEventos = Mid(AyudaEventos, 3)

                    Dim row As New System.Windows.Forms.DataGridViewRow()
                    row.CreateCells(Datagrid)
                    row.Cells(0).Value = ""
                    row.Cells(1).Value = AyudaEventos
                    row.Cells(2).Value = animales
                    row.Cells(3).Value = AyudaEventosOK
                    row.Cells(4).Value = numerocomunicacion
                    If Ptr = 1 Then
                        row.Cells(4).Value = numerocomunicacion
                    End If

                    Datagrid.Rows.Insert(Datagrid.Rows.Count - 1, row)

                    Ptr = Ptr2 + Ptr
                Loop
            End If
        End Sub

        Public Sub ShowPanelIfMatch(ByVal paramBoton As String, ByVal Botonmascotas As Panel)
            If paramBoton.Contains(StringTable.GetString(9819)) Then
                Botonmascotas.Visible = True
            End If
        End Sub
    End Module
End Namespace
