' Sends HTML mail through an SMTP account taken from application settings, checks and charges a
' remote credit count through a WCF service, and logs sends to a local OleDb table. A caller
' builds one instance per message with sender name, subject, body, recipients, attachments and an
' optional inline image, then calls one send method. Each credit-checked sender first reads the
' account identifier from zConfEnvio, asks the credit service how many sends remain, and sends
' only when that count is positive. After a successful send, some senders also charge one credit
' and write a MAILS_ENVIOS row. These senders share a lock across all instances, so only one of
' them runs at a time in the process, and each returns 0 on success and -1 on failure.
Imports System.Text
Imports System.Net.Mime
Imports System.Net.Mail
Imports System.Net
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports ServicioCorreos.ServicioCorreosWCF
Imports System.ServiceModel.Description

Public Class EnviarCorreo
	''' <summary>
	''' Database wrapper supplied by the caller; every query and insert in the class goes through
	''' it.
	''' </summary>
	Private bd As Utilidades.ConexionBD
	''' <summary>
	''' Filled from settings in the constructor; mailUser is both the SMTP login and the From
	''' address.
	''' </summary>
	Private mailUser As String
	Private mailPassword As String
	Private smtpServer As String
	''' <summary>
	''' File paths; Nothing means no attachments, and each path must name a readable file, because
	''' building an Attachment from a path opens that file.
	''' </summary>
	Private adjuntos As List(Of String)
	''' <summary>
	''' HTML body; the send methods overwrite this field when they swap in an inline image
	''' reference.
	''' </summary>
	Private cuerpoCorreo As String
	Private asunto As String
	''' <summary>
	''' Added to Bcc as one string, so it may hold several comma-separated addresses, and no
	''' recipient sees the others.
	''' </summary>
	Private destinatarios As String
	Private nomRemitente As String
	Private cpf As String = ""

	Public nomContacto As String = ""
	Public nomProveedor As String = ""

	''' <summary>
	''' Invoice values filled from zAgenda by cargarDatosAgenda, or empty text where a column is
	''' null.
	''' </summary>
	Private ptoVta As String = ""
	Private nroFac As String = ""
	Private fechaFactura As String = ""
	Private fechaVto As String = ""
	Private facimp As String = ""
	Private facpag As String = ""
	Private facCF As String = ""
	Private saldo As String = ""

	''' <summary>
	''' Status written by GuardarRegistroCorreos; each sender sets it before sending and sets it to
	''' 0 on failure.
	''' </summary>
	Private estadoEnvio As Integer
	''' <summary>
	''' Remaining sends; it is replaced only when the credit service reports itself active,
	''' otherwise the value this instance already holds decides whether to send.
	''' </summary>
	Private codigo As Integer = 272

	''' <summary>
	''' Path of a JPEG to embed inline; empty text means no inline image.
	''' </summary>
	Private rutaImagen As String = ""
	Private nom_promocion As String
	''' <summary>
	''' Account identifier passed to the credit service; it keeps this value when zConfEnvio has no
	''' row.
	''' </summary>
	Private identificadorCorreos As String = "-"

	''' <summary>
	''' Shared, so the SyncLock blocks in the senders serialize sends across every instance in the
	''' process.
	''' </summary>
	Private Shared bloqueo As Object = New Object()

	''' <summary>
	''' Only stores values; nothing is read from the database or network until a send method runs.
	''' </summary>
	Public Sub New(bd As Utilidades.ConexionBD, nomRemitente As String, asunto As String, mensaje As String, destinatarios As String, listaAdjuntos As List(Of String), Optional _rutaImagen As String = "", Optional _nom_promocion As String = "Puntual")
        mailUser = My.Settings.SmtpUsuario
        mailPassword = My.Settings.SmtpClave
        smtpServer = My.Settings.SmtpServidor
        adjuntos = listaAdjuntos
        cuerpoCorreo = mensaje
		Me.asunto = asunto
		Me.destinatarios = destinatarios
		Me.nomRemitente = nomRemitente
		'Lleva el identificador de iamgen
		rutaImagen = _rutaImagen
		nom_promocion = _nom_promocion
        Me.bd = bd
    End Sub

    ''' <summary>
    ''' Reads the first zConfEnvio row; a null SenEmailEndAddr becomes empty text, and with no row
    ''' the identifier stays unchanged.
    ''' </summary>
    Public Sub CargarDatos()
        Dim sql As String = "SELECT * FROM zConfEnvio"
        Dim rs As OleDbDataReader = bd.ConsultaBD(sql)
        If rs.Read() Then
            identificadorCorreos = IIf(IsDBNull(rs("SenEmailEndAddr")), "", rs("SenEmailEndAddr"))
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Sends, charges one credit, and logs the send with status -1.
    ''' </summary>
    Public Function EnviarSendGrid() As Integer
		SyncLock bloqueo
			Dim estado As Boolean = False
			Try
	            CargarDatos()

	            ' A new channel is built on each call and closed at the end; if a step before the
	            ' close throws, the outer Catch is reached without closing it.
	            Dim binding As New BasicHttpBinding()
	            Dim endpoint As New EndpointAddress(My.Settings.ServicioCreditos)
	            Dim channelFactory As New ChannelFactory(Of IService1)(binding, endpoint)
	            Dim client As IService1 = channelFactory.CreateChannel()
	            ' When the service reports itself inactive, the credit count is neither refreshed
	            ' nor logged.
	            If client.EstaActivo() Then
	                codigo = client.CorreosDisponibles(identificadorCorreos)
	                bd.GrabacionBD("Correos disponibles: " & codigo)
	            End If

	            Dim mail As New MailMessage()
				Dim SmtpMail As New SmtpClient()
				estadoEnvio = -1
				If codigo > 0 Then
					Try
						SmtpMail.Credentials = New NetworkCredential(mailUser, mailPassword)
	                    SmtpMail.Host = smtpServer
	                    SmtpMail.Port = My.Settings.SmtpPuerto
	                    SmtpMail.EnableSsl = My.Settings.SmtpSsl
	                    ' The message has no To address; every recipient goes in Bcc.
	                    mail.Bcc.Add(destinatarios)
						mail.From = New MailAddress(mailUser, nomRemitente, System.Text.Encoding.UTF8)
						mail.Subject = asunto
						mail.SubjectEncoding = System.Text.Encoding.UTF8
						mail.Body = cuerpoCorreo
						mail.BodyEncoding = System.Text.Encoding.UTF8
						mail.Priority = MailPriority.High
	                    mail.IsBodyHtml = True

	                    If IsNothing(adjuntos) = False Then
	                        For Each archivo As String In adjuntos
	                            mail.Attachments.Add(New Attachment(archivo))
	                        Next
	                    End If
						' The image is embedded only when a path was given and the body contains
						' the placeholder; otherwise the image file is never opened.
						If rutaImagen.Length > 0 Then
							'Verificar que el identificador de imagen este dentro del cuerpo de la imagen
	                        If cuerpoCorreo.Contains("export_images") Then

	                            'Squelch es el identificador que se incluye en el src, el que quita los guin y llaves se asegura de que sea unico
	                            Dim image_id As String = Guid.NewGuid().ToString().Replace("-", "")
	                            ' Every occurrence is replaced with cid: plus the GUID with its
	                            ' four hyphens removed, 32 hex digits. For example,
	                            ' src="export_images" becomes src="cid:" followed by those digits.
	                            ' The field is overwritten, so the logged body carries the cid
	                            ' form.
	                            cuerpoCorreo = cuerpoCorreo.Replace("export_images", Convert.ToString("cid:") & image_id)
	                            ' The view carries the rewritten body; mail.Body, set earlier,
	                            ' still holds the placeholder, so only clients that render this
	                            ' view show the image.
	                            Dim alternateView As AlternateView = AlternateView.CreateAlternateViewFromString(cuerpoCorreo, Nothing, "text/html")
	                            ' The resource is tied to the img tag by ContentId matching the
	                            ' cid value written into the body.
	                            Dim linkedResource As LinkedResource = New LinkedResource(rutaImagen, "image/jpeg")
	                            linkedResource.ContentId = image_id
	                            linkedResource.TransferEncoding = TransferEncoding.Base64
	                            alternateView.LinkedResources.Add(linkedResource)
	                            mail.AlternateViews.Add(alternateView)
	                        End If
						End If

						' Charging and logging come only after Send returns; if Send throws, both
						' are skipped, so a failed send uses no credit.
						SmtpMail.Send(mail)
	                    ' One credit is charged per message, however many addresses are in Bcc.
	                    client.ActualizarCreditos(identificadorCorreos, 1)
	                    bd.GrabacionBD("Correo enviado. Actualizacion correos: ")
	                    GuardarRegistroCorreos(nomRemitente, destinatarios, asunto, cuerpoCorreo, estadoEnvio, nom_promocion, -1)
					Catch err As Exception
						estado = True
	                    estadoEnvio = 0
					End Try
				Else
					estado = True
	                estadoEnvio = 0
					' A system-modal box blocks this thread, while the shared lock is held, until
					' the user dismisses it.
					MsgBox("Ha alcanzado el máximo de correos a enviar.", MsgBoxStyle.SystemModal, "Error")
				End If
	            Dim canal As IClientChannel = CType(client, IClientChannel)
	            canal.Close()
	        Catch ex As Exception
				estado = True
			End Try

            ' CInt of a Boolean gives 0 for False and -1 for True.
            Return CInt(estado)
		End SyncLock
	End Function

	''' <summary>
	''' Same steps as EnviarSendGrid, except that the log row gets status 0 and no message box
	''' appears when credits run out.
	''' </summary>
	Public Function EnviarRecordatorio() As Integer
		SyncLock bloqueo
			Dim estado As Boolean = False
			Try
	            CargarDatos()

	            Dim binding As New BasicHttpBinding()
	            Dim endpoint As New EndpointAddress(My.Settings.ServicioCreditos)
	            Dim channelFactory As New ChannelFactory(Of IService1)(binding, endpoint)
	            Dim client As IService1 = channelFactory.CreateChannel()
	            If client.EstaActivo() Then
	                codigo = client.CorreosDisponibles(identificadorCorreos)
	                Dim ss = bd.GrabacionBD("Correos disponibles: " & codigo)
	            End If

	            Dim mail As New MailMessage()
				Dim SmtpMail As New SmtpClient()
				estadoEnvio = 0
				If codigo > 0 Then
					Try
						SmtpMail.Credentials = New NetworkCredential(mailUser, mailPassword)
						SmtpMail.Host = smtpServer
	                    SmtpMail.Port = My.Settings.SmtpPuerto
	                    SmtpMail.EnableSsl = My.Settings.SmtpSsl
	                    mail.Bcc.Add(destinatarios)
						mail.From = New MailAddress(mailUser, nomRemitente, System.Text.Encoding.UTF8)
						mail.Subject = asunto
						mail.SubjectEncoding = System.Text.Encoding.UTF8
						mail.Body = cuerpoCorreo
						mail.BodyEncoding = System.Text.Encoding.UTF8
						mail.Priority = MailPriority.High
						mail.IsBodyHtml = True

	                    If IsNothing(adjuntos) = False Then
	                        For Each archivo As String In adjuntos
	                            mail.Attachments.Add(New Attachment(archivo))
	                        Next
	                    End If
						If rutaImagen.Length > 0 Then
							If cuerpoCorreo.Contains("export_images") Then
								Dim image_id As String = Guid.NewGuid().ToString().Replace("-", "")
								cuerpoCorreo = cuerpoCorreo.Replace("export_images", Convert.ToString("cid:") & image_id)
								Dim alternateView As AlternateView = AlternateView.CreateAlternateViewFromString(cuerpoCorreo, Nothing, "text/html")
								Dim linkedResource As New LinkedResource(rutaImagen, "image/jpeg")
								linkedResource.ContentId = image_id
								linkedResource.TransferEncoding = TransferEncoding.Base64
								alternateView.LinkedResources.Add(linkedResource)
								mail.AlternateViews.Add(alternateView)
							End If
						End If

	                    SmtpMail.Send(mail)
	                    Dim ss = client.ActualizarCreditos(identificadorCorreos, 1)
	                    bd.GrabacionBD("Correo enviado. Actualizacion correos: ")
	                    GuardarRegistroCorreos(nomRemitente, destinatarios, asunto, cuerpoCorreo, estadoEnvio, nom_promocion, -1)
					Catch err As Exception
						estado = True
						estadoEnvio = 0
					End Try
				Else
					estado = True
	                estadoEnvio = 0
	            End If
	            Dim canal As IClientChannel = CType(client, IClientChannel)
	            canal.Close()
	        Catch ex As Exception
				estado = True
			End Try

            Return CInt(estado)
		End SyncLock
	End Function


    ''' <summary>
    ''' Same credit check and sending steps as EnviarSendGrid, but it charges no credit and writes
    ''' no log row; it does show the message box when credits run out.
    ''' </summary>
    Public Function EnviarSendGridPromo() As Integer
        SyncLock bloqueo
            Dim estado As Boolean = False
            Try
                CargarDatos()

                Dim binding As New BasicHttpBinding()
                Dim endpoint As New EndpointAddress(My.Settings.ServicioCreditos)
                Dim channelFactory As New ChannelFactory(Of IService1)(binding, endpoint)
                Dim client As IService1 = channelFactory.CreateChannel()
                If client.EstaActivo() Then
                    codigo = client.CorreosDisponibles(identificadorCorreos)
                    Dim ss = bd.GrabacionBD("Correos disponibles: " & codigo)
                End If

                Dim mail As New MailMessage()
                Dim SmtpMail As New SmtpClient()
                estadoEnvio = 0
                If codigo > 0 Then
                    Try
                        SmtpMail.Credentials = New NetworkCredential(mailUser, mailPassword)
                        SmtpMail.Host = smtpServer
                        SmtpMail.Port = My.Settings.SmtpPuerto
                        SmtpMail.EnableSsl = My.Settings.SmtpSsl
                        mail.Bcc.Add(destinatarios)
                        mail.From = New MailAddress(mailUser, nomRemitente, System.Text.Encoding.UTF8)
                        mail.Subject = asunto
                        mail.SubjectEncoding = System.Text.Encoding.UTF8
                        mail.Body = cuerpoCorreo
                        mail.BodyEncoding = System.Text.Encoding.UTF8
                        mail.Priority = MailPriority.High
                        mail.IsBodyHtml = True

                        If IsNothing(adjuntos) = False Then
                            For Each archivo As String In adjuntos
                                mail.Attachments.Add(New Attachment(archivo))
                            Next
                        End If
                        If rutaImagen.Length > 0 Then
                            If cuerpoCorreo.Contains("export_images") Then
                                Dim image_id As String = Guid.NewGuid().ToString().Replace("-", "")
                                cuerpoCorreo = cuerpoCorreo.Replace("export_images", Convert.ToString("cid:") & image_id)
                                Dim alternateView As AlternateView = AlternateView.CreateAlternateViewFromString(cuerpoCorreo, Nothing, "text/html")
                                Dim linkedResource As New LinkedResource(rutaImagen, "image/jpeg")
                                linkedResource.ContentId = image_id
                                linkedResource.TransferEncoding = TransferEncoding.Base64
                                alternateView.LinkedResources.Add(linkedResource)
                                mail.AlternateViews.Add(alternateView)
                            End If
                        End If

                        SmtpMail.Send(mail)
                    Catch err As Exception
                        estado = True
                        estadoEnvio = 0
                    End Try
                Else
                    estado = True
                    estadoEnvio = 0
                    MsgBox("Ha alcanzado el máximo de correos a enviar.", MsgBoxStyle.SystemModal, "Error")
                End If
                Dim canal As IClientChannel = CType(client, IClientChannel)
                canal.Close()
            Catch ex As Exception
                estado = True
            End Try

            Return CInt(estado)
        End SyncLock
    End Function


    ''' <summary>
    ''' Sends a support request or a testimonial (002) to the maker's support mailbox, the setting
    ''' CorreoAsistencia, through the same SMTP account as the other senders, with no credit check,
    ''' charge or log. Its callers give, where the other senders take the recipients, the header
    ''' of the message, and in place of the campaign name the caption that goes before the sender
    ''' (for a request, "the client's phone is" and the phone); header, caption and sender open the
    ''' body. Returns 0 when the message went out and -1 when it did not.
    ''' </summary>
    Public Function EnviarAsistencia() As Integer
        Try
            Using mail As New MailMessage(New MailAddress(mailUser, nomRemitente, Encoding.UTF8), New MailAddress(My.Settings.CorreoAsistencia)),
                  smtp As New SmtpClient(smtpServer, My.Settings.SmtpPuerto)
                mail.Subject = asunto
                mail.SubjectEncoding = Encoding.UTF8
                ' The four strings are joined with no separator, so callers must supply their own
                ' spacing or markup.
                mail.Body = destinatarios & nom_promocion & nomRemitente & cuerpoCorreo
                mail.BodyEncoding = Encoding.UTF8
                mail.IsBodyHtml = True
                If adjuntos IsNot Nothing Then
                    For Each archivo As String In adjuntos
                        mail.Attachments.Add(New Attachment(archivo))
                    Next
                End If
                smtp.Credentials = New NetworkCredential(mailUser, mailPassword)
                smtp.EnableSsl = My.Settings.SmtpSsl
                smtp.Send(mail)
            End Using
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Appends one MAILS_ENVIOS row. The stored status is read from the field estadoEnvio, not from
    ''' the estado parameter, so it reflects the last value a sender set.
    ''' </summary>
    Public Sub GuardarRegistroCorreos(remitente As String, destinatario As String, asunto As String, mensaje As String, estado As Integer, Optional tipo As String = "Puntual", Optional cliente As Long = -1)
		' The row key is one more than the table's current maximum.
		Dim codReg As Integer = obtenerCodigoRegMail()
		Dim mensajeLimpio As String = LimpiarHtml(mensaje)
		' The stored text keeps no double quotes; each one becomes a single quote.
		mensajeLimpio = mensajeLimpio.Replace("""", "'")
		' Tags are stripped before cutting, so a 300-character plain text keeps its first 255
		' characters.
		If (mensajeLimpio.Length > 255) Then
            mensajeLimpio = mensajeLimpio.Substring(0, 255)
        End If
        Dim campos As String = ""

		' The fields are passed as one string of alternating column name and value, each followed
		' by a comma.
		campos = String.Concat("EnviosCodigo,", codReg, ",")
		campos = String.Concat(campos, "EnviosRemite,", remitente, ",")
		campos = String.Concat(campos, "EnviosDesti,", destinatario, ",")
        campos = String.Concat(campos, "Enviosmsj,", asunto, ",")
        campos = String.Concat(campos, "Enviosmsjmail,", mensajeLimpio, ",")
		' Date and time are stored as short text in the current culture's format.
		campos = String.Concat(campos, "EnviosSimpleFech,", DateTime.Now().ToShortDateString(), ",")
		campos = String.Concat(campos, "EnviosSimpleHora,", DateTime.Now().ToShortTimeString(), ",")
		campos = String.Concat(campos, "Enviosestado,", CStr(estadoEnvio), ",")
		campos = String.Concat(campos, "clicod,", CStr(cliente), ",")
		campos = String.Concat(campos, "tipoenvio,", tipo, ",")
        bd.Insert_BD_Local("MAILS_ENVIOS", campos, "", False, "")
    End Sub

    ''' <summary>
    ''' The lazy pattern removes each tag separately, so &lt;p&gt;Hola
    ''' &lt;b&gt;mundo&lt;/b&gt;&lt;/p&gt; becomes Hola mundo. A dot does not match a line break, so
    ''' a tag split across lines is left in place.
    ''' </summary>
    Public Function LimpiarHtml(html As String) As String
        Try
            Return Regex.Replace(html, "<.*?>", "")
		Catch ex As Exception
			' A null input makes Regex.Replace throw; that case, like any other error, yields
			' empty text.
			Return String.Empty
		End Try
	End Function

	''' <summary>
	''' Returns MAX(EnviosCodigo)+1. An empty table gives a null maximum, so the result stays at 1.
	''' For example, a maximum of 41 gives 42.
	''' </summary>
	Private Function obtenerCodigoRegMail() As Integer
		Dim RegMailCod As Integer = 1
		Dim sql As String = "SELECT MAX(EnviosCodigo) AS [value] FROM MAILS_ENVIOS"

		Dim rs As OleDbDataReader = bd.ConsultaBD(sql)
        If rs.Read() Then
            ' The inner null check repeats the outer one, so IIf only ever takes its second branch
            ' here.
            If IsDBNull(rs("value")) = False Then RegMailCod = IIf(IsDBNull(rs("value")), 1, Integer.Parse(rs("value").ToString()) + 1)
        Else
			' Si es la primer insercion siempre anexa uno al codigo
            RegMailCod = 1
		End If
		' A stored maximum of -1 would give 0, so the result is raised to 1.
		If RegMailCod = 0 Then RegMailCod = 1

        rs.Close()
		Return RegMailCod
	End Function

	''' <summary>
	''' Only the first zAgenda row is read; with no row, the fields keep their previous values.
	''' </summary>
	Private Sub cargarDatosAgenda()
        Dim rs As OleDbDataReader = bd.ConsultaBD("SELECT * FROM zAgenda")
        If rs.Read() Then
            cpf = IIf(IsDBNull(rs("cpf")), "", rs("cpf"))
            ptoVta = IIf(IsDBNull(rs("ptoVta")), "", rs("ptoVta"))
            facimp = IIf(IsDBNull(rs("facimp")), "", rs("facimp"))
            facpag = IIf(IsDBNull(rs("facpag")), "", rs("facpag"))
            fechaFactura = IIf(IsDBNull(rs("fechaFactura")), "", rs("fechaFactura"))
            fechaVto = IIf(IsDBNull(rs("fechaVto")), "", rs("fechaVto"))
            nroFac = IIf(IsDBNull(rs("nroFac")), "", rs("nroFac"))
            facCF = IIf(IsDBNull(rs("facCF")), "", rs("facCF"))
            saldo = IIf(IsDBNull(rs("saldo")), "", rs("saldo"))
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Reads the local count from SenEmailAddress in the first zConfEnvio row. It gives 150 when
    ''' there is no row and 0 when the column is null; CInt throws on a non-numeric value.
    ''' </summary>
    Public Function CorreosDisponibles() As Integer
        Dim acum As Integer = 150


        Dim rs As OleDbDataReader
        Dim sql As String = "SELECT * FROM zConfEnvio"
        rs = bd.ConsultaBD(sql)
        If rs.Read() Then
            acum = CInt(IIf(IsDBNull(rs("SenEmailAddress")), 0, rs("SenEmailAddress")))
        End If
        rs.Close()
        Return acum
    End Function

    Public Function ObtenerIdentificadorCorreos() As String
		Dim cuenta As [String] = ""
        Dim rs As OleDbDataReader
        Dim sql As String = "SELECT * FROM zConfEnvio"
        rs = bd.ConsultaBD(sql)
        If rs.Read() Then
            ' Unlike CargarDatos, a null column here yields the text "0", because the numeric 0 is
            ' converted when assigned to the String; with no row the result is empty text.
            cuenta = IIf(IsDBNull(rs("SenEmailEndAddr")), 0, rs("SenEmailEndAddr"))
		End If
		rs.Close()
		Return cuenta
	End Function
End Class
