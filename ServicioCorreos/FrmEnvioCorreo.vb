Imports Utilidades
Imports Utilidades.ControlesGraficos
''' <summary>
''' Lets the user write an HTML message and send it from the company's address: it checks both
''' addresses, passes the data to EnviarCorreo, keeps the send result in estado and then reloads the
''' emails counters.
''' </summary>
Public Class FrmEnvioCorreo
#Region "DECLARACION DE VARIABLES"
    'Varaiables
    Private conexionBase As OleDb.OleDbConnection
    Private ancho As Double
    Private alto As Double
    Dim coloreador As Colorear
    Dim disco_usuario As String
    ''' <summary>
    ''' These two values are passed to Colorear and Redimensionar; disco_usuario holds them joined
    ''' together.
    ''' </summary>
    Private _disco_num, _procesador As String
    Dim red As Redimensionar
    Dim idioma_programa As String
    Dim traducir_idioma As Idiomas
    Private conexion As ConexionBD
    'Metodos
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)
        ' Cargo los parámetros del formulario principal correspondiente
        Me.ancho = ancho
        Me.alto = alto
        Me._disco_num = _disco_num
        Me._procesador = _procesador
        Me.conexionBase = conexion
        ' ConsultaBD on this wrapper runs the queries in CargarDatos and ObtenerCorreoEmpresa.
        Me.conexion = New ConexionBD(Me.conexionBase)

        Me.disco_usuario = _disco_num & _procesador
        red = New Redimensionar(conexionBase, Me._disco_num, Me._procesador)
        ' The constructor builds the controls here, so colouring, resizing and translation all run
        ' before Load fires.
        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()

        InitializeComponent()
        ' Colours are looked up by the assembly name, a dot and this form's full type name.
        coloreador = New Colorear(conexionBase, Me._disco_num, Me._procesador, "" & System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType().ToString)

        coloreador.ColorearFormulario(Me)
        ' After scaling, ancho and alto hold the form's real size, not the caller's.
        red.CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, True)
        ancho = Me.Width
        alto = Me.Height
        ' Translation runs last, after colours and sizes are set.
        Selector_de_Idioma()

    End Sub

    Private Sub Selector_de_Idioma()
        ' An unset value is not "Castellano" here, so the form is then translated.
        If idioma_programa <> "Castellano" Then
            traducir_idioma = New Idiomas()
            traducir_idioma.TraducirFormulario(conexionBase, Me)
        End If
    End Sub
#End Region

    Private Sub FrmInicio_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub

    Private Sub FrmInicio_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub FrmInicio_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub
    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick

        tmrIdiomas.Enabled = True

    End Sub

    ''' <summary>
    ''' The sender comes from a label, not from a text box: Load fills it from the empresa table.
    ''' </summary>
    Public ReadOnly Property Remitente As String
        Get
            Return lblRemitente.Text.Trim
        End Get
    End Property
    Public ReadOnly Property Destinatario As String
        Get
            Return txtDestinatario.Text.Trim
        End Get
    End Property
    Public ReadOnly Property Asunto As String
        Get
            Return txtAsunto.Text.Trim
        End Get
    End Property

    Public Shared Property estado As Int32

    Private Sub bt_Enviar_Click(sender As Object, e As EventArgs) Handles bt_Enviar.Click
        Try

            If ValidarCampos(Destinatario) And ValidarCampos(Remitente) And editor.BodyHtml.Length > 0 Then
                ' The label is shown only while EnviarSendGrid runs on the UI thread, which blocks
                ' here until it returns.
                lblEnviado.Visible = True
                Dim enviar As New EnviarCorreo(conexion, Remitente, Asunto, editor.BodyHtml, Destinatario, Nothing)
                ' estado is Shared, so the send result stays readable from outside this form after
                ' it closes.
                estado = enviar.EnviarSendGrid
                lblEnviado.Visible = False
                ' Reloads the counters so they reflect this send.
                CargarDatos()
            Else
                MessageBox.Show("Complete todos los campos")
                Exit Sub
            End If
        Catch ex As Exception
            ' On an exception, the label is hidden again so it does not stay on screen after the
            ' failure.
            lblEnviado.Visible = False
            MessageBox.Show("No se pudo enviar el correo: " & ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Function ValidarCampos(ByVal correo As String) As Boolean
        Dim error_find As Boolean = False
        If correo.Length > 0 Then
            If correo.Contains("@") Then
                Dim usuario As String = Split(correo, "@")(0)
                Dim dominio As String = Split(correo, "@")(1)
                If usuario.Length > 0 And dominio.Length > 0 Then
                    If dominio.Contains(".") Then
                        If Split(dominio, ".")(0).Length > 0 And Split(dominio, ".")(1).Length > 0 Then
                            error_find = True
                        End If
                    End If
                End If
            End If
            If error_find = False Then
                MsgBox("Verifique los campos, el formato del correo no es el correcto.", MsgBoxStyle.OkOnly, "Error email")
            End If
        End If
        Return error_find
    End Function

    Private Sub FrmInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Builds a fresh wrapper over the same OleDb connection before Load's queries run.
        Me.conexion = New ConexionBD(Me.conexionBase)
        ' Keeps the lower panel 10 px above the primary screen's working area, e.g. 1040 - 60 - 10
        ' = 970.
        Me.SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.SeparacionPanelInferior.Size.Height - 10
        ' BodyHtml starts as Nothing in the designer; setting it to "" lets the Length check on
        ' send work.
        Me.editor.BodyHtml = ""
        Me.lblRemitente.Text = ""
        ' Stays empty when empresa has no row or a null email_empresa.
        Me.lblRemitente.Text = ObtenerCorreoEmpresa()
        CargarDatos()
        txtDestinatario.Focus()
    End Sub

    Public Sub CargarDatos()
        Dim dataReader As OleDb.OleDbDataReader
        Dim SQL As String = ""
        SQL = "Select * From emails;"
        dataReader = conexion.ConsultaBD(SQL)
        ' Only the first row of emails is read.
        If dataReader.Read Then
            ' IIf evaluates both branches; a null id becomes "" and null counters become "0".
            lblID.Text = IIf(IsDBNull(dataReader("id")), "", dataReader("id"))
            lblDisponibles.Text = IIf(IsDBNull(dataReader("numero_email")), "0", dataReader("numero_email"))
            lblEnviados.Text = IIf(IsDBNull(dataReader("numero_envio")), "0", dataReader("numero_envio"))
            ' The counters and their captions are loaded but kept hidden.
            lblID.Visible = False
            lblDisponibles.Visible = False
            lblEnviados.Visible = False
            Label5.Visible = False
            Label7.Visible = False
            Label9.Visible = False
        End If
        ' Closed before the next query runs on the same connection.
        dataReader.Close()
    End Sub

    Private Function ObtenerCorreoEmpresa() As String
        Dim email As String = ""
        Dim SQL As String = ""
        Dim dataReader As OleDb.OleDbDataReader
        SQL = "Select email_empresa From empresa;"
        dataReader = conexion.ConsultaBD(SQL)
        If dataReader.Read Then
            email = IIf(IsDBNull(dataReader("email_empresa")), "", dataReader("email_empresa"))
        End If
        dataReader.Close()
        Return email
    End Function


    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDestinatario.GotFocus, txtAsunto.GotFocus
        ' sender is an Object, so BackColor is set by late binding; this covers both text boxes
        ' the handler lists.
        sender.BackColor = coloreador.ObtenerColor_Foco
    End Sub

    Private Sub Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDestinatario.LostFocus, txtAsunto.LostFocus
        ' On leaving a field, its back colour returns to the normal text box colour from
        ' coloreador.
        sender.BackColor = coloreador.ObtenercolorTextBox
    End Sub


End Class
