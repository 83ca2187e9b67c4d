Imports System.Data.OleDb
Imports Utilidades
Imports Utilidades.ConfiguracionSistema

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Dim _dbConnection As OleDbConnection
    Dim _resizer As Utilidades.Redimensionar
    Dim _colorizer As Colorear
    Dim _initialVariables As New Utilidades.VariablesIniciales
    Dim _userName As String
    Dim _password As String
    Dim _formWidth, _formHeight As Double
    Dim _idioma As String
    Dim _databaseName As String = ""
    Dim _languages As Idiomas
    Dim _discoYProcesador As String

    ''' <summary>
    ''' Holds the form handed out by Instance, so every caller of that property shares one window
    ''' and one connection.
    ''' </summary>
    Private Shared _activeInstance As frm_PrincipalTPV

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTPV As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btFormasPago As System.Windows.Forms.Button
    Friend WithEvents btSecciones As System.Windows.Forms.Button
    Friend WithEvents btProveedores As System.Windows.Forms.Button
    Friend WithEvents btProductos As System.Windows.Forms.Button
    Friend WithEvents btEmpleados As System.Windows.Forms.Button
    Friend WithEvents btClientes As System.Windows.Forms.Button
    Friend WithEvents btArreglos As System.Windows.Forms.Button
    Friend WithEvents btColores As System.Windows.Forms.Button
    Friend WithEvents btTallas As System.Windows.Forms.Button
    Friend WithEvents btTalleres As System.Windows.Forms.Button
    Friend WithEvents btMarcas As System.Windows.Forms.Button
    Friend WithEvents btServicios As System.Windows.Forms.Button
    Friend WithEvents btPackSpa As System.Windows.Forms.Button
    Friend WithEvents btPackServicios As System.Windows.Forms.Button
    Friend WithEvents btnTemporadas As System.Windows.Forms.Button
    Friend WithEvents PanelMelsaRex As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNomComercialGS As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btEditoriales As System.Windows.Forms.Button
    Friend WithEvents btLenguas As System.Windows.Forms.Button
    Friend WithEvents btGeneros As System.Windows.Forms.Button
    Friend WithEvents btAutores As System.Windows.Forms.Button
    Friend WithEvents bt_razas As System.Windows.Forms.Button

    'Declaro un objeto de conexión a la base de datos
    Dim _connectionHelper As ConexionBD

    ''' <summary>
    ''' Instancia el formulario de Principal TPV. Recibe la conexión a la base de datos, el disco en el
    ''' que está instalada la aplicación, el procesador, un objeto Redimensionar y el idioma de traducción.
    ''' </summary>
    ''' <param name="conexion">conexión con la base de datos</param>
    ''' <param name="disco">disco duro en el que se encuentra la base de datos</param>
    ''' <param name="proc">procesador del equipo</param>
    ''' <param name="tamaño">objeto redimensionar para modificar el tamaño de los controles</param>
    ''' <param name="idiomaTrad">idioma de traducción</param>
    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        InitializeComponent()
        'Inicializo el objeto de tipo Conexion
        _connectionHelper = New ConexionBD(conexion)

        ' The caller's connection and resizer are kept as given rather than opened or built here.
        ' Note the field mapping: disco goes to _userName, proc to _password and idiomaTrad to
        ' _idioma.
        _dbConnection = conexion
        _userName = disco
        _password = proc
        _resizer = tamaño
        _idioma = idiomaTrad
        ' Joined with no separator, so "C:" and "x86" give "C:x86".
        _discoYProcesador = _userName & _password
        _databaseName = obtenerNombreBD()
        ' Both constructors end with these two calls, after every field has been set.
        lanzarPrincipal()
        TranslateForm()
    End Sub

    '''<summary>
    ''' Despligue principal que obtiene el disco duro en el que se encuentra instalado el sistema y
    ''' define la conexión a la base de datos.
    ''' Asimismo, se inicializan los controles de redimensión que contendrán el punto de partida para redimensionar
    ''' los controles.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Called before the two fields are read, because both the join below and the resizer use
        ' them.
        ObtenerDisco_Procesador(_userName, _password)
        _discoYProcesador = _userName & _password
        ' This constructor sets _dbConnection nowhere else, so the connection is opened before the
        ' resizer is given it.
        Me.OpenConnection()
        _databaseName = obtenerNombreBD()
        Me._resizer = New Utilidades.Redimensionar(Me._dbConnection, Me._userName, Me._password)
        lanzarPrincipal()
        TranslateForm()
    End Sub

    ''' <summary>
    ''' Devuelve la instancia única del formulario, creándola si no existe o activándola si ya existe.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_PrincipalTPV
        Get
            ' Arguments are used only on the first call; once a form exists, later connection,
            ' resizer and language values are ignored and the existing form is returned.
            If _activeInstance Is Nothing Then
                _activeInstance = New frm_PrincipalTPV(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                ' Brings the existing form to the front instead of opening a second window.
                _activeInstance.Activate()
            End If
            Return _activeInstance
        End Get
    End Property

End Class
