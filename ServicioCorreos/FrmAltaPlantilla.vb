''' <summary>
''' Lists the stored templates in a grid, shows the account counters read from DatosLibres, and
''' opens frmPlantillas to create or edit a template. The constructor stores the connection and
''' sizing values, then builds, colours, resizes and translates the controls through
''' lanzarPrincipal. Load positions the bottom separator and fills the grid and the counters. After
''' a new template is created, both are reloaded. Clicking a data row opens the editor for that
''' template and then closes this form.
''' </summary>
Public Class FrmAltaPlantilla

    Private cn As OleDb.OleDbConnection
    Private Ancho_fuente As Double
    Private alto_fuente As Double
    Private objColores As Utilidades.Colorear
    Private ID_Usuario As String
    Private disco_num As String
    Private procesador As String
    Private objRedimen As Utilidades.Redimensionar
    Private idiomaActual As String
    Private objIdioma As Utilidades.Idiomas
    Private objConex As Utilidades.ConexionBD

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)

        MyBase.New()

        Me.Ancho_fuente = ancho
        Me.alto_fuente = alto
        Me.disco_num = _disco_num
        Me.procesador = _procesador
        cn = conexion
        objConex = New Utilidades.ConexionBD(cn)
        ' The user key is the two hardware strings joined, e.g. "A1" and "B2" give "A1B2".
        Me.ID_Usuario = Me.disco_num & Me.procesador
        objRedimen = New Utilidades.Redimensionar(cn, Me.disco_num, Me.procesador)
        ' InitializeComponent runs inside lanzarPrincipal, so the controls only exist after this
        ' call. cn and objRedimen must already be set here because lanzarPrincipal uses both.
        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
        'Colores
        objColores = New Utilidades.Colorear(cn, Me.disco_num, Me.procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        objColores.ColorearFormulario(Me)
        'fRedimen
        objRedimen.CambiarTamaño(Me, Me.Width, Me.Height, Me.Ancho_fuente, Me.alto_fuente, True)
        ' After resizing, these fields hold the form's new size, and they are the values later
        ' passed to frmPlantillas.
        Me.Ancho_fuente = Me.Width
        Me.alto_fuente = Me.Height
        'Traduccion e Idiomas
        traducirIdioma()
    End Sub

    Private Sub traducirIdioma()
        'Comprueba el idioma utilizado, si es distinto a castellano lo traduce
        If Me.idiomaActual <> Utilidades.Idiomas.CASTELLANO Then
            'Creamos el objeto segun el tipo de conexión
            objIdioma = New Utilidades.Idiomas
            objIdioma.TraducirFormulario(Me.cn, Me)
        End If
    End Sub

    Private Sub FrmAltaPlantilla_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
    End Sub

    Private Sub FrmAltaPlantilla_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    Private Sub FrmAltaPlantilla_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer switches itself off on its first tick and does nothing else.
        tmrIdiomas.Enabled = False
    End Sub

    Private Sub FrmAltaPlantilla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        objConex = New Utilidades.ConexionBD(cn)
        ' Keeps the separator 20 px above the bottom of the screen's working area, e.g. a height
        ' of 1040 with a 40 px panel gives Top 980.
        Me.SeparacionPanelInferior.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.SeparacionPanelInferior.Size.Height - 20

        cargaPlantillas()

        CargarDatos()

    End Sub

    'Carga desde la BS los datos necesarios
    Public Sub CargarDatos()

        Dim consulta As String
        Dim datos As OleDb.OleDbDataReader
        consulta = "SELECT * FROM DatosLibres"
        datos = objConex.ConsultaBD(consulta)

        ' Only the first row is used. With no rows, the values and their captions stay hidden.
        ' Null columns show an empty ID or "No consta".
        If datos.Read Then
            Me.lblID.Text = CStr(IIf(IsDBNull(datos("idempresa")), "", datos("idempresa")))
            Me.lblDisponibles.Text = CStr(IIf(IsDBNull(datos("maxCorreos")), "No consta", datos("maxCorreos")))
            Me.lblEnviados.Text = CStr(IIf(IsDBNull(datos("correosHoy")), "No consta", datos("correosHoy")))

            Me.lblID.Visible = True
            Me.lblDisponibles.Visible = True
            Me.lblEnviados.Visible = True
            Me.Label5.Visible = True
            Me.Label7.Visible = True
            Me.Label9.Visible = True
        End If
        ' Closing the reader keeps it from staying open on the shared connection between reloads.
        datos.Close()

    End Sub

    Private Sub cargaPlantillas()
        Dim sql As String
        Dim cambiosPlantillas As DataTable


        ' Oldest templates come first, and the grid takes its columns from this query's aliases.
        sql = "SELECT id,Nombre,formatshort(CreacionFecha) AS Fecha FROM Plantillas order by CreacionFecha asc"
        cambiosPlantillas = objConex.ConsultaBD_DataTable(sql)

        Me.grid_Plantillas.DataSource = cambiosPlantillas

    End Sub


    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        'Formmulario alta nueva
        Dim frm As New frmPlantillas(cn, Ancho_fuente, alto_fuente, disco_num, procesador)
        ' ShowDialog blocks until the editor closes, so the reload below sees whatever it saved.
        frm.ShowDialog()
        'Recargar los datos
        cargaPlantillas()
        CargarDatos()
    End Sub

    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click

        Me.Close()

    End Sub

    Private Sub grid_Plantillas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Plantillas.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If Not (e.RowIndex < 0) Then
            Dim fila As DataGridViewRow = sender.Rows(e.RowIndex)
            'Formmulario alta nueva
            Dim frm As New frmPlantillas(cn, Ancho_fuente, alto_fuente, disco_num, procesador, True, fila.Cells("Nombre").Value.ToString)
            frm.ShowDialog()
            ' Unlike the New button, this closes the form instead of reloading the grid.
            Me.Close()
        End If
    End Sub

End Class
