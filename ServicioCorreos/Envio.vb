' Sends one HTML email through an SMTP server with SSL on port 587, using the sender, credentials
' and content stored by the constructor. Enviar builds the message and client, sends them, and
' disposes both whether or not sending succeeds. Errors are shown in a message box rather than
' thrown.
#Region "Imports"

Imports System.Net.Mail

#End Region

Public Class Envio

#Region " Variables de instancia "

    Private tmrW As Threading.Timer

    Private _Usuario As String
    Private _Password As String
    Private _Servidor As String

    Private _ListaAdjuntos As List(Of String)
    Private _Mensaje As String
    Private _Asunto As String
    Private _Destinatarios As String
    Private _Nombre As String

#End Region

#Region " Constructor "

    Public Sub New(ByVal nomRemitente As String, ByVal usuario As String, ByVal password As String, ByVal servidor As String,
                   ByVal asunto As String, ByVal mensaje As String, ByVal destinatarios As String,
                   ByVal listaAdjuntos As List(Of String))

        _Usuario = usuario
        _Password = password
        _Servidor = servidor
        _ListaAdjuntos = listaAdjuntos
        _Mensaje = mensaje
        _Asunto = asunto
        _Destinatarios = destinatarios
        _Nombre = nomRemitente

    End Sub

#End Region

#Region " Funciones Publicas "

    ''' <summary>
    ''' Returns True when sending failed and False on success, so callers must read the result as an
    ''' error flag.
    ''' </summary>
    Public Function Enviar() As Boolean

        Dim error_envio As Boolean = False

        Dim NuevoCorreo As MailMessage = New MailMessage
        Dim smtp As SmtpClient = New SmtpClient
        Try

            'Determinamos las credenciales con las que vamos a enviar:
            smtp.Credentials = New System.Net.NetworkCredential(_Usuario,
                _Password)

            smtp.Host = _Servidor
            smtp.Port = 587
            smtp.EnableSsl = True

            ' A comma-separated string adds several addresses, all as Bcc so recipients cannot see
            ' each other.
            NuevoCorreo.Bcc.Add(_Destinatarios)
            NuevoCorreo.From = New MailAddress(_Usuario, _Nombre, System.Text.Encoding.UTF8)
            ' Asunto:
            NuevoCorreo.Subject = _Asunto
            NuevoCorreo.SubjectEncoding = System.Text.Encoding.UTF8
            ' Cuerpo del mensaje:
            NuevoCorreo.Body = _Mensaje
            NuevoCorreo.BodyEncoding = System.Text.Encoding.UTF8
            ' Importancia del mensaje:
            NuevoCorreo.Priority = MailPriority.Normal
            NuevoCorreo.IsBodyHtml = True

            ' A missing file path or a null list throws here, which the Catch turns into the error
            ' dialog and a True result.
            For Each Archivo As String In _ListaAdjuntos
                NuevoCorreo.Attachments.Add(New Attachment(Archivo))
            Next

            smtp.Send(NuevoCorreo)
        Catch ex As Exception
            MsgBox("No se pudo enviar el correo debido a: " & ex.Message, vbOKOnly + vbCritical, "Error")
            error_envio = True
        Finally
            ' Disposing the message also releases the attachments, so their files are no longer
            ' held open.
            NuevoCorreo.Dispose()
            smtp.Dispose()
        End Try

        Return error_envio
    End Function

#End Region

End Class
