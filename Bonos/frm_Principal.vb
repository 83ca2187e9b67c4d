' Main menu window for bonos. It opens the database connection either from values passed in by a
' caller or from a local CLI.MDB file, then colors and scales itself, and opens the other windows
' with that shared connection and those settings. Every constructor ends in lanzarPrincipal. After
' that, the resize handlers keep ancho and alto as the baseline size, so each rescale goes from
' the previous size to the new one. A single shared instance is handed out by Instance and cleared
' when the window closes.
Imports System.Data.OleDb
Imports Utilidades
Imports Utilidades.Utilidad_fecha
Imports Utilidades.Utilidades_para_cadenas
Imports Utilidades.Utilidades_para_Texto
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Utilidades.Redimensionar
Imports Utilidades.Colorear
Imports Utilidades.Utiles_para_controles
Imports BonoReferences

Public Class frm_Principal

    ''' <summary>
    ''' Single instance handed out by Instance; FormClosing sets it back to Nothing so the next
    ''' Instance call builds a fresh window.
    ''' </summary>
    Private Shared m_FormDefInstance As frm_Principal

    ''' <summary>
    ''' Baseline width and height in pixels: the size the window had after the last rescale, which
    ''' the resize handlers use as the starting size.
    ''' </summary>
    Private ancho, alto As Double
    Dim colores As Utilidades.Colorear

    Dim c As ConexionBD

    ''' <summary>
    ''' Arguments only matter on the first call or after the window was closed; while an instance
    ''' exists they are ignored, and that window is activated and returned.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If m_FormDefInstance Is Nothing Then
                m_FormDefInstance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                m_FormDefInstance.Activate()
            End If
            Return m_FormDefInstance
        End Get
    End Property

    ''' <summary>
    ''' Constructor for launching from another program: it takes the caller's connection, sizing
    ''' object and language instead of reading them. conex and c must be set before obtenerNombreBD
    ''' runs, because that function reads both.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)
        MyBase.New()
        conex = conexion
        c = New Utilidades.ConexionBD(conex)
        AppSettings.disco = disco
        AppSettings.proc = proc
        colores = New Utilidades.Colorear(conex, AppSettings.disco, AppSettings.proc, _
                                          System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & Micelaneos & Me.GetType.ToString)

        AppSettings.tamaño = tamaño
        AppSettings.idiomaTrad = idiomaTrad

        p_Ctrl_padre = AppSettings.disco & AppSettings.proc
        p_Ctrl_hijo = obtenerNombreBD()

        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' Standalone constructor: disco and proc come from the local CLI.MDB, and the connection and
    ''' sizing object are created here, before obtenerNombreBD and Colorear need them.
    ''' </summary>
    Sub New()
        MyBase.New()

        ObtenerDisco_Procesador(disco, proc)

        'abrir la conexión con la base de datos 
        c = ConexionBD.AbrirConexion

        conex = c._conexion
        tamaño = New Redimensionar(conex, disco, proc)
        colores = New Utilidades.Colorear(conex, disco, proc, _
                                          System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & Micelaneos & Me.GetType.ToString)

        p_Ctrl_hijo = obtenerNombreBD()

        'consultar el idioma traduccion
        idiomaTrad = Micelaneos

        p_Ctrl_padre = disco & proc

        Dim reader As OleDbDataReader = c.ConsultaBD("SELECT idioma from Version")
        If reader.Read Then
            idiomaTrad = IIf(IsDBNull(reader.Item("idioma")), Micelaneos, reader.Item("idioma"))
        End If
        reader.Close()


        lanzarPrincipal()

    End Sub


    ''' <summary>
    ''' InitializeComponent must come first so the controls exist before they are colored, scaled
    ''' and loaded. The form is then scaled from its design size to the dimensions that tamaño
    ''' returns.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        colores.ColorearFormulario(Me)


        tamaño.ObtenerDimensiones(Me.ancho, Me.alto)

        tamaño.CambiarTamaño(Me, Me.Width, Me.Height, _
                             Me.ancho, Me.alto, Tamaño_original)

        ' Refresh the baseline to the scaled size so the first drag resize starts from what is on
        ' screen.
        ancho = Me.Width
        alto = Me.Height
        AppSettings.Cargar_Controles(Me)

    End Sub


    ''' <summary>
    ''' Returns the upper-cased database file name, cut at the first occurrence of punto. When the
    ''' connection string contains "persegument" or "daedalo", the connection's Database name is
    ''' used instead. Version relies on this to decide which buttons to show.
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim cad As String = ""

        cad = Split(System.IO.Path.GetFileName(conex.DataSource), punto)(0)

        If LCase(c._conexion.ConnectionString).Contains("persegument") Or _
                    LCase(c._conexion.ConnectionString).Contains("daedalo") Then
            cad = conex.Database
        End If
        Return UCase(cad)

    End Function


    ''' <summary>
    ''' Record the size before a drag so ResizeEnd knows where the drag started.
    ''' </summary>
    Private Sub frm_Principal_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        ancho = Me.Width
        alto = Me.Height
    End Sub

    ''' <summary>
    ''' The form is put back to the old size, and both sizes are passed to CambiarTamaño so it
    ''' scales from old to new. For example, after a drag from 800x600 to 1000x750, the form is
    ''' reset to 800x600 and scaled with 1000 and 750 as the target.
    ''' </summary>
    Private Sub frm_Principal_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim ancho_Actual As Double = Me.Width
        Dim alto_Actual As Double = Me.Height

        Me.Width = ancho
        Me.Height = alto
        tamaño.CambiarTamaño(Me, Me.ancho, Me.alto, ancho_Actual, alto_Actual, Tamaño_original)
        ' Keep the result as the new baseline; otherwise the next resize would scale from a stale
        ' size.
        ancho = Me.Width
        alto = Me.Height


    End Sub

    ''' <summary>
    ''' Only maximizing rescales here, as the deletion window's twin handler does: drag resizes are
    ''' handled by ResizeEnd, and rescaling on every size change of the normal window (its own
    ''' resets included) never stopped.
    ''' </summary>
    Private Sub frm_Principal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = Windows.Forms.FormWindowState.Maximized Then
            Dim ancho_Actual As Double = Me.Width
            Dim alto_Actual As Double = Me.Height
            Me.Width = ancho
            Me.Height = alto

            tamaño.CambiarTamaño(Me, Me.ancho, Me.alto, ancho_Actual, alto_Actual, Tamaño_original)
            ancho = Me.Width
            alto = Me.Height

        End If

    End Sub
    ''' <summary>
    ''' Each click asks tamaño to lower the resolution of this window.
    ''' </summary>
    Private Sub fr_Zoom1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        tamaño.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' This group of MouseMove and MouseLeave handlers shows each button's hint label while the
    ''' pointer is over it and hides it when the pointer leaves.
    ''' </summary>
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

    Private Sub fr_Zoom4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom4.Click
        ' TECLADO.exe is started from the application folder, and WaitForExit blocks this window
        ' until that program ends.
        Dim p As Process = Process.Start(Application.StartupPath & "\TECLADO.exe")
        p.WaitForExit()
        p.Close()
    End Sub
    Private Sub Bandera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        ' Moves to the next color index, then repaints the whole form with it.
        colores.AumentarIndicecol()
        colores.ColorearFormulario(Me)
    End Sub



    Private Sub fr_Zoom3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click

        ' Opens Frame4 down to the bottom of the language list; the timer collapses it again if no
        ' language is picked.
        tmrIdiomas.Enabled = True
        Frame4.Height = lbIdiomas.Top + lbIdiomas.Height

    End Sub

    Private Sub lbIdiomas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbIdiomas.SelectedIndexChanged
        ' Asks for confirmation before changing the language.
        Dim preguntaIdioma As String = "¿Desea Establecer " & lbIdiomas.SelectedItem & _
                                            " como idioma habitual?" & vbCrLf & _
                                            " Ahora se cerrará la aplicación y al volver a lanzarla conservará su configuración"

        Dim sino As MsgBoxResult = MsgBox(preguntaIdioma, MsgBoxStyle.YesNo, "Aviso")
        If sino = MsgBoxResult.Yes Then

            ' Single quotes in the selected language are doubled so the value stays one SQL string
            ' literal. The UPDATE has no WHERE, so every row of Version gets the new language.
            Dim cons As String = "UPDATE  Version SET Idioma='" & Replace(CStr(lbIdiomas.SelectedItem), "'", "''") & "'"
            Dim records As Integer = c.GrabacionBD(cons)

        End If

        ' Collapses the language panel whether the answer was yes or no.
        Frame4.Height = lbIdiomas.Top - 50


    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer first makes it fire once per opening of the panel.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 50


    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub cmdServicios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdServicios.Click
        ' Each click reuses frm_AltaBono's single instance and passes a mode string to it.
        Dim frForm As frm_AltaBono = frm_AltaBono.Instance("PACK")
        frForm.Show()
    End Sub

    Private Sub cmdPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPack.Click
        Dim frForm As frm_AltaBono = frm_AltaBono.Instance("SERVICIOS")
        frForm.Show()
    End Sub

    Private Sub cmdListados_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListados.Click
        ' The listings window gets this window's connection, disk, processor, sizing object and
        ' language, so it works on the same database.
        Dim frForm As Listados_Principal.frmPrincipal = Listados_Principal.frmPrincipal.Instance(conex, disco, _
                                                                                                 proc, _
                                                                                                 tamaño, _
                                                                                                 idiomaTrad)

        frForm.Show()
    End Sub

    ''' <summary>
    ''' Reads disk and processor from the first row of the minombre table in CLI.MDB, in the
    ''' application folder. Both values stay empty when the table has no rows, and an error opening
    ''' the file is passed up to the caller. The connection is closed in Finally even when the query
    ''' fails.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""

        Dim cad As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & _
                                "\CLI.MDB;Persist Security Info=False"
        Dim cnn As New OleDbConnection(cad)
        cnn.Open()
        Try
            Dim p As New ConexionBD(cnn)
            Dim reader As OleDbDataReader = p.ConsultaBD("Select * from minombre")
            If reader.Read Then
                disco = reader.Item("disco")
                procesador = reader.Item("procesador")
            End If
        Finally
            cnn.Close()
        End Try

    End Sub

    Private Sub frm_Principal_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        m_FormDefInstance = Nothing
    End Sub

    Private Sub frm_Principal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Shows or hides buttons based on the database name before centering the frame and setting
        ' up the connection for the listings button.
        Version()
        AppSettings.CentrarMe(Me.Frame4)
        AppSettings.Establecer_conexion(c, Me.cmdListados)
    End Sub

    Private Sub Version()
        Dim nombre As String = UCase(obtenerNombreBD)

        ' For the four database names listed, the Pack button is hidden; any other name leaves it
        ' visible.
        Select Case nombre

            Case "PERSEGUMCRUCES"
                Me.cmdPack.Visible = False
            Case "PERSEGUM"
                Me.cmdPack.Visible = False
            Case "GESPER"
                Me.cmdPack.Visible = False
            Case "PERMUTA"
                Me.cmdPack.Visible = False
        End Select


    End Sub


    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.Click
        ' A new regional settings window, sharing this window's connection and settings, is
        ' created on every click of the flag.
        Dim cn As New ConfRegional.frm_Principal(conex, disco, proc, tamaño, idiomaTrad)
        cn.Show()
    End Sub

End Class
