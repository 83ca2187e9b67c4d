' Shows mailing statistics for a date range. Each constructor stores the connection, target size
' and the disk and processor strings, builds the database and resize helpers, then calls
' lanzarPrincipal to create, colour, resize and translate the form. Loading the form runs
' PantallaInicial, which fills the grid from the mailing table, then counts the grid rows, then
' reads the program's quota figures. FechaDesde and FechaHasta are set only by the second
' constructor; with the first, the caller must assign these public fields before the form loads.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports Utilidades

Public Class FrmEstadisticas
    Private conx As OleDb.OleDbConnection
    Private ancho As Double
    Private alto As Double
    Private coloreo As Colorear
    Private discoProcesador As String
    Private _disco As String
    Private _procesador As String
    Private redimensionar As Redimensionar
    Private idiomaActual As String
    Private idi As Idiomas
    Public FechaDesde As DateTime
    Public FechaHasta As DateTime
    Dim conexionBD As ConexionBD


    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)

        Me.ancho = ancho
        Me.alto = alto
        _disco = _disco_num
        Me._procesador = _procesador
        Me.conx = conexion
        Me.conexionBD = New ConexionBD(Me.conx)
        discoProcesador = _disco + _procesador
        ' Must be built before lanzarPrincipal, which uses it to resize the form.
        redimensionar = New Utilidades.Redimensionar(Me.conx, _disco, _procesador)
        lanzarPrincipal()

    End Sub
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String, ByVal _fecha_desde As DateTime, ByVal _fecha_hasta As DateTime)

        Me.ancho = ancho
        Me.alto = alto
        _disco = _disco_num
        Me._procesador = _procesador
        Me.conx = conexion
        Me.conexionBD = New ConexionBD(Me.conx)
        discoProcesador = _disco + _procesador
        redimensionar = New Utilidades.Redimensionar(Me.conx, _disco, _procesador)
        FechaDesde = _fecha_desde
        FechaHasta = _fecha_hasta
        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
        'Incluimos el coloreo
        coloreo = New Colorear(Me.conx, _disco, _procesador, Reflection.Assembly.GetExecutingAssembly().GetName().Name + ".FormulariosExplotaciones." + Me.GetType.ToString)
        coloreo.ColorearFormulario(Me)

        ' Scales the designer size to the requested size. ancho and alto are then overwritten with
        ' the size actually applied.
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ancho = Me.Width
        alto = Me.Height

        'Comprobamos el idioma que se ha definido para el usuario y lo traducimos
        Traducir()
    End Sub
    Private Sub Traducir()
        ' Translation runs whenever idiomaActual is anything other than "spanish".
        If idiomaActual <> "spanish" Then
            idi = New Idiomas
            idi.TraducirFormulario(Me.conx, Me)
        End If
    End Sub


    Private Sub FrmEstadisticas_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub
    Private Sub FrmEstadisticas_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub
    Private Sub FrmEstadisticas_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' Turns the timer off on its first tick, so the handler runs only once.
        tmrIdiomas.Enabled = 0
    End Sub

    Private Sub FrmEstadisticas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.conexionBD = New ConexionBD(Me.conx)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        ' Keeps the bottom separator 12 pixels above the bottom of the primary screen's working
        ' area.
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 12

        lblDesde.Text = FechaDesde.ToShortDateString
        lblHasta.Text = FechaHasta.ToShortDateString

        ' The grid must be filled first, because contarMsg counts its rows.
        cargarGrid()
        contarMsg()

        CargarDatos()

    End Sub

    Public Sub CargarDatos()
        Dim sql As String
        Dim dr As OleDbDataReader
        sql = "select nombre, disponibles, max_correos from programa"
        dr = conexionBD.ConsultaBD(sql)
        ' Only the first row of programa is read. The labels stay hidden when the table is empty.
        If dr.Read = True Then
            ' A null name shows as blank, and null counts show as "xxx".
            lblID.Text = (IIf(IsDBNull(dr.Item("nombre")), "", dr.Item("nombre")))
            lblDisponibles.Text = (IIf(IsDBNull(dr.Item("disponibles")), "xxx", dr.Item("disponibles")))
            Label4.Text = (IIf(IsDBNull(dr.Item("max_correos")), "xxx", dr.Item("max_correos")))

            lblID.Visible = 1
            Label4.Visible = 1
            lblDisponibles.Visible = 1
            Label5.Visible = 1
            Label7.Visible = 1
            Label9.Visible = 1
        End If

        dr.Close()

    End Sub


    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub cargarGrid()

        Dim sql As String
        ' Dates are written as dd/MM/yyyy text, so the ninth day of the third month becomes
        ' '09/03/' plus the year.
        sql = "select * from mailing where fecha_envio >= '" & Format(FechaDesde, "dd/MM/yyyy") _
            & "' AND fecha_envio <= '" & Format(FechaHasta, "dd/MM/yyyy") _
            & "'"
        gridEstadisticas.DataSource = Me.conexionBD.ConsultaBD_DataTable(sql)

    End Sub

    Private Sub contarMsg()
        Dim EnviadosCtor As Integer = 0
        Dim RechazadosCtor As Integer = 0
        For Each row As DataGridViewRow In gridEstadisticas.Rows
            ' Only the value "2" counts as rejected, and those rows are tinted. Any other value,
            ' including null, counts as sent. For example, states 2, 1, 2 give 2 rejected and 1
            ' sent.
            Select Case row.Cells.Item("Estado").Value
                Case "2"
                    RechazadosCtor += 1
                    lblRechazados.Text = RechazadosCtor
                    row.DefaultCellStyle.BackColor = Color.MistyRose
                Case Else
                    EnviadosCtor += 1
                    lblEnviados.Text = EnviadosCtor
            End Select

        Next row
        ' Set again after the loop so that a total with no matching rows still shows 0.
        lblEnviados.Text = EnviadosCtor
        lblRechazados.Text = RechazadosCtor
    End Sub


End Class
