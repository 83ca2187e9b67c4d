Imports System.Reflection

''' <summary>The mail windows and senders of 027, opened as the start opens them.</summary>
Public Class ServicioCorreosPruebas
    ''' <summary>Writes a mail in the send window (sender: the company's address) and sends it.</summary>
    Private Shared Sub EnviarDesdeLaVentana(destinatario As String)
        Using f = TPV.Inicio.AbrirParte("EnvioCorreo")
            f.Show()
            Application.DoEvents()
            f.Controls.Find("txtDestinatario", True).Single().Text = destinatario
            f.Controls.Find("txtAsunto", True).Single().Text = "Cita"
            CType(f.Controls.Find("editor", True).Single(), LiveSwitch.TextControl.Editor).BodyText = "Hola, le esperamos"
            CType(f.Controls.Find("bt_Enviar", True).Single(), Button).PerformClick()
        End Using
    End Sub

    Private Shared Function Registro(bd As ConexionBD) As List(Of DataRow)
        Return bd.ConsultaBD_DataTable("SELECT * FROM MAILS_ENVIOS").Rows.Cast(Of DataRow)().ToList()
    End Function

    <Fact>
    Public Sub EnviaElCorreoCobraElCreditoYLoAnota()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO empresa (email_empresa) VALUES ('tienda@salon.es')")
        bd.GrabacionBD("INSERT INTO zConfEnvio (SenEmailEndAddr) VALUES ('cuenta7')")
        Using smtp As New ServidorCorreo(), creditos As New Creditos(), dialogos As New Dialogos()
            creditos.Servicio.Creditos("cuenta7") = 2
            EnviarDesdeLaVentana("ana@cliente.es,luis@cliente.es")
            Assert.Empty(dialogos.Mensajes)
            Assert.Equal(0, ServicioCorreos.FrmEnvioCorreo.estado)
            Dim correo = smtp.Correos().Single()
            Assert.Contains("From: ""tienda@salon.es"" <correo@localhost>", correo)
            Assert.Contains("X-RcptTo: ana@cliente.es, luis@cliente.es", correo)
            Assert.Contains("Subject: Cita", correo)
            Assert.Contains("Hola, le esperamos", correo)
            Assert.Equal(1, creditos.Servicio.Creditos("cuenta7"))
            Dim fila = Registro(bd).Single()
            Assert.Equal({"tienda@salon.es", "ana@cliente.es,luis@cliente.es", "Cita", "Hola, le esperamos", "Puntual"},
                         {fila("EnviosRemite"), fila("EnviosDesti"), fila("Enviosmsj"), fila("Enviosmsjmail"), fila("tipoenvio")})
            Assert.Equal(1L, CLng(fila("EnviosCodigo")))
        End Using
    End Sub

    <Fact>
    Public Sub SinCreditosNoEnviaYAvisa()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO empresa (email_empresa) VALUES ('tienda@salon.es')")
        Using smtp As New ServidorCorreo(), creditos As New Creditos(), dialogos As New Dialogos()
            EnviarDesdeLaVentana("ana@cliente.es")
            Assert.Equal({"Ha alcanzado el máximo de correos a enviar."}, dialogos.Mensajes)
            Assert.Equal(-1, ServicioCorreos.FrmEnvioCorreo.estado)
            Assert.Empty(smtp.Correos())
            Assert.Empty(Registro(bd))
        End Using
        ' With the credits service down, the send is not taken as done either.
        ServicioCorreos.FrmEnvioCorreo.estado = 0
        Using smtp As New ServidorCorreo(), dialogos As New Dialogos()
            EnviarDesdeLaVentana("ana@cliente.es")
            Assert.Equal(-1, ServicioCorreos.FrmEnvioCorreo.estado)
            Assert.Empty(smtp.Correos())
        End Using
    End Sub

    <Fact>
    Public Sub SoloEnviaConRemitenteYDestinatarioValidos()
        Dim bd = Base.Nueva()
        Using smtp As New ServidorCorreo(), creditos As New Creditos(), dialogos As New Dialogos()
            creditos.Servicio.Creditos("-") = 5
            EnviarDesdeLaVentana("ana@cliente.es")
            Assert.Equal({"Complete todos los campos"}, dialogos.Mensajes)
            bd.GrabacionBD("INSERT INTO empresa (email_empresa) VALUES ('tienda@salon.es')")
            dialogos.Mensajes.Clear()
            EnviarDesdeLaVentana("ana@cliente")
            Assert.Equal({"Verifique los campos, el formato del correo no es el correcto.", "Complete todos los campos"}, dialogos.Mensajes)
            Assert.Empty(smtp.Correos())
            Assert.Equal(5, creditos.Servicio.Creditos("-"))
        End Using
    End Sub

    <Fact>
    Public Sub LaAsistenciaVaAlBuzonDeSoporteConSuAdjuntoSinCreditos()
        Dim bd = Base.Nueva()
        Dim adjunto = IO.Path.GetTempFileName()
        IO.File.WriteAllText(adjunto, "ana@salon.es")
        Dim asistencia = Function() New ServicioCorreos.EnviarCorreo(bd, "600112233", "Asistencia técnica TPV 600112233", "<html><body>No imprime</body></html>",
                                                                     "<p>Tiene un nuevo mensaje de soporte.</p> <p>", New List(Of String) From {adjunto}, "", "EL TELEFONO DEL CLIENTE ES ")
        Using creditos As New Creditos()
            Using smtp As New ServidorCorreo()
                Assert.Equal(0, asistencia().EnviarAsistencia())
                Dim recibido = smtp.Correos().Single()
                Assert.Contains("X-RcptTo: asistencia@localhost", recibido)
                Assert.Contains("Subject: Asistencia técnica TPV 600112233", recibido)
                Assert.Contains("<p>Tiene un nuevo mensaje de soporte.</p> <p>EL TELEFONO DEL CLIENTE ES 600112233<html><body>No imprime</body></html>", recibido)
                Assert.Contains(IO.Path.GetFileName(adjunto), recibido)
                Assert.Contains("ana@salon.es", recibido)
            End Using
            Assert.Equal(-1, asistencia().EnviarAsistencia())
        End Using
        IO.File.Delete(adjunto)
    End Sub

    <Fact>
    Public Sub LosRecordatoriosAnotanLaProximaEjecucionYSeParanEnLosSeparadoresOcultos()
        Dim bd = Base.Nueva()
        Dim recordatorios As New ServicioCorreos.EnviarRecordatorios(bd)
        Dim mañana = Date.Today.AddDays(1)
        bd.GrabacionBD("INSERT INTO TB_Maestro_Correos_Recordatorios (RecordatorioCorreo, prestaticaja) VALUES ('Recordatorios_Cumpleanos', 1)")
        bd.GrabacionBD("INSERT INTO TB_Correos_Recordatorios_Cumple (prestaticaja, estado, dias) VALUES (1, 'ACTIVADO', 1)")
        bd.GrabacionBD("INSERT INTO TB_Clientes (Codigo, Nombre, Apellido1, Contacto) VALUES (3, 'Ana', 'Ruiz', 30)")
        bd.GrabacionBD($"INSERT INTO Datos_Personales (Codigo, Dia, mes) VALUES (30, {mañana.Day}, {mañana.Month})")
        bd.GrabacionBD("INSERT INTO Auxiliar_Email (Codigo, email, Tipo) VALUES (30, 'ana@cliente.es', 'Otros')")
        ' With no run noted for today nothing is sent; only tomorrow's run is noted.
        recordatorios.enviarRecordatorios()
        Dim ejecucion = CStr(bd.ConsultaBD_DataTable("SELECT fecha_ejecucio FROM TB_Ejecuciones_Recordtorios").Rows.Cast(Of DataRow)().Single()(0))
        Assert.StartsWith(mañana.ToShortDateString(), ejecucion)
        bd.GrabacionBD("INSERT INTO TB_Maestro_Correos_Recordatorios (RecordatorioCorreo, prestaticaja) VALUES ('Recordatorios_Diarios', 1)")
        bd.GrabacionBD($"INSERT INTO TB_Ejecuciones_Recordtorios (prestaticaja, fecha_ejecucio) VALUES (1, '{Date.Today.ToShortDateString()}')")
        Assert.Throws(Of IndexOutOfRangeException)(Sub() recordatorios.enviarRecordatorios())
    End Sub

    <Fact>
    Public Sub LaListaDePlantillasDaDeAltaYModifica()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Plantillas (Nombre, CreacionFecha) VALUES ('Ofertas', #2025-03-07#)")
        Using dialogos As New Dialogos()
            Dim f = TPV.Inicio.AbrirParte("AltaPlantilla")
            f.Show()
            Application.DoEvents()
            Dim grid = CType(f.Controls.Find("grid_Plantillas", True).Single(), DataGridView)
            Assert.Equal(New Date(2025, 3, 7).ToShortDateString(), grid.Rows(0).Cells("Fecha").Value)
            dialogos.Al("frmPlantillas", Sub(v) Guardar(v, "Navidad"))
            CType(f.Controls.Find("btnNuevo", True).Single(), Button).PerformClick()
            Assert.Equal({"Ofertas", "Navidad"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nombre").Value)))
            dialogos.Al("frmPlantillas", Sub(v) Guardar(v, "Rebajas"))
            Base.Lanzar(f, "grid_Plantillas_CellClick", grid, New DataGridViewCellEventArgs(0, 0))
            Assert.True(f.IsDisposed)
        End Using
        Assert.Equal({"Rebajas", "Navidad"}, bd.ConsultaBD_DataTable("SELECT Nombre FROM Plantillas ORDER BY CreacionFecha").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub

    Private Shared Sub Guardar(ventana As Form, nombre As String)
        ventana.Controls.Find("txtNombre", True).Single().Text = nombre
        CType(ventana.Controls.Find("btnGuardar", True).Single(), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub LaListaDeGruposAbreElGrupoPulsado()
        Dim bd = Base.Nueva()
        For Each g In {"Clientas", "Novias", "Antiguas"}
            bd.GrabacionBD($"INSERT INTO TbEmailsGrupo (nombre, fecha) VALUES ('{g}', #2025-03-07#)")
        Next
        Using dialogos As New Dialogos()
            Dim f = TPV.Inicio.AbrirParte("SelPlantilla")
            f.Show()
            Application.DoEvents()
            Dim grid = CType(f.Controls.Find("grid_Plantillas", True).Single(), DataGridView)
            Assert.Equal("07/03/2025", grid.Rows(0).Cells("Fecha").Value)
            Dim grupo As String = Nothing
            dialogos.Al("frmFiltro", Sub(v)
                                         grupo = v.Controls.Find("lblGrupo", True).Single().Text
                                         v.Close()
                                     End Sub)
            Base.Lanzar(f, "grid_Plantillas_CellClick", grid, New DataGridViewCellEventArgs(0, 2))
            Assert.Equal("Antiguas", grupo)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub LasEstadisticasCuentanEnviadosYRechazadosDelPeriodo()
        Dim bd = Base.Nueva()
        Dim hoy = Date.Today.ToString("dd/MM/yyyy")
        For Each m In {(hoy, "1"), (hoy, "2"), (Date.Today.AddDays(-1).ToString("dd/MM/yyyy"), "1")}
            bd.GrabacionBD($"INSERT INTO mailing (fecha_envio, Destinatario, Estado) VALUES ('{m.Item1}', 'ana@cliente.es', '{m.Item2}')")
        Next
        Using dialogos As New Dialogos()
            Dim f = TPV.Inicio.AbrirParte("OpcionesEstadisticas")
            f.Show()
            Application.DoEvents()
            dialogos.Al("FrmFechas", Sub(v) CType(v.Controls.Find("cmdAceptar", True).Single(), Button).PerformClick())
            CType(f.Controls.Find("btnCorreosEnviados", True).Single(), Button).PerformClick()
            Using estadisticas = Application.OpenForms.OfType(Of ServicioCorreos.FrmEstadisticas)().Single()
                Assert.Equal({"1", "1"}, {"lblEnviados", "lblRechazados"}.Select(Function(n) estadisticas.Controls.Find(n, True).Single().Text))
                Dim grid = CType(estadisticas.Controls.Find("gridEstadisticas", True).Single(), DataGridView)
                Assert.Equal({Color.Empty, Color.MistyRose}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.BackColor))
            End Using
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ElGraficoCuentaLosCorreosDelMes()
        Dim bd = Base.Nueva()
        For Each t In {"'1'", "'2'", "NULL"}
            bd.GrabacionBD($"INSERT INTO ServicioCorreos_Almacenados_EMails (Trafico, Ano, Mes) VALUES ({t}, {Date.Today.Year}, {Date.Today.Month})")
        Next
        bd.GrabacionBD($"INSERT INTO ServicioCorreos_Almacenados_EMails (Trafico, Ano, Mes) VALUES ('3', {Date.Today.Year - 1}, {Date.Today.Month})")
        Using f = TPV.Inicio.AbrirParte("OpcionesEstadisticas")
            f.Show()
            CType(f.Controls.Find("btnGrafico", True).Single(), Button).PerformClick()
            Using grafico = Application.OpenForms.OfType(Of ServicioCorreos.FrmGrafico)().Single()
                Dim chart As Object = grafico.Controls.Find("grafico", True).Single()
                Dim mes = CType(chart.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()
                Assert.Equal({"2", "1", MonthName(Date.Today.Month, True)}, mes.ItemArray)
                grafico.Refresh()
            End Using
        End Using
    End Sub
End Class

''' <summary>
''' The SMTP server of this machine (Debian's aiosmtpd) on a free port, for one test: the mails it
''' receives land in a maildir; ServicioCorreos' setting SmtpPuerto points at it.
''' </summary>
Friend Class ServidorCorreo
    Implements IDisposable
    Private ReadOnly carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "correo-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly proceso As Process

    Public Sub New()
        Dim puerto = PuertoLibre()
        proceso = Process.Start(New ProcessStartInfo("aiosmtpd", $"-n -l 127.0.0.1:{puerto} -c aiosmtpd.handlers.Mailbox {carpeta}") With {.UseShellExecute = False})
        For i = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", puerto)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ServicioCorreos.My.MySettings.Default("SmtpPuerto") = puerto
    End Sub

    ''' <summary>
    ''' The mails received: headers (X-RcptTo gives the envelope's recipients) and body, with their
    ''' base64 parts and encoded words decoded.
    ''' </summary>
    Public Function Correos() As List(Of String)
        Dim nuevos = IO.Path.Combine(carpeta, "new")
        If Not IO.Directory.Exists(nuevos) Then Return New List(Of String)
        Return IO.Directory.GetFiles(nuevos).Select(Function(f) Legible(IO.File.ReadAllText(f))).ToList()
    End Function

    Private Shared Function Legible(correo As String) As String
        Dim texto = Text.RegularExpressions.Regex.Replace(correo, "=\?utf-8\?([BQ])\?([^?]*)\?=", AddressOf Palabra, Text.RegularExpressions.RegexOptions.IgnoreCase)
        Return Text.RegularExpressions.Regex.Replace(texto, "(?<=\n\n)(?:[A-Za-z0-9+/=]+\n?)+", Function(m) Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Value.Replace(vbLf, ""))) & vbLf)
    End Function

    ''' <summary>An encoded word of a header (RFC 2047), in base64 (B) or quoted-printable (Q).</summary>
    Private Shared Function Palabra(m As Text.RegularExpressions.Match) As String
        Dim texto = m.Groups(2).Value
        If m.Groups(1).Value.ToUpper() = "B" Then Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(texto))
        Dim bytes As New List(Of Byte)
        Dim i = 0
        While i < texto.Length
            If texto(i) = "="c Then
                bytes.Add(Convert.ToByte(texto.Substring(i + 1, 2), 16))
                i += 3
            Else
                bytes.Add(CByte(AscW(If(texto(i) = "_"c, " "c, texto(i)))))
                i += 1
            End If
        End While
        Return Text.Encoding.UTF8.GetString(bytes.ToArray())
    End Function

    Public Shared Function PuertoLibre() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim puerto = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return puerto
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proceso.HasExited Then proceso.Kill()
        proceso.WaitForExit()
        If IO.Directory.Exists(carpeta) Then IO.Directory.Delete(carpeta, True)
    End Sub
End Class

''' <summary>The mail-credits stand-in, started in this process on a free port for one test.</summary>
Friend Class Creditos
    Implements IDisposable
    Public ReadOnly Servicio As New ServicioCreditos()
    Private ReadOnly host As ServiceModel.ServiceHost

    Public Sub New()
        Dim direccion = $"http://127.0.0.1:{ServidorCorreo.PuertoLibre()}/Service1.svc/basic"
        host = Servicio.Iniciar(direccion)
        ServicioCorreos.My.MySettings.Default("ServicioCreditos") = direccion
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Close()
    End Sub
End Class

''' <summary>
''' Deals with the windows that the code under test opens modally: on each tick of a timer (which
''' runs in their message loops too) it closes message boxes, keeping their texts, and hands each
''' open window of a type named in Al to its action, once.
''' </summary>
Friend Class Dialogos
    Implements IDisposable
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly acciones As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly vistas As New HashSet(Of Form)
    Private WithEvents reloj As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Al(tipo As String, accion As Action(Of Form))
        acciones(tipo) = accion
    End Sub

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            ElseIf acciones.ContainsKey(f.GetType().Name) AndAlso f.Visible AndAlso vistas.Add(f) Then
                acciones(f.GetType().Name)(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub
End Class
