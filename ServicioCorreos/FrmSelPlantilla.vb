Imports System.Data.OleDb

Imports System.Data
Imports System.Math
Imports Utilidades

Public Class FrmSelPlantilla
    Private conexion As OleDbConnection
    Private ancho, alto As Double
    Private colores As Colorear
    Dim aplicacion As String
    Dim _disco_num, _procesador As String
    Dim redimensionar As Redimensionar
    Dim idiomatrad As String
    Dim Idiomas As Utilidades.Idiomas
    Dim bbdd As Utilidades.ConexionBD

    'Propiedades:conexión, tamaño de la ventana, aplicacion, idioma
    Public Sub New(ByVal conexion As OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String, ByVal _idiomatrad As String)

        'Inicializo variables
        Me.ancho = ancho
        Me.alto = alto
        Me._disco_num = _disco_num
        Me._procesador = _procesador
        Me.conexion = conexion
        bbdd = New Utilidades.ConexionBD(Me.conexion)
        aplicacion = Me._disco_num & Me._procesador
        redimensionar = New Utilidades.Redimensionar(Me.conexion, Me._disco_num, Me._procesador)
        Me.idiomatrad = _idiomatrad

        ' Must run after the fields above are set, since building the form uses conexion,
        ' _disco_num, _procesador and redimensionar.
        lanzarPrincipal()
    End Sub
    Public Sub lanzarPrincipal()
        'Necesary for design
        InitializeComponent()
        'Apply color to forms
        colores = New Utilidades.Colorear(Me.conexion, Me._disco_num, Me._procesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        colores.ColorearFormulario(Me)
        'Guardia con el alto y ancho para que se pueda redimensionar la ventana al tamaño modificado por el usuario.
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto)
        ' After resizing, ancho and alto hold the form's real size, which btnNuevo passes on to
        ' frmPlantillas.
        ancho = Me.Width
        alto = Me.Height
        MostrarIdioma()

    End Sub
#Region "idiomas"
    Private Sub MostrarIdioma()
        'Función que nos permite el cambio de idioma en la ventana.
        'Si el idioma es diferente a Castellano lo traducimos.
        If idiomatrad <> "Castellano" Then
            Idiomas = New Utilidades.Idiomas
            Idiomas.TraducirFormulario(conexion, Me)
        End If

    End Sub
#End Region

    Private Sub FrmSelPlantilla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Funcion que carga el formulario y rellena el grid con las plantillas del sistema
        bbdd = New Utilidades.ConexionBD(Me.conexion)
        'situo la barra inferior en la parte inferior de la pantalla
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 60
        RellenarGridPlantillas()
        CargarDatos()
    End Sub
    Public Sub CargarDatos()
        'Funcion que carga los datos de la cantidad y del limite en la parte superior que hemos importado
        Dim Sql As String
        Dim Datos As OleDbDataReader
        ' lim is the import count times imports per plan, e.g. 3 × 500 = 1500, and is shown in
        ' lblID.
        Sql = "SELECT importaciones*importacionesxplan lim, cantidadcorreos disp,cantidadcorreosenviados env from TbLimitesImportacion"

        Datos = bbdd.ConsultaBD(Sql)
        ' Only the first row is read; with no row the labels keep their placeholder text and stay
        ' hidden.
        If Datos.Read Then

            Me.lblID.Text = (IIf(IsDBNull(Datos.Item(0)) = True, "", Datos.Item(0)))
            Me.lblDisponibles.Text = (IIf(IsDBNull(Datos.Item("disp")) = True, "NO DISPONIBLES", Datos.Item("disp")))
            Me.lblEnviados.Text = (IIf(IsDBNull(Datos.Item(2)) = True, "NO DISPONIBLES", Datos.Item(2)))

            Me.lblID.Visible = True
            Me.lblDisponibles.Visible = True
            Me.lblEnviados.Visible = True
            Me.Label5.Visible = True
            Me.Label7.Visible = True
            Me.Label9.Visible = True

        End If
        Datos.Close()
    End Sub
    Private Sub RellenarGridPlantillas()
        'Funcion que selecciona el grupo de plantillas del usuario
        Dim Sql As String
        Dim Datos As DataTable

        ' The aliases must match the grid columns' DataPropertyName (nombre, Fecha) so values land
        ' in the designer columns; the date arrives as day/month/year text.
        Sql = "SELECT nombre,format(fecha,'dd/mm/yyyy') as 'Fecha' FROM TbEmailsGrupo "
        Datos = bbdd.ConsultaBD_DataTable(Sql)
        grid_Plantillas.DataSource = Datos


    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        'Funcion que nos permite crear un nuevo grupo de plantillas
        Dim plantillas As New frmPlantillas(Me.conexion, Me.ancho, Me.alto, Me._disco_num, Me._procesador)
        ' Opened non-modally; the grid here is loaded only on Load, so a new group does not appear
        ' until the window is reopened.
        plantillas.Show()
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        'Funcion que cierra la ventana
        Me.Close()
    End Sub

    Private Sub grid_Plantillas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Plantillas.CellClick
        'Funcion que nos permite acceder a la plantilla en cuestión.
        If e.RowIndex >= 0 Then
            With CType(sender.Rows(e.RowIndex), DataGridViewRow)
                Dim FormularioFiltro As New frmFiltro(Me.conexion, _disco_num, _procesador, idiomatrad, .Cells("nombre").Value.ToString)
                FormularioFiltro.ShowDialog()
            End With
            ' ShowDialog blocks, so this window closes only after the filter window is dismissed.
            Me.Close()
        End If
    End Sub
End Class
