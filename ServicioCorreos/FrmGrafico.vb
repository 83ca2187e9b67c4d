' Shows a chart of the stored e-mails for the current month, split into rows where the given field
' has a value and rows where it is null. The constructor saves the caller's size and the disk and
' processor strings and opens database access. It then runs lanzarPrincipal, which builds the
' controls, applies colours, scales the form from the original size and translates it. On Load the
' bottom panel is placed against the screen's working area, and Grafico1 queries the database and
' binds a two-series chart to a DataTable it fills.
Option Strict On
Option Explicit On
Option Infer Off
Imports System.Data.OleDb
Imports Utilidades

Public Class FrmGrafico
    Dim conexion As OleDbConnection  'Declaro la conexión

    ''' <summary>
    ''' Width and height passed in by the caller; once the form has been scaled they are overwritten
    ''' with the form's actual size.
    ''' </summary>
    Dim ancho_original As Double
    Dim alto_original As Double
    Dim OColores As Colorear

    Dim c_disco_num As String
    Dim c_procesador As String

    Dim c_disco_numYPRocesador As String

    Dim redimensionar As Redimensionar

    Dim idioma_anterior As String
    Dim idioma As Idiomas
    ' Variable para acceso a la BBDD
    Dim ConexionBD As ConexionBD

    ''' <summary>
    ''' The fields must be set before lanzarPrincipal runs, because colouring, resizing and
    ''' translation all read the connection and the disk and processor strings.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)

        MyBase.New()

        ancho_original = ancho
        alto_original = alto
        c_disco_num = _disco_num
        c_procesador = _procesador

        Me.conexion = conexion

        ' Inicio el acceso a la BBDD
        ConexionBD = New ConexionBD(Me.conexion)

        c_disco_numYPRocesador = c_disco_num & c_procesador

        redimensionar = New Redimensionar(conexion, c_disco_num, c_procesador)

        'Esta llamada es exigida por el diseñador.
        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()

        ' Iniciamos el objeto Colorear para ajustar la fuente
        OColores = New Colorear(conexion, c_disco_num, c_procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & "." & Me.GetType.ToString)
        OColores.ColorearFormulario(Me)

        'Agrego cualquier inicialización después de la llamada a InitializeComponent().
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho_original, alto_original, True)

        ' Stores the scaled size as the new baseline, replacing the values given by the caller.
        ancho_original = Me.Width
        alto_original = Me.Height

        ComprobarIdioma()

    End Sub

    Private Sub ComprobarIdioma()
        ' Translation runs only when idioma_anterior differs from the disk and processor strings
        ' joined together.
        If idioma_anterior <> c_disco_num & c_procesador Then
            idioma = New Idiomas
            idioma.TraducirFormulario(conexion, Me)
        End If
    End Sub

    Private Sub FrmRegistro_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub FrmRegistro_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub FrmRegistro_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = True
    End Sub

    Private Sub FrmRegistro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ConexionBD = New ConexionBD(conexion)

        ' Places the separator so its bottom edge sits 8 pixels above the bottom of the primary
        ' screen's working area; for example, a 1040-pixel working area and a 20-pixel panel give
        ' Top = 1012.
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 8

        Grafico1("Trafico", CStr(Year(Date.Now)), CStr(Month(Date.Now)), grafico, True)

    End Sub

    ''' <summary>
    ''' Builds one row of counts and binds it to the chart. If isValueShownAsLabel is False nothing
    ''' is queried, so the chart gets an empty table and an empty title. The month that is queried
    ''' comes from the current date.
    ''' </summary>
    Private Sub Grafico1(ByVal campo As String, ByVal año As String, ByVal mes As String, ByVal _grafico As DataVisualization.Charting.Chart, Optional ByVal isValueShownAsLabel As Boolean = False)

        Dim sql_datosxmes As String = ""

        Dim es_completo As Double
        Dim mostrar_lejendas As Boolean = True
        Dim detalle_grafico As String = ""

        Dim dt As New DataTable

        Dim column As DataColumn

        ' Create first column and add to the DataTable.
        column = dt.Columns.Add("nombre")

        ' Create second column.
        column = dt.Columns.Add("trafico")

        ' Create third column.
        column = dt.Columns.Add("numero")

        If isValueShownAsLabel Then
            detalle_grafico &= "Ordenadores Por Tráfico"
            ' Runs exactly once with i = 0, so fecha_inicio is the current date and a single row
            ' is produced.
            For i As Integer = 0 To 0 Step -1
                Dim fecha_inicio As Date = DateAdd(DateInterval.Month, 0 - i, Date.Now)

                Dim nombre_mes As String = MonthName(Month(fecha_inicio), True)

                ' campo is concatenated into the SQL as a column name, so it must name a column of
                ' ServicioCorreos_Almacenados_EMails; the same name is then read back from the
                ' reader.
                sql_datosxmes = "SELECT " & campo & ", Eq_Num FROM ServicioCorreos_Almacenados_EMails WHERE Ano = " & CStr(fecha_inicio.Year) & " AND Mes = " & CStr(fecha_inicio.Month)

                Dim t_nombre As Integer = 0
                Dim t_trafico As Integer = 0

                Dim reader As OleDbDataReader = ConexionBD.ConsultaBD(sql_datosxmes)

                ' Rows with a value in campo are counted in t_nombre and rows where it is null in
                ' t_trafico; for example, 5 rows with 3 filled and 2 null give the row {3, 2,
                ' month name}.
                While (reader.Read)

                    If Not IsDBNull(reader(campo)) Then

                        If Not reader(campo) Is Nothing Then
                            t_nombre += 1
                        End If
                    Else
                        t_trafico = t_trafico + 1

                    End If

                End While
                reader.Close()

                ' The order matches the columns nombre, trafico and numero; numero holds the
                ' abbreviated month name used as the X value.
                dt.Rows.Add(New Object() {t_nombre, t_trafico, nombre_mes})
            Next
        End If

        _grafico.DataSource = dt
        ' Series are cleared and re-added so that indices 0 and 1 below are always Nombre and
        ' trafico, in that order.
        _grafico.Series.Clear()

        Dim serie_nombre As DataVisualization.Charting.Series = _grafico.Series.Add("Nombre")

        _grafico.Series.Add("trafico")

        _grafico.DataSource = dt

        _grafico.Series(0).XValueMember = "numero" 'rellena el eje X
        _grafico.Series(0).YValueMembers = "nombre" 'rellena el eje Y
        ' mostrar_lejendas is always True here, so value labels show whatever the parameter says.
        _grafico.Series(0).IsValueShownAsLabel = mostrar_lejendas
        _grafico.Series(0).LabelForeColor = Color.Black

        _grafico.Series(1).XValueMember = "numero" 'rellena el eje X
        _grafico.Series(1).YValueMembers = "trafico" 'rellena el eje Y
        _grafico.Series(1).IsValueShownAsLabel = mostrar_lejendas
        _grafico.Series(1).LabelForeColor = Color.Black

        _grafico.ChartAreas(0).BackColor = Color.Transparent
        _grafico.ChartAreas(0).BorderColor = Color.Transparent
        ' Grids, ticks and axis labels are hidden, leaving only the value labels; Interval 1 gives
        ' each X value its own slot.
        _grafico.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        _grafico.ChartAreas(0).AxisX.MajorTickMark.Enabled = False
        _grafico.ChartAreas(0).AxisX.LabelStyle.Enabled = False
        _grafico.ChartAreas(0).AxisX.Interval = 1
        _grafico.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        _grafico.ChartAreas(0).AxisY.MajorTickMark.Enabled = False
        _grafico.ChartAreas(0).AxisY.LabelStyle.Enabled = False
        _grafico.ChartAreas(0).AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.False
        _grafico.ChartAreas(0).AxisY2.LabelStyle.Enabled = False
        _grafico.Titles.Clear()
        ' Adds a placeholder title so that Titles(0) exists; its text is then replaced by
        ' detalle_grafico.
        _grafico.Titles.Add("Tr")

        _grafico.Titles(0).Text = detalle_grafico

    End Sub


    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        Me.Close()

    End Sub
End Class
