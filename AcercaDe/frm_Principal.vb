' The program's about window. It shows the program version, the date the program file was last
' written, the licence type with its expiry date, and buttons that open the help, terms-of-use,
' registration and regional-settings windows. Both constructors first set up the state that
' depends on the connection (the ConexionBD wrapper, Colorear, the database name) and only then
' call lanzarPrincipal, which builds the controls, colours, scales and translates them. The Load
' handler then fills the labels through PantallaInicial. The Instance property keeps one shared
' form, and the resize handlers keep _anchoPantalla/_altoPantalla as the last settled size so
' CambiarTamaño can scale from the old size to the new one.
Imports System.Data.OleDb
Imports Utilidades
Imports CondicionesUso

Public Class frm_Principal
    ''' <summary>
    ''' Given to the registration window when it is created; nothing else in this class assigns it.
    ''' </summary>
    Public HaRegistrado As Boolean = False
    Private _Configuracion As Utilidades.ConexionBD
    ''' <summary>
    ''' _conexion is the main connection handed to every child window; _conexionInformes is built by
    ''' AbroConexionInformes.
    ''' </summary>
    Private _conexion, _conexionInformes As OleDb.OleDbConnection
    Private _tamaño As Utilidades.Redimensionar
    Private _Colorear As Utilidades.Colorear
    Private VariablesIniciales As New Utilidades.VariablesIniciales
    Private _disco As String
    Private _proc As String
    Private _procAzure As String
    ''' <summary>
    ''' Filled first by ObtenerDimensiones, then overwritten with the form's own size so that they
    ''' always hold the size before the latest resize.
    ''' </summary>
    Private _anchoPantalla As Double
    Private _altoPantalla As Double
    Private _nombreBD As String
    Private _letraAyuda As String
    Private _NombreBaseDatos As String
    Private _traductor As Utilidades.Idiomas
    Private _colorMarcoBoton As System.Drawing.Color
    Private _colorLetra As Color
    ''' <summary>
    ''' Shared form returned by Instance; cmd_Salir clears it so the next Instance call builds a
    ''' fresh window.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frm_Principal

    ''' <summary>
    ''' Caller-supplied connection and sizing helper. _conexion must be assigned before ConexionBD,
    ''' Colorear and obtenerNombreBD read it.
    ''' </summary>
    Sub New(conexion As OleDbConnection, disco As String, proc As String, procAzure As String, tamaño As Redimensionar, idiomaTrad As String)

        MyBase.New()
        _conexion = conexion
        _Configuracion = New Utilidades.ConexionBD(_conexion)
        _disco = disco
        _proc = proc
        _procAzure = procAzure
        _Colorear = New Colorear(_conexion, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        _tamaño = tamaño
        _letraAyuda = idiomaTrad
        _NombreBaseDatos = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()
        ' InitializeComponent runs inside lanzarPrincipal, so no control exists before this call.
        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' Self-contained start: opens its own connection and creates its own Redimensionar. _procAzure
    ''' is never assigned here, so the registration window receives Nothing for it.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        ObtenerDisco_Procesador(_disco, _proc)
        AbrirConexionBD()
        ' AbrirConexionBD already set _Configuracion; this wraps the resulting _conexion in a new
        ' ConexionBD.
        _Configuracion = New Utilidades.ConexionBD(_conexion)
        _tamaño = New Utilidades.Redimensionar(Me._conexion, _disco, _proc)
        _Colorear = New Colorear(_conexion, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        _NombreBaseDatos = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()
        _letraAyuda = ""
        ' Only the first row is read. With no row or a DBNull value _letraAyuda stays empty, and
        ' traducirFormulario then skips translation.
        Dim Leido As OleDbDataReader = _Configuracion.ConsultaBD("SELECT Mto.IdiomaTR FROM utlTipoReg AS Mto")
        If Leido.Read Then
            _letraAyuda = IIf(IsDBNull(Leido.Item("")), "", Leido.Item(""))
        End If

        lanzarPrincipal()

    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click

        ' Clearing the shared instance before closing makes Instance create a new window the next
        ' time instead of returning a closed one.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_vb6FormDefInstance = Nothing
        Me.Close()

    End Sub

    Private Sub frm_Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Rebuilds the wrapper on the same _conexion before the labels are filled.
        _Configuracion = New Utilidades.ConexionBD(_conexion)
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' Fills the window: the program's version, the date of its last update (the program file's),
    ''' the licence type as RecuperoDescripcionTR describes it and, for a licence with one, its
    ''' expiry date.
    ''' </summary>
    Private Sub PantallaInicial()
        Dim Util As New Utilidades1(_Configuracion, _disco, _proc, _nombreBD, Application.StartupPath)
        ' Utilidades1 works out the licence type and expiry from the configuration, drive,
        ' processor, database name and startup path.
        Dim TipoLic As Integer = Util.ObtenerTipoLic
        lblVersion.Text = VariablesIniciales.VersionAplicacion
        lblVersionTPV.Text = lblVersion.Text
        lblVersionPellarix.Text = lblVersion.Text
        ' The "last update" shown is the executable's last write time, formatted with the current
        ' culture's short date.
        lblUltimaActualizacion.Text = IO.File.GetLastWriteTime(Application.ExecutablePath).ToShortDateString
        lblTipoReg.Text = RecuperoDescripcionTR(TipoLic)
        ' Type 0 shows no expiry, so lblFechaCad keeps its designer text.
        If TipoLic <> 0 Then lblFechaCad.Text = Util.ObtenerFechaCaducidad.ToShortDateString
    End Sub

    ''' <summary>
    ''' Maps a licence type code to the label text. Codes 0, 1, 2, 3, 4 and 8 each have a branch,
    ''' and any other value (for example 5) falls to Case Else.
    ''' </summary>
    Private Function RecuperoDescripcionTR(ByVal NumR As Integer) As String
        Dim Filtro As String
        Select Case NumR
            Case 0
                Filtro = ""
            Case 1

                Filtro = ""
                ' Or evaluates both Contains calls. Only when either matches is a second
                ' Utilidades1 built, and LicCompleta can then replace the type-1 text.
                If UCase(_nombreBD).Contains("") Or UCase(_nombreBD).Contains("") Then
                    Filtro = ""
                    Dim Util As New Utilidades1(_Configuracion, _disco, _proc, _nombreBD, Application.StartupPath)
                    If Util.LicCompleta Then
                        Filtro = ""
                    End If
                End If
            Case 2
                Filtro = ""
            Case 3
                Filtro = ""
            Case 4
                Filtro = ""
            Case 8
                Filtro = ""
            Case Else
                Filtro = ""
        End Select
        Return Filtro

    End Function

    ''' <summary>
    ''' Shared by both help buttons. The file passed to AbrirAyuda depends on whether a database
    ''' name was found, and the second argument is built from the startup path and the lower-cased
    ''' window title.
    ''' </summary>
    Private Sub cmdAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim Arch As String = ""
        If _nombreBD <> "" Then
            Arch = ""
        End If
        _tamaño.AbrirAyuda(Arch, Application.StartupPath & "" & LCase(Replace(Me.lblTitulo.Text, "", "", 1, -1, CompareMethod.Text)) & "")


    End Sub

    ''' <summary>
    ''' Both branches open the terms-of-use window (017's frmPrincipal) with this window's
    ''' connection and settings.
    ''' </summary>
    Private Sub cmdCondiciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCondiciones.Click

        If _nombreBD.Contains("") Then

            Dim frm_Hijo As New frmPrincipal(_conexion, _disco, _proc, _tamaño, _letraAyuda)
            frm_Hijo.Show()
        Else
            Dim frm_Hijo As New frmPrincipal(_conexion, _disco, _proc, _tamaño, _letraAyuda)
            frm_Hijo.Show()
        End If
    End Sub

    Private Sub cmdRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistro.Click

        ' Shown modally, so this window waits until registration closes; HaRegistrado is passed at
        ' creation time.
        Dim frm_Registro As New Inicio.frm_RegistroAZ(_conexion, _disco, _proc, _procAzure, _tamaño, _letraAyuda, HaRegistrado)

        frm_Registro.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fills the whole sender with a gradient from white to frHijo's background colour. sender is
    ''' used late-bound for Width and Height.
    ''' </summary>
    Private Sub fr_Principal_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_Principal.Paint
        Dim VerticalPoint As Integer = 0
        Dim HorizontalPoint As Integer = 0
        Dim gradientWidth As Integer = sender.Width
        Dim gradientHeight As Integer = sender.Height
        Dim gradientStartColor As Color = Color.White
        Dim gradientEndColor As Color = frHijo.BackColor
        ' Both points share the same X, so the colour changes only from top to bottom.
        Dim gradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(HorizontalPoint,
                                  VerticalPoint), New Point(HorizontalPoint, VerticalPoint + gradientHeight),
                                  gradientStartColor, gradientEndColor)
        e.Graphics.FillRectangle(gradientBrush, HorizontalPoint,
                                 VerticalPoint, gradientWidth, gradientHeight)
        VerticalPoint += gradientHeight + 10

    End Sub

    ''' <summary>
    ''' On every repaint these labels and the dates panel are forced to a transparent background and
    ''' black text, whatever ColorearFormulario set.
    ''' </summary>
    Private Sub Label9_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label9.Paint, lblTipoReg.Paint, Label8.Paint, Label7.Paint, lblInfoFecha1.Paint, lblInfoFecha2.Paint, lblFechaInst.Paint, lblFechaCad.Paint, Label21.Paint, Label22.Paint, lblInfoMto.Paint, frPanelFechas.Paint
        sender.BackColor = Color.Transparent
        sender.ForeColor = Color.Black

    End Sub

    Private Sub lblUltimaActualizacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUltimaActualizacion.TextChanged
        ' Mirrors the date, so setting lblUltimaActualizacion once in PantallaInicial fills both
        ' labels.
        Label43.Text = lblUltimaActualizacion.Text
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox2.Click

    End Sub
    Private Sub lblTipoReg_PaddingChanged(sender As System.Object, e As System.EventArgs) Handles lblTipoReg.PaddingChanged

    End Sub

#Region "   Lanzo principal "
    ''' <summary>
    ''' Builds a new form only when none exists or the old one is disposed. Otherwise it brings the
    ''' existing form forward and ignores every argument, so a later call with another connection
    ''' still returns the first window.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, procAzure As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_Principal
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frm_Principal(conexion, disco, proc, procAzure, tamaño, idiomaTrad)
            Else
                m_vb6FormDefInstance.Activate()
            End If

            Return m_vb6FormDefInstance

        End Get
    End Property
    ''' <summary>
    ''' Order matters: the controls must exist before they are coloured, scaled and translated.
    ''' </summary>
    Public Sub lanzarPrincipal()


        InitializeComponent()

        _Colorear.ColorearFormulario(Me)
        _tamaño.ObtenerDimensiones(_anchoPantalla, _altoPantalla)
        ' Scales from the designer size to the dimensions ObtenerDimensiones returned; the next
        ' two lines store the resulting size as the resize baseline.
        _tamaño.CambiarTamaño(Me, Me.Width, Me.Height, _anchoPantalla, _altoPantalla)
        _anchoPantalla = Me.Width
        _altoPantalla = Me.Height
        traducirFormulario()
        _colorLetra = _Colorear.Obtenercolorletra
        ' Read after colouring so it captures the applied border colour.
        _colorMarcoBoton = cmd_Salir.FlatAppearance.BorderColor

    End Sub
#End Region
#Region "  traducción  "
    Private Sub traducirFormulario()
        ' Translation runs only when a language letter was supplied or read from utlTipoReg.
        If _letraAyuda <> "" Then
            Dim traductor As New Utilidades.Idiomas
            traductor.TraducirFormulario(_conexion, Me)
        End If
    End Sub

#End Region
#Region "Base de datos principal y de informes"
    Public Sub AbroConexionInformes()
        Dim ConexionTOTAL1 As String = ""
        _conexionInformes = New OleDbConnection(ConexionTOTAL1)
    End Sub

    Private Sub AbrirConexionBD()
        ' Replaces both the wrapper and the connection with those that ConexionBD.AbrirConexion
        ' returns.
        _Configuracion = ConexionBD.AbrirConexion
        _conexion = _Configuracion._conexion
    End Sub

    ''' <summary>
    ''' Writes through ByRef into whatever the caller passes; the parameterless constructor passes
    ''' its own _disco and _proc fields.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreD As String = ""

        ' Takes the first Split piece of the data source's file name; if the separator is absent,
        ' the whole file name is used.
        nombreD = Split(System.IO.Path.GetFileName(_conexion.DataSource), "", -1, CompareMethod.Text)(0)
        ' For connection strings containing either marker, the connection's Database property
        ' replaces the file-based name. The result is always upper-cased.
        If LCase(_Configuracion._conexion.ConnectionString).Contains("") Or LCase(_Configuracion._conexion.ConnectionString).Contains("") Then
            nombreD = _conexion.Database
        End If
        Return UCase(nombreD)

    End Function

#End Region

    Private Sub frm_Principal_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Saves the size before the drag starts so ResizeEnd knows where scaling begins.
        _anchoPantalla = Me.Width
        _altoPantalla = Me.Height
    End Sub


    ''' <summary>
    ''' Snaps the form back to the saved size, then asks CambiarTamaño to go from that size to the
    ''' dragged one. For example, 800×600 dragged to 1000×750 becomes CambiarTamaño(Me, 800, 600,
    ''' 1000, 750), and 1000×750 becomes the new baseline.
    ''' </summary>
    Private Sub frm_Principal_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim oldWidth As Double = Me.Width
        Dim oldHeight As Double = Me.Height
        Me.Width = _anchoPantalla
        Me.Height = _altoPantalla


        _tamaño.CambiarTamaño(Me, _anchoPantalla, _altoPantalla, oldWidth, oldHeight)
        _anchoPantalla = Me.Width
        _altoPantalla = Me.Height

    End Sub

    Private Sub frm_Principal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Maximizing raises no ResizeEnd, so the same scaling is done here; the fields still hold
        ' the size from before maximizing.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim oldWidth As Double = Me.Width
            Dim oldHeight As Double = Me.Height
            Me.Width = _anchoPantalla
            Me.Height = _altoPantalla
            _tamaño.CambiarTamaño(Me, _anchoPantalla, _altoPantalla, oldWidth, oldHeight)

            _anchoPantalla = Me.Width
            _altoPantalla = Me.Height
        End If
    End Sub

    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click
        ' Regional settings open non-modally on the same connection and language.
        Dim Hijo As New ConfRegional.frm_Principal(_conexion, _disco, _proc, _tamaño, _letraAyuda)
        Hijo.Show()
    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        _tamaño.ReducirResolucion(Me)


    End Sub


    Private Sub Bandera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        ' Each hint label is shown while the pointer is over its icon and hidden when it leaves.
        lblInfo_bandera.Visible = True
    End Sub
    Private Sub Bandera_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub
    Private Sub fr_Zoom1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub fr_Zoom2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub
    Private Sub fr_Zoom3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub fr_Zoom4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' Advances the colour index and recolours the whole form; the labels handled in
        ' Label9_Paint still repaint as black on transparent.
        _Colorear.AumentarIndicecol()
        _Colorear.ColorearFormulario(Me)

    End Sub
    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub

End Class
