' Sets up the customer debt form: each constructor wires the database connection, the machine's
' disk and processor identifiers, sizing, colouring and language into fields on A, then calls
' lanzarPrincipal to colour, resize, translate and load the form. The parameterless constructor
' opens its own connection and reads the language from the database, while the other receives
' everything from the caller. Instance keeps a single shared form. Both constructors must finish
' setting A.conexion, A.Dimensiones and A.idioma_trad before lanzarPrincipal, which reads them.
Imports Utilidades.Funciones
Imports Ticket
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil.Teclado

Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"
    Private nAnchoform, nAltoform As Double
    Private mColores As Colorear
    Private ficheroImpresión As String = TextoCifrado(10072)
    Private Caja As Boolean = CBool(NumeroAleatorio(3504))
    Private Shared _Instance As frmClientesConDeuda
    Private CAjaUsada As Long = NumeroAleatorio(3508)
    Private ClienteSeleccionado As Long = NumeroAleatorio(3512)
    Private bs As New BindingSource
    Private Cliente As Long = NumeroAleatorio(3516)
    Private DeudaTotal As Double = NumeroAleatorioDecimal(3520)
    Private Version As String = ""
#End Region
#Region "CONSTRUCTOR"

    ''' <summary>
    ''' A.conBaseDatos wraps the caller's connection before mColores and obtenerNombreBD, which both
    ''' read A.conexion or A.conBaseDatos.
    ''' </summary>
    Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String, clienteCaja As Long)
        MyBase.New()
        InitializeComponent()

        'Establecer conexión con la base de datos.
        A.conexion = conexion
        A.conBaseDatos = New ConexionBD(A.conexion)

        A.cDisco = disco
        A.cProcesador = proc
        mColores = New Colorear(A.conexion, A.cDisco, A.cProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & TextoCifrado(10093) & Me.GetType.ToString)

        A.Dimensiones = tamaño
        A.idioma_trad = idiomaTrad
        A.Disco_Proc = A.cDisco & A.cProcesador
        AbroConexionInformes()
        A.NombreBD = obtenerNombreBD()
        lanzarPrincipal()
        CodigoCliente = clienteCaja

        ' Both constructors and obtenerNombreBD test the same two markers in the lower-cased
        ' connection string; a match changes Caja and the print file here.
        If LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(304)) Or
            LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(313)) Then
            Caja = CBool(NumeroAleatorio(3528))
            ficheroImpresión = TextoCifrado(10096)
        End If

    End Sub
    ''' <summary>
    ''' A.Dimensiones is built here from the freshly opened connection rather than passed in.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()

        'Establecer conexión con la base de datos.
        ObtenerDisco_Procesador(A.cDisco, A.cProcesador)
        A.conBaseDatos = ConexionBD.AbrirConexion
        A.conexion = A.conBaseDatos._conexion

        A.Dimensiones = New Utilidades.Redimensionar(A.conexion, A.cDisco, A.cProcesador)
        mColores = New Colorear(A.conexion, A.cDisco, A.cProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & TextoCifrado(10093) & Me.GetType.ToString)

        A.Disco_Proc = A.cDisco & A.cProcesador
        AbroConexionInformes()
        A.NombreBD = obtenerNombreBD()
        A.idioma_trad = TextoCifrado(156)
        Dim consul As OleDbDataReader = A.conBaseDatos.ConsultaBD(TextoCifrado(10113))
        If consul.Read Then
            ' IIf evaluates both branches, so the column is read even when it is null; a null
            ' value keeps the default language set just above.
            A.idioma_trad = IIf(IsDBNull(consul(TextoCifrado(10168))), TextoCifrado(156), consul(TextoCifrado(10168)))
        End If
        ' The reader is closed before lanzarPrincipal issues further queries on the same
        ' connection.
        consul.Close()
        lanzarPrincipal()

        If LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(304)) Or
                    LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(313)) Then
            Caja = CBool(NumeroAleatorio(3556))
            ficheroImpresión = TextoCifrado(10096)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The first call builds the form, and later calls only activate it, so their arguments are
    ''' ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String, clienteCaja As Long) As frmClientesConDeuda
        Get
            If _Instance Is Nothing Then
                _Instance = New frmClientesConDeuda(conexion, disco, proc, tamaño, idiomaTrad, clienteCaja)
            Else
                _Instance.Activate()
            End If

            Return _Instance
        End Get
    End Property
    Sub lanzarPrincipal()
        cargarPermisosUsuarios()
        mColores.ColorearFormulario(Me)
        ' After CambiarTamaño, the form's resulting width and height replace the values obtained
        ' here.
        A.Dimensiones.ObtenerDimensiones(nAnchoform, nAltoform)
        A.Dimensiones.CambiarTamaño(Me, Me.Width, Me.Height, nAnchoform, nAltoform, CBool(NumeroAleatorio(0)))
        nAnchoform = Me.Width
        nAltoform = Me.Height
        TraducirForm()
        CargarDatosIniciales()
        ' Read after ColorearFormulario so the button colours reflect the colours just applied.
        A.ColorBotones = mColores.Obtenercolorletra
        A.ColorBotonesBorde = cmd_Salir.FlatAppearance.BorderColor
    End Sub
    Private Sub TraducirForm()

        ' The same value is the default language assigned in the parameterless constructor, so a
        ' form left in that language is not translated.
        If A.idioma_trad <> TextoCifrado(156) Then
            A.TradF = New Idiomas
            A.TradF.TraducirFormulario(A.conexion, Me)
        End If
    End Sub
    Sub AbroConexionInformes()
        ' Hay que realizar una llamada a la nueva base de datos para generar el informe.
        Dim Cadena As String = TextoCifrado(177) & Application.StartupPath & TextoCifrado(270)
        ' The report connection is only created here, not opened.
        A.conInforme = New OleDbConnection(Cadena)
    End Sub
    Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        ' The split element of the data source file name is used unless a marker matches below, in
        ' which case the connection's Database name is used instead; either result is upper-cased.
        nombreBD = Split(IO.Path.GetFileName(A.conexion.DataSource), TextoCifrado(301), NumeroAleatorio(12), CType(NumeroAleatorio(16), CompareMethod))(NumeroAleatorio(20))
        If LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(304)) Or
              LCase(A.conBaseDatos._conexion.ConnectionString).Contains(TextoCifrado(313)) Then
            nombreBD = A.conexion.Database
        End If
        Return (UCase(nombreBD))
    End Function
End Class
