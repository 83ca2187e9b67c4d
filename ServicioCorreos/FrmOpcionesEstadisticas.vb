' Shows the mail service's statistics options and opens the statistics or chart windows from them.
' The constructor stores the connection, the size values and the disk and processor strings, then
' calls lanzarPrincipal. That method builds the controls, applies colours and resizing, and
' translates the form. On load, CargarDatos reads the par_programa table and fills three labels.
' The buttons pass this form's stored state on to FrmFechas, FrmEstadisticas and FrmGrafico.
Imports Utilidades
Imports System.Data.OleDb

Public Class FrmOpcionesEstadisticas

    Dim conexion As OleDbConnection
    Dim ancho As Double
    Dim alto As Double
    Dim Colorear As Colorear
    Dim disco_num As String
    Dim procesador As String
    Dim disco_proce As String
    Dim rs As Redimensionar
    Dim titulo_caption As String


    Dim idioma As Idiomas
    Dim Cbd As ConexionBD

    ''' <summary>
    ''' Every field is assigned before lanzarPrincipal runs, because that method uses conexion,
    ''' disco_num, procesador and rs.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)
        Me.ancho = ancho
        Me.alto = alto
        Me.disco_num = _disco_num
        Me.procesador = _procesador
        Me.conexion = conexion
        Me.Cbd = New ConexionBD(Me.conexion)
        Me.disco_proce = disco_num + procesador
        Me.rs = New Redimensionar(conexion, disco_num, procesador)
        Me.lanzarPrincipal()
    End Sub

    Sub lanzarPrincipal()
        Me.InitializeComponent()
        ' The colouring key is the assembly name, a dot and this form's full type name.
        Colorear = New Colorear(Me.conexion, Me.disco_num, Me.procesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Colorear.ColorearFormulario(Me)
        rs.CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, False)
        ' After resizing, ancho and alto hold this form's real size, and that size, not the
        ' constructor arguments, is passed to the windows opened later.
        Me.ancho = Me.Width
        Me.alto = Me.Height
        Me.titulo_caption = Me.Text
        Me.TraducirFormulario()
    End Sub

    Private Sub TraducirFormulario()
        ' Translation runs only when the designer set a caption; an empty Text skips it.
        If Me.titulo_caption <> "" Then
            Me.idioma = New Idiomas
            Me.idioma.TraducirFormulario(Me.conexion, Me)
        End If
    End Sub

    Private Sub FrmOpcionesEstadisticas_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
    End Sub

    Private Sub FrmOpcionesEstadisticas_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    Private Sub FrmOpcionesEstadisticas_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        Me.tmrIdiomas.Enabled = False
    End Sub

    Private Sub FrmOpcionesEstadisticas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cbd = New ConexionBD(Me.conexion)
        ' Moves the separator to 8 pixels above the screen's work area bottom, less its own
        ' height; with a 1040-pixel work area and a 40-pixel panel, Top becomes 992.
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 8
        Me.CargarDatos()

    End Sub

    Public Sub CargarDatos()
        Dim r As OleDbDataReader
        Dim s As String

        s = "SELECT * FROM par_programa"
        r = Me.Cbd.ConsultaBD(s)

        ' Only the first row is used, and if there is none the labels are left untouched. A null
        ' column shows an empty title or "0".
        If r.Read Then
            lblID.Text = IIf(IsDBNull(r("per_tit_correo")), "", r("per_tit_correo"))
            lblDisponibles.Text = IIf(IsDBNull(r("par_correos_fecha")), "0", r("par_correos_fecha"))
            lblEnviados.Text = IIf(IsDBNull(r("par_correos_enviados")), "0", r("par_correos_enviados"))
            lblID.Visible = True
            lblDisponibles.Visible = True
            lblEnviados.Visible = True
            Label5.Visible = True
            Label7.Visible = True
            Label9.Visible = True
        End If

        r.Close()


    End Sub

    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub lblCorreosEnviados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorreosEnviados.Click, lblCorreosEnviados.Click
        Dim ventana As New FrmFechas(Me.conexion, Me.ancho, Me.alto, Me.disco_num, Me.procesador)
        ' Statistics open only when the date dialog returns OK, and they use the two dates it
        ' picked.
        If ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Estadisticas As New FrmEstadisticas(Me.conexion, Me.ancho, Me.alto, Me.disco_num, Me.procesador, ventana.Fecha_inicial, ventana.Fecha_Final)
            Estadisticas.Show()
        End If
    End Sub

    Private Sub lblGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrafico.Click, lblGrafico.Click

        ' The chart window opens without a date range and does not block this form.
        Dim ventana As New FrmGrafico(Me.conexion, Me.ancho, Me.alto, Me.disco_num, Me.procesador)
        ventana.Show()

    End Sub
End Class
