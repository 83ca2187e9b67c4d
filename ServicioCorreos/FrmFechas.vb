''' <summary>
''' A date-range dialog: the user picks a start and an end date on two month calendars, and the
''' caller reads Fecha_inicial and Fecha_Final, using DialogResult OK or Cancel to decide whether to
''' keep them. The constructor stores the connection, hardware identifiers and requested size, then
''' calls lanzarPrincipal, which builds the controls, colours, resizes and translates the form. On
''' Load, both dates are set from each calendar's selection start and shown in the labels.
''' </summary>
Public Class FrmFechas
    Dim conn As OleDb.OleDbConnection
    Dim ancho, alto As Double
    Dim disco_num, procesador_id, codigoIdioma As String

    Private Redimen As Utilidades.Redimensionar
    Private clave_acceso As String
    Private col As Utilidades.Colorear
    Private controlIdiomas As Utilidades.Idiomas

    ''' <summary>
    ''' Both hold the creation time only until Load replaces them with the calendar selections.
    ''' </summary>
    Friend Fecha_inicial As Date = Now
    Friend Fecha_Final As Date = Now

    Dim __conexionBD As Utilidades.ConexionBD

    Public Sub New(ByVal conexion As OleDb.OleDbConnection,
                   ByVal ancho As Double,
                   ByVal alto As Double,
                   ByVal _disco_num As String,
                   ByVal _procesador As String)

        MyBase.New()
        Me.ancho = ancho
        Me.alto = alto

        disco_num = _disco_num

        procesador_id = _procesador
        'Construiremos la clave de acceso
        conn = conexion

        __conexionBD = New Utilidades.ConexionBD(conn)

        clave_acceso = disco_num + procesador_id

        'iniciamos la clase para redimensionar el formulario
        Redimen = New Utilidades.Redimensionar(conn,
                                               disco_num,
                                               procesador_id)


        'Iniciamos la colorejara
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Needs conn, disco_num, procesador_id and Redimen already set, which is why the constructor
    ''' calls it last.
    ''' </summary>
    Public Sub lanzarPrincipal()
        'Inicio el formulario
        InitializeComponent()

        ' The form key passed to Colorear is the assembly name, a dot, then the form's full type
        ' name.
        col = New Utilidades.Colorear(conn,
                                      disco_num,
                                      procesador_id,
                                      System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & "." & Me.GetType.ToString)

        col.ColorearFormulario(Me)

        'cargamos el redimensionar para darle las medidas del formulario

        Redimen.CambiarTamaño(Me,
                              Me.Width,
                              Me.Height,
                              ancho,
                              alto,
                              True)


        ' From here on, ancho and alto hold the size the form actually got, not the size the
        ' caller asked for.
        ancho = Me.Width
        alto = Me.Height

        comprobarIdioma()

    End Sub

    Private Sub comprobarIdioma()
        'compruebo que codigo idioma tengo cargado
        If codigoIdioma <> "ESPAÑOL" Then
            controlIdiomas = New Utilidades.Idiomas
            'si es diferente a ESPAÑOL articula el idioma en el formulario
            controlIdiomas.TraducirFormulario(conn, Me)
        End If
    End Sub


    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer turns itself off on its first tick, so it fires once each time it is enabled.
        Me.tmrIdiomas.Enabled = False
    End Sub


    Private Sub FrmFechas_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub
    Private Sub FrmFechas_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub


    Private Sub FrmFechas_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mcDesde_DateChanged(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles mcDesde.DateChanged
        ' SelectionEnd takes the last day of a multi-day selection, while Load starts from
        ' SelectionStart.
        Fecha_inicial = mcDesde.SelectionEnd
        lblDesde.Text = Fecha_inicial.ToShortDateString
    End Sub

    Private Sub mcHasta_DateChanged(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles mcHasta.DateChanged
        Fecha_Final = mcHasta.SelectionEnd
        lblHasta.Text = Fecha_Final.ToShortDateString
    End Sub

    Private Sub FrmFechas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        __conexionBD = New Utilidades.ConexionBD(conn)

        PantallaInicial()

        Fecha_inicial = mcDesde.SelectionStart
        lblDesde.Text = Fecha_inicial.ToShortDateString
        Fecha_Final = mcHasta.SelectionStart
        lblHasta.Text = Fecha_Final.ToShortDateString
    End Sub
    ''' <summary>
    ''' The panel's Top is worked out from the screen's working area, not the form: with a working
    ''' area 1040 high and a panel 100 high, Top = 1040 - 100 - 65 = 875.
    ''' </summary>
    Public Sub PantallaInicial()

        'Colocamos el popup en la parte inferior
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 65

    End Sub


End Class
