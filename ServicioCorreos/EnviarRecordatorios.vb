' Sends daily reminder emails for birthdays, appointments and vouchers, and single SMTP messages,
' reading recipients and settings from an OleDb database through Utilidades.ConexionBD.
' enviarRecordatorios is the entry point: it checks a per-day execution table, loads sender
' details with DatosCorreoRemitente, then runs each reminder kind. Each kind reads its own enable
' flag and day offset, collects Persona entries and passes each one to EnviarMail. EnviarMail runs
' EnviarCorreo.EnviarRecordatorio on a worker thread and waits for it. EnviarCorreoRecordatorio
' and EnviarSendGridPromo send a message built from instance fields through SmtpClient, after
' checking credits with a WCF service, under one shared lock.
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.ServiceModel

Public Class EnviarRecordatorios

    ''' <summary>
    ''' Connection used by every query (ConsultaBD returns a reader that each method closes itself)
    ''' and every write (GrabacionBD, Insert_BD_Local) in this class.
    ''' </summary>
    Private bd As Utilidades.ConexionBD
    Private correoEmisor, passCorreoRemitente, hostSMTP As String
    ''' <summary>
    ''' Optional file paths attached by both send methods; Nothing means the attachment loop is
    ''' skipped.
    ''' </summary>
    Private adjuntos As List(Of String)
    Private mensaje, asunto, aliasInterno, correoOculto As String
    ''' <summary>
    ''' Sender name placed at the start of every reminder body; it stays empty unless
    ''' DatosCorreoRemitente has found a row.
    ''' </summary>
    Private nombreOrigen As String = ""

    Public nomContacto As String = ""
    Public nomProveedor As String = ""
    Private facebook As String = ""
    Private web As String = ""
    Private youtube As String = ""
    Private color As String = ""
    Private instagram As String = ""
    Private twitter As String = ""
    Private supertitulo As String = ""
    Private emailOrigen As String = ""
    ''' <summary>
    ''' Status the send methods reset to 0; GuardarRegistroCorreos writes this field, not its own
    ''' estado argument, into the log record.
    ''' </summary>
    Private estado As Integer
    ''' <summary>
    ''' Credit count, refreshed from the WCF service only when the service reports itself active; it
    ''' starts at 0, so a first send on an instance whose service is inactive takes the no-credit
    ''' branch.
    ''' </summary>
    Private numerocorreos As Integer = 0
    Private logo As String = ""
    Private tipoCorreo As String
    Private departamento As String = ""
    ''' <summary>
    ''' Recipient lists are instance fields that the loaders only append to, so a second load on the
    ''' same instance also sends again to people collected earlier.
    ''' </summary>
    Private cumple As New List(Of Persona)
    Private citas As New List(Of Persona)
    Private bonos As New List(Of Persona)
    ''' <summary>
    ''' Date format used to build the Fecha_llamada and Fecha_Cita literals in the appointment and
    ''' voucher queries.
    ''' </summary>
    Private formatoFecha As String = ""
    Private envioCorreo As EnviarCorreo
    ''' <summary>
    ''' Worker thread of the latest EnviarMail call; it is replaced on every send.
    ''' </summary>
    Friend WithEvents mThreadCarga As System.Threading.Thread
    ''' <summary>
    ''' Being Shared, this one lock object is common to all instances, not one per instance.
    ''' </summary>
    Private Shared correoCliente As Object = New Object()

    ''' <summary>
    ''' Keeps the connection for later use; the constructor may also replace formatoFecha, depending
    ''' on the connection string.
    ''' </summary>
    Public Sub New(ByVal bd As Utilidades.ConexionBD)
        Me.bd = bd
        If LCase(Me.bd._conexion.ConnectionString).Contains("") Or LCase(Me.bd._conexion.ConnectionString).Contains("") Then
            formatoFecha = ""
        End If
    End Sub
    ''' <summary>
    ''' Runs the reminders only if a Recordatorios_Diarios master row joins an execution row dated
    ''' today; whatever the result, it then inserts an execution row for tomorrow, so the next day's
    ''' call finds its match. Calling it twice on one day inserts two rows for tomorrow.
    ''' </summary>
    Public Sub enviarRecordatorios()
        Dim recordatoriocumple As Boolean = False
        Dim carga As String = "select a.* , b.* from TB_Maestro_Correos_Recordatorios a,TB_Ejecuciones_Recordtorios b where RecordatorioCorreo='Recordatorios_Diarios' and a.prestaticaja=b.prestaticaja and b.fecha_ejecucio='"
        Dim dr As OleDb.OleDbDataReader
        Dim Fecha As Date = Date.Now()
        ' The date is compared as text in the current culture's short date format, so the stored
        ' fecha_ejecucio values must use the same format as CStr(Date) in the insert below.
        carga = carga + Fecha.ToShortDateString + "'"
        dr = bd.ConsultaBD(carga)
        If dr.Read() Then
            recordatoriocumple = True
        End If
        dr.Close()
        Dim ejecucionrecordatorios As Integer = bd.GrabacionBD("insert into TB_Ejecuciones_Recordtorios (fecha_ejecucio) values ('" + CStr(Date.Now().AddDays(1)) + "')")
        ' DatosCorreoRemitente must run before the three reminder kinds, because their message
        ' builders read nombreOrigen and web.
        If recordatoriocumple = True Then
            DatosCorreoRemitente()
            EnviarRecordatorioCumple()
            EnviarRecordatorioCitas()
            EnviarRecordatorioBonos()
        End If


    End Sub
    ''' <summary>
    ''' Reads only the first joined configuration row; birthday mails are sent only when its estado
    ''' equals ACTIVADO exactly, and a null dias gives an offset of 1 day.
    ''' </summary>
    Public Sub EnviarRecordatorioCumple()
        Dim TieneCumpleaños As Boolean = False
        Dim tiempoCumpleaños As Integer = 1
        Dim carga As String = "select a.* , b.* from TB_Maestro_Correos_Recordatorios a,TB_Correos_Recordatorios_Cumple b where RecordatorioCorreo='Recordatorios_Cumpleanos' and a.prestaticaja=b.prestaticaja"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(carga)
        If dr.Read Then
            If dr.Item("estado") = "ACTIVADO" Then
                TieneCumpleaños = True
            End If
            tiempoCumpleaños = IIf(IsDBNull(dr.Item("dias")), 1, dr.Item("dias"))
        End If
        dr.Close()
        If TieneCumpleaños = True Then
            cargarCLientesCumple(tiempoCumpleaños)
        End If
    End Sub
    ''' <summary>
    ''' Looks up contacts whose stored day and month equal those of today plus cuando, so the year
    ''' of birth plays no part. For example, on 30 March with cuando=3 the target is 2 April, giving
    ''' mes=4 and Dia=2.
    ''' </summary>
    Public Sub cargarCLientesCumple(ByVal cuando As Integer)
        Dim TieneCumpleaños As Boolean = True
        Dim dia As Integer = Date.Now().AddDays(cuando).Day
        Dim mes As Integer = Date.Now().AddDays(cuando).Month
        ' Only addresses of type 'Otros' in Auxiliar_Email are taken, so a contact with several
        ' such rows appears once per row.
        Dim llamada As String = "select TB_Clientes.Nombre,TB_Clientes.Apellido1 , a.Dia ,a.mes,b.email from TB_Clientes inner join Datos_Personales a on TB_Clientes.Contacto=a.Codigo inner join Auxiliar_Email b on a.Codigo=b.Codigo where a.mes=" + CStr(mes) + " and a.Dia=" + CStr(dia) + " and b.Tipo='Otros'"
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD(llamada)
        Dim nombre, apellido, correo As String

        Do While dr.Read()
            nombre = IIf(IsDBNull(dr.Item("Nombre")), "", dr.Item("Nombre"))
            apellido = IIf(IsDBNull(dr.Item("Apellido1")), "", dr.Item("Apellido1"))
            correo = IIf(IsDBNull(dr.Item("email")), "", dr.Item("email"))
            ' Null name parts become empty strings; rows whose address fails ValidarEmail are
            ' dropped silently and nobody is told.
            If ValidarEmail(correo) Then
                cumple.Add(New Persona(nombre + " " + apellido, correo))
            End If

        Loop
        dr.Close()
        ' Every entry in cumple is sent, one at a time, because EnviarMail blocks until its worker
        ' thread ends.
        If cumple.Count > 0 Then
            For Each n As Persona In cumple
                Dim mensaje = MensajeCumple(n.nombre)
                EnviarMail(n.email, "Feliz Cumpleaños", mensaje)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Builds the birthday HTML, inserting nombreOrigen, the client name and the web link as they
    ''' stand; with no sender row loaded, the link's href is empty.
    ''' </summary>
    Public Function MensajeCumple(nomCli As String) As String
        Dim Mensaje As String = ""
        Mensaje = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01//EN""><html>" & _
            "<head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head>" & _
            "<body><p>En " + nombreOrigen + _
            " queremos desearle en su fecha, " + nomCli + _
            ", un <strong>Feliz Cumpleaños</strong>.</p>" & _
            "<p>O si lo prefiere visite nuestra web y aproveche nuestras <a href=""" + web + _
            """ target=""_blank"">promociones</a>.</p></body></html>"

        Return Mensaje
    End Function
    ''' <summary>
    ''' Same configuration pattern as the birthday reminder, reading from
    ''' TB_Correos_Recordatorios_Citas; the dias value is the number of days ahead of the
    ''' appointment date to look.
    ''' </summary>
    Public Sub EnviarRecordatorioCitas()
        Dim TieneCitas As Boolean = False
        Dim tiempoCumpleaños As Integer = 1
        Dim carga As String = "select a.* , b.* from TB_Maestro_Correos_Recordatorios a,TB_Correos_Recordatorios_Citas b where RecordatorioCorreo='Recordatorios_Citas' and a.prestaticaja=b.prestaticaja"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(carga)
        If dr.Read Then
            If dr.Item("estado") = "ACTIVADO" Then
                TieneCitas = True
            End If
            tiempoCumpleaños = IIf(IsDBNull(dr.Item("dias")), 1, dr.Item("dias"))
        End If
        dr.Close()
        If TieneCitas = True Then
            cargarCLientesCitas(tiempoCumpleaños)
        End If
    End Sub
    ''' <summary>
    ''' For each appointment on the target date, the name and address come from two further queries
    ''' by Codigo_Cliente, not from the row's own email column.
    ''' </summary>
    Public Sub cargarCLientesCitas(ByVal cuando As Integer)
        Dim enviar As Boolean = True

        Dim llamada As String = "select Codigo_Cliente,email,Fecha_llamada,hora from TB_Gestiones_Llamadas where Fecha_llamada='" + Format(Date.Now.AddDays(cuando), formatoFecha) + "' and tipo="

        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD(llamada)
        Dim Nomcliente, correo, fecha, hora As String

        Do While dr.Read()
            Nomcliente = obtenernombreCliente(dr.Item("Codigo_Cliente"))
            correo = obtenercorreoCliente(dr.Item("Codigo_Cliente"))
            ' A null appointment date falls back to the target date in short date form, and a null
            ' hour falls back to "10:00"; both are kept as text for MensajeCitas.
            fecha = IIf(IsDBNull(dr.Item("Fecha_llamada")), Date.Now.AddDays(cuando).ToShortDateString, dr.Item("Fecha_llamada"))
            hora = IIf(IsDBNull(dr.Item("hora")), "10:00", dr.Item("hora"))
            If ValidarEmail(correo) Then
                citas.Add(New Persona(Nomcliente, correo, fecha, hora))
            End If

        Loop
        dr.Close()

        ' enviar is set to True above and never changed, so this check always passes.
        If enviar = True Then
            If citas.Count > 0 Then
                For Each n As Persona In citas
                    Dim mensaje = MensajeCitas(n.nombre, n.fecha, n.hora)
                    ' Appointment and voucher mails are sent with an empty subject.
                    EnviarMail(n.email, "", mensaje)
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the appointment HTML from the date and hour text exactly as stored, so their format
    ''' is whatever the database returns.
    ''' </summary>
    Public Function MensajeCitas(nomcli As String, fecha As String, hora As String) As String
        Dim Mensaje As String = ""
        Mensaje = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01//EN""><html>" & _
            "<head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head>" & _
            "<body><p>" + nombreOrigen + _
            ": recordar tienes una cita el día " + fecha + _
            ", a las " + hora + _
            ".</p><p>O si lo prefiere visite nuestra web y aproveche nuestras <a href=""" + web + _
            """ target=""_blank"">promociones</a>.</p></body></html>"

        Return Mensaje
    End Function
    ''' <summary>
    ''' Enabled by the ACTIVADO flag of the Recordatorios_Bonos configuration row, with dias
    ''' defaulting to 1; the offset picks vouchers whose Fecha_Cita falls that many days ahead.
    ''' </summary>
    Public Sub EnviarRecordatorioBonos()
        Dim TieneCumpleaños As Boolean = False
        Dim tiempoCumpleaños As Integer = 1
        Dim carga As String = "select a.* , b.* from TB_Maestro_Correos_Recordatorios a,TB_Correos_Recordatorios_Bonos b where RecordatorioCorreo='Recordatorios_Bonos' and a.prestaticaja=b.prestaticaja"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(carga)
        If dr.Read Then
            If dr.Item("estado") = "ACTIVADO" Then
                TieneCumpleaños = True
            End If
            tiempoCumpleaños = IIf(IsDBNull(dr.Item("dias")), 1, dr.Item("dias"))
        End If
        dr.Close()

        If TieneCumpleaños = True Then
            cargarCLientesBonos(tiempoCumpleaños)
        End If

    End Sub
    ''' <summary>
    ''' Mirrors cargarCLientesCitas, but keys on Fecha_Cita and builds Persona without an hour.
    ''' </summary>
    Public Sub cargarCLientesBonos(ByVal cuando As Integer)
        Dim enviar As Boolean = True

        Dim llamada As String = "select Codigo_Cliente,email,Fecha_Cita from TB_Gestiones_Llamadas where Fecha_Cita='" + Format(Date.Now.AddDays(cuando), formatoFecha) + "' and tipo="
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD(llamada)
        Dim nomcliente, Correo, fecha As String


        Do While dr.Read()
            nomcliente = obtenernombreCliente(dr.Item("Codigo_Cliente"))
            Correo = obtenercorreoCliente(dr.Item("Codigo_Cliente"))
            ' A null Fecha_Cita falls back to the target date's short date string.
            fecha = IIf(IsDBNull(dr.Item("Fecha_Cita")), Date.Now.AddDays(cuando).ToShortDateString, dr.Item("Fecha_Cita"))
            If ValidarEmail(Correo) Then
                bonos.Add(New Persona(nomcliente, Correo, fecha))
            End If
        Loop
        dr.Close()

        If enviar = True Then
            If bonos.Count > 0 Then
                For Each n As Persona In bonos
                    Dim mensaje = MensajeBonos(n.nombre, n.fecha)
                    EnviarMail(n.email, "", mensaje)
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the voucher-ending HTML with the end date shown as given.
    ''' </summary>
    Public Function MensajeBonos(nomcli As String, fecha As String) As String
        Dim Mensaje As String = ""
        Mensaje = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01//EN""><html>" & _
            "<head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head>" & _
            "<body><p>" + nombreOrigen + _
            ": queremos avisarte que tu bono Finalizara el " + fecha + _
            ". Si deseas renovalo y sigue disfrutando.</p>" & _
            "<p>O si lo prefiere visite nuestra web y aproveche nuestras <a href=""" + web + _
            """ target=""_blank"">promociones</a>.</p></body></html>"

        Return Mensaje
    End Function
    ''' <summary>
    ''' Returns the address from datos_personales for the client's contact, or an empty string when
    ''' there is no row or the value is null.
    ''' </summary>
    Public Function obtenercorreoCliente(codigo As Long) As String
        Dim correo As String = ""
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD("select datos_personales.email from datos_personales inner join TB_Clientes on datos_personales.Codigo=TB_Clientes.Contacto where TB_Clientes.Codigo=" + CStr(codigo))
        If dr.Read() Then
            correo = IIf(IsDBNull(dr.Item("email")), "", dr.Item("email"))
        End If
        dr.Close()
        Return correo
    End Function
    ''' <summary>
    ''' Returns the client name and the contact's first surname joined by a space, or an empty
    ''' string when the join finds no row.
    ''' </summary>
    Public Function obtenernombreCliente(codigo As Long) As String
        Dim nombre As String = ""
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD("select TB_Clientes.nombre, datos_Personales.Apellido1 from datos_personales inner join TB_Clientes on datos_personales.Codigo=TB_Clientes.Contacto where TB_Clientes.Codigo=" + CStr(codigo))
        If dr.Read() Then
            nombre = dr.Item("Nombre") & " " & dr.Item("Apellido1")
        End If
        dr.Close()
        Return nombre
    End Function
    ''' <summary>
    ''' The result stays False unless every nested check passes. Callers pass empty strings instead
    ''' of nulls, which matters because Length is read first.
    ''' </summary>
    Private Function ValidarEmail(ByVal Email As String) As Boolean
        ValidarEmail = False
        ' Anything of 8 characters or fewer is rejected before any splitting.
        If Email.Length > 8 Then
            If Email.Contains("") Then
                Dim parte1 As String = Split(Email, "")(0)
                Dim parte2 As String = Split(Email, "")(1)
                If parte1.Length > 0 And parte2.Length > 0 Then
                    If parte2.Contains("") Then
                        ' Both pieces of the second split must be at least 2 characters long.
                        If Split(parte2, "")(0).Length > 1 And Split(parte2, "")(1).Length > 1 Then
                            Return True
                        End If
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Refreshes departamento from configuration row codigo=1; with no row, the previous value is
    ''' kept. The send methods use it as the account key for the credit service.
    ''' </summary>
    Public Sub CargarDatos()
        'carga datisc de correo
        Dim llamada As String = "select * from TB_Correos_Config where codigo=1"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(llamada)
        If dr.Read Then
            departamento = IIf(IsDBNull(dr.Item("departamento")), "", dr.Item("departamento"))
        End If
        dr.Close()
    End Sub
    ''' <summary>
    ''' Builds an EnviarCorreo for one recipient, passing the subject twice and Nothing in the sixth
    ''' position, and runs its EnviarRecordatorio on a new thread, whose integer result is
    ''' discarded.
    ''' </summary>
    Private Sub EnviarMail(ByVal email As String, ByVal asunto As String, ByVal mensaje As String)
        envioCorreo = New EnviarCorreo(bd, nombreOrigen, asunto, mensaje, email, Nothing, logo, asunto)
        Dim enEjecucion As Boolean
        ' The lambda captures this local and not the field, so the thread keeps its own
        ' EnviarCorreo even if envioCorreo is replaced.
        Dim envio As EnviarCorreo = envioCorreo
        mThreadCarga = New System.Threading.Thread(Sub()
                                                       Dim resultado As Integer = envio.EnviarRecordatorio()
                                                   End Sub)
        System.Threading.Thread.Sleep(100)
        mThreadCarga.Start()
        enEjecucion = True
        ' Polls the thread while pumping Windows Forms messages, so the caller returns only after
        ' the send ends while the UI keeps processing events.
        Do
            enEjecucion = mThreadCarga.IsAlive
            System.Windows.Forms.Application.DoEvents()
        Loop While enEjecucion
    End Sub
    ''' <summary>
    ''' Every send in every instance is serialised by the shared correoCliente lock. errorEnvio is a
    ''' Boolean returned as Integer, so VB gives 0 on success and -1 when it was set to 1 (True).
    ''' Exceptions outside the inner Try land in the outer Catch, which sets errorEnvio to 1.
    ''' </summary>
    Public Function EnviarCorreoRecordatorio() As Integer
        ' The lock covers the whole call, including the WCF calls and the database updates, so a
        ' slow SMTP server holds up every other sender in the process.
        SyncLock correoCliente
            Dim errorEnvio As Boolean = 0
            Try
                CargarDatos()
                Dim b As New BasicHttpBinding
                ' A new channel factory is built on every call from the ServicioCreditos setting,
                ' with a default BasicHttpBinding.
                Dim ep As New EndpointAddress(My.Settings.ServicioCreditos)
                Dim factory As New ChannelFactory(Of ServicioCorreosWCF.IService1)(b, ep)
                Dim channel As ServicioCorreosWCF.IService1 = factory.CreateChannel
                ' When the service reports itself active, the local numero_envios is overwritten
                ' with the remote count; otherwise the last value of numerocorreos is used.
                If channel.EstaActivo() Then
                    numerocorreos = channel.CorreosDisponibles(departamento)
                    bd.GrabacionBD("update TB_Correos_Config set numero_envios=" + CStr(numerocorreos))
                End If
                Dim Correo As New System.Net.Mail.MailMessage
                Dim smtp As New System.Net.Mail.SmtpClient()

                'envio de correo
                estado = 0


                If numerocorreos > 0 Then
                    Try
                        ' Sends through hostSMTP on port 587 with SSL, logging in as correoEmisor;
                        ' the only recipient added here is correoOculto, as Bcc.
                        smtp.Credentials = New System.Net.NetworkCredential(correoEmisor, passCorreoRemitente)
                        smtp.Host = hostSMTP
                        smtp.Port = 587
                        smtp.EnableSsl = True
                        Correo.Bcc.Add(correoOculto)
                        Correo.From = New System.Net.Mail.MailAddress(correoEmisor, aliasInterno, System.Text.Encoding.UTF8)
                        Correo.Subject = asunto
                        Correo.SubjectEncoding = System.Text.Encoding.UTF8
                        Correo.Body = mensaje
                        Correo.BodyEncoding = System.Text.Encoding.UTF8
                        Correo.Priority = System.Net.Mail.MailPriority.High
                        Correo.IsBodyHtml = True
                        If IsNothing(adjuntos) = False Then
                            For Each adjunto As String In adjuntos
                                Correo.Attachments.Add(New Attachment(adjunto))
                            Next
                        End If

                        'si imagen vamos por buen camino lo mandamos
                        If logo.Length > 4 Then
                            ' The logo is embedded only when its path is longer than 4 characters
                            ' and the body references a cid image. An id built from a new GUID is
                            ' written into the message and set as the ContentId of a JPEG
                            ' LinkedResource, so the HTML alternate view shows the logo inline.
                            If mensaje.Contains("src=""cid:") Then
                                Dim DELOPT As String = System.Guid.NewGuid.ToString.Replace("", "")
                                ' The rewritten mensaje is stored back into the field, and
                                ' Correo.Body keeps the text set before this step.
                                mensaje = mensaje.Replace("src=""cid:", Convert.ToString("") + DELOPT)
                                ' Create alternate view by using mail message body and linkedImage file
                                Dim av As AlternateView = AlternateView.CreateAlternateViewFromString(mensaje, Nothing, MediaTypeNames.Text.Html)
                                Dim imglogo As System.Net.Mail.LinkedResource = New System.Net.Mail.LinkedResource(logo, MediaTypeNames.Image.Jpeg)
                                imglogo.ContentId = DELOPT
                                imglogo.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                                av.LinkedResources.Add(imglogo)
                                Correo.AlternateViews.Add(av)
                            End If
                        End If
                        ' Credits are charged, the local counter is decremented and the log is
                        ' written only after Send returns; an exception in any of these later
                        ' steps still gives a failure result, even though the mail has gone out.
                        smtp.Send(Correo)
                        Dim creditos As Integer = channel.ActualizarCreditos(departamento, 1)
                        bd.GrabacionBD("update TB_Correos_Config set numero_envios=numero_envios-1")
                        ' Logged with tipoCorreo as the type and -1 as the client, so the optional
                        ' default "Puntual" is not used here.
                        GuardarRegistroCorreos(aliasInterno, correoOculto, asunto, mensaje, estado, tipoCorreo, -1)

                    Catch oerror As Exception
                        errorEnvio = 1
                        estado = 0
                    End Try
                Else
                    errorEnvio = 1
                    estado = 0
                    MsgBox("", MsgBoxStyle.Critical, "")
                End If
                ' The channel is closed on both the send and no-credit paths, but not when an
                ' exception reaches the outer Catch.
                Dim channel2 As IClientChannel = CType(channel, IClientChannel)
                channel2.Close()
            Catch Ex As Exception
                errorEnvio = 1
            End Try
            Return errorEnvio
        End SyncLock
    End Function
    ''' <summary>
    ''' Same credit check and SMTP send as EnviarCorreoRecordatorio, through the same SmtpClient
    ''' settings; unlike that method, it charges no credit, leaves numero_envios unchanged after
    ''' sending and writes no log record.
    ''' </summary>
    Public Function EnviarSendGridPromo() As Integer
        SyncLock correoCliente
            Dim errorEnvio As Boolean = 0
            Try
                CargarDatos()
                Dim b As New BasicHttpBinding
                Dim ep As New EndpointAddress(My.Settings.ServicioCreditos)
                Dim factory As New ChannelFactory(Of ServicioCorreosWCF.IService1)(b, ep)
                Dim channel As ServicioCorreosWCF.IService1 = factory.CreateChannel
                ' The credit count is still read and stored, and sending requires it to be above
                ' 0, even though this method never decrements it.
                If channel.EstaActivo() Then
                    numerocorreos = channel.CorreosDisponibles(departamento)
                    bd.GrabacionBD("update TB_Correos_Config set numero_envios=" + CStr(numerocorreos))
                End If


                Dim Correo As New System.Net.Mail.MailMessage
                Dim smtp As New System.Net.Mail.SmtpClient()

                'envio de correo
                estado = 0

                If numerocorreos > 0 Then

                    Try
                        smtp.Credentials = New System.Net.NetworkCredential(correoEmisor, passCorreoRemitente)
                        smtp.Host = hostSMTP
                        smtp.Port = 587
                        smtp.EnableSsl = True
                        Correo.Bcc.Add(correoOculto)
                        Correo.From = New System.Net.Mail.MailAddress(correoEmisor, aliasInterno, System.Text.Encoding.UTF8)
                        Correo.Subject = asunto
                        Correo.SubjectEncoding = System.Text.Encoding.UTF8
                        Correo.Body = mensaje

                        Correo.BodyEncoding = System.Text.Encoding.UTF8
                        Correo.Priority = System.Net.Mail.MailPriority.High
                        Correo.IsBodyHtml = True


                        If IsNothing(adjuntos) = False Then
                            For Each adjunto As String In adjuntos
                                Correo.Attachments.Add(New Attachment(adjunto))
                            Next
                        End If

                        'si imagen vamos por buen camino lo mandamos
                        If logo.Length > 4 Then
                            If mensaje.Contains("src=""cid:") Then
                                Dim DELOPT As String = System.Guid.NewGuid.ToString.Replace("", "")
                                mensaje = mensaje.Replace("src=""cid:", Convert.ToString("") + DELOPT)
                                ' Create alternate view by using mail message body and linkedImage file
                                Dim av As AlternateView = AlternateView.CreateAlternateViewFromString(mensaje, Nothing, MediaTypeNames.Text.Html)
                                Dim imglogo As System.Net.Mail.LinkedResource = New System.Net.Mail.LinkedResource(logo, MediaTypeNames.Image.Jpeg)
                                imglogo.ContentId = DELOPT
                                imglogo.TransferEncoding = System.Net.Mime.TransferEncoding.Base64
                                av.LinkedResources.Add(imglogo)
                                Correo.AlternateViews.Add(av)
                            End If
                        End If
                        smtp.Send(Correo)

                    Catch oerror As Exception
                        errorEnvio = 1
                        estado = 0
                    End Try
                Else
                    errorEnvio = 1
                    estado = 0
                    MsgBox("", MsgBoxStyle.Critical, "")
                End If
                Dim channel2 As IClientChannel = CType(channel, IClientChannel)
                channel2.Close()
            Catch Ex As Exception
                errorEnvio = 1
            End Try
            Return errorEnvio
        End SyncLock
    End Function

    ''' <summary>
    ''' Logs one sent mail: it takes the next identifier, reduces the body to plain text and passes
    ''' a single assembled record string to bd.Insert_BD_Local.
    ''' </summary>
    Public Sub GuardarRegistroCorreos(ByVal remitente As String, ByVal destinatario As String, ByVal asunto As String, ByVal mensaje As String, ByVal estado As Integer, Optional ByVal tipo As String = "Puntual", Optional ByVal cliente As Long = -1)
        Dim codigo As Integer = IdentificadorMaximoCorreos()
        Dim Mensajesinhtml As String = LimpiarHtml(mensaje)

        ' Single quotes become spaces, so the text cannot end a quoted literal in the record.
        Mensajesinhtml = Mensajesinhtml.Replace("'", " ")
        ' Texts over 8000 characters are cut to their first 7999, so an 8500-character body keeps
        ' 7999 characters and one of exactly 8000 is kept whole.
        If Mensajesinhtml.Length > 8000 Then
            Mensajesinhtml = Mensajesinhtml.Substring(0, 7999)
        End If
        Dim correored As String = ""
        correored = "" + CStr(codigo) + ""
        correored = correored + "" + remitente + ""
        correored = correored + "" + destinatario + ""
        correored = correored + "" + asunto + ""
        correored = correored + "" + Mensajesinhtml + ""
        correored = correored + "" + Date.Now.ToShortDateString + ""
        correored = correored + "" + Date.Now.ToShortTimeString + ""
        ' Me.estado is used here, so the estado parameter has no effect on the record.
        correored = correored + "" + CStr(Me.estado) + ""
        correored = correored + "" + CStr(cliente) + ""
        correored = correored + "" + tipo + ""
        bd.Insert_BD_Local("", correored, "", True, "")
        'graba resgitro en BD local

    End Sub

    ''' <summary>
    ''' Removes every tag matched as an angle-bracketed run, plus two fixed character sequences;
    ''' entities such as &amp;nbsp; stay. Any regex exception gives an empty string.
    ''' </summary>
    Public Function LimpiarHtml(ByVal html As String) As String
        Try
            Return System.Text.RegularExpressions.Regex.Replace(html, "<[^>]+>|ยบ|ยก", "")
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored identificador plus one, read from the first row; it gives 1 when there is
    ''' no row, when the value is null, or when the sum is 0. For example, 41 gives 42 and -1 gives
    ''' 1.
    ''' </summary>
    Private Function IdentificadorMaximoCorreos() As Integer
        Dim numero As Integer = 1
        Dim llamada As String = ""
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD(llamada)
        If dr.Read() Then
            If IsDBNull(dr("identificador")) = False Then
                numero = IIf(IsDBNull(dr("identificador")), 1, Integer.Parse(dr("identificador").ToString()) + 1)
            End If
        Else
            numero = 1
        End If
        If numero = 0 Then numero = 1
        dr.Close()
        Return numero
    End Function
    ''' <summary>
    ''' Fills the sender fields that the message builders and EnviarMail read from the first
    ''' TB_Fichas row joined with its contact; each null column becomes an empty string, and with no
    ''' row the fields keep their earlier values.
    ''' </summary>
    Private Sub DatosCorreoRemitente()
        'carga datisc de correo
        Dim dr As OleDb.OleDbDataReader = bd.ConsultaBD("select TB_Fichas.*,Datos_Personales.* from TB_Fichas inner join Datos_Personales on TB_Fichas.Contacto=Datos_Personales.Codigo")
        If dr.Read Then
            nombreOrigen = IIf(IsDBNull(dr.Item("Nombre")), "", dr.Item("Nombre"))
            facebook = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            instagram = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            twitter = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            youtube = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            color = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            web = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            supertitulo = IIf(IsDBNull(dr.Item("")), "", dr.Item(""))
            emailOrigen = IIf(IsDBNull(dr.Item("email")), "", dr.Item("email"))
        End If
        dr.Close()
    End Sub
    ''' <summary>
    ''' Reads numero_envios from configuration row codigo=1. A null value gives 100, a missing row
    ''' gives 1.
    ''' </summary>
    Public Function CorreosDisponibles() As Integer
        Dim numero As Integer = 1
        Dim llamada As String = "select * from TB_Correos_Config where codigo=1"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(llamada)
        If dr.Read Then
            numero = IIf(IsDBNull(dr.Item("numero_envios")), 100, dr.Item("numero_envios"))
        End If
        dr.Close()
        Return numero
    End Function
    ''' <summary>
    ''' Returns departamento as text: "0" when it is null through the IIf conversion, and an empty
    ''' string when the row is missing.
    ''' </summary>
    Public Function ObtenerIdentificadorCorreos() As String
        Dim numero As String = ""
        Dim llamada As String = "select * from TB_Correos_Config where codigo=1"
        Dim dr As OleDb.OleDbDataReader
        dr = bd.ConsultaBD(llamada)
        If dr.Read Then
            numero = IIf(IsDBNull(dr.Item("departamento")), 0, dr.Item("departamento"))
        End If
        dr.Close()
        Return numero
    End Function
    ''' <summary>
    ''' Value holder for one recipient; date and hour default to empty strings for the birthday and
    ''' voucher reminders, which do not use them.
    ''' </summary>
    Public Class Persona
        Public Property email As String
        Public Property nombre As String
        Public Property hora As String
        Public Property fecha As String
        Public Sub New(ByVal _nombre As String, ByVal _email As String, Optional _fecha As String = "", Optional _hora As String = "")
            email = _email
            nombre = _nombre
            fecha = _fecha
            hora = _hora
        End Sub
    End Class
End Class
