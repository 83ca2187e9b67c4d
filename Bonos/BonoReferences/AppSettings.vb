Imports System.Data.OleDb
Imports Utilidades

Namespace Global.BonoReferences

    ''' <summary>
    ''' The program-wide values of the vouchers part, which its files read unqualified or through
    ''' AppSettings (the rest of the program kept them in this module). The two menus set the
    ''' connection, the machine's disk and processor keys, the sizing and the language; the desk and
    ''' the windows it opens read the same values under the names their own code gives them.
    ''' </summary>
    Public Module AppSettings

        Public conex As OleDbConnection
        Public disco As String = ""
        Public proc As String = ""
        Public tamaño As Redimensionar
        Public idiomaTrad As String = ""
        ''' <summary>The database's name (obtenerNombreBD), which says the program's edition.</summary>
        Public _nombreBD As String = ""
        ''' <summary>The key of the machine's touch-panel settings: disk and processor.</summary>
        Public p_Ctrl_padre As String = ""

#Region "The same values under the names that the windows read"

        ''' <summary>The connection, as the touch menu sets it.</summary>
        Public Property _codigoInterno As OleDbConnection
            Get
                Return conex
            End Get
            Set(value As OleDbConnection)
                conex = value
            End Set
        End Property

        Public Property _elemento As String
            Get
                Return disco
            End Get
            Set(value As String)
                disco = value
            End Set
        End Property

        Public Property _tema As String
            Get
                Return proc
            End Get
            Set(value As String)
                proc = value
            End Set
        End Property

        Public Property FormScaler As Redimensionar
            Get
                Return tamaño
            End Get
            Set(value As Redimensionar)
                tamaño = value
            End Set
        End Property

        Public Property _idiomaTrad As String
            Get
                Return idiomaTrad
            End Get
            Set(value As String)
                idiomaTrad = value
            End Set
        End Property

        Public Property p_Ctrl_hijo As String
            Get
                Return _nombreBD
            End Get
            Set(value As String)
                _nombreBD = value
            End Set
        End Property

        Public Property _dllPanelTactil As String
            Get
                Return p_Ctrl_padre
            End Get
            Set(value As String)
                p_Ctrl_padre = value
            End Set
        End Property

        ''' <summary>The connection, as the desk (frm_AltaBono) reads it.</summary>
        Public ReadOnly Property cFrioExiste As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property CadenaConexion As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property gConeccionBd As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property Conexion_Tabla As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property conDatosFich As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        ''' <summary>The connection, as the sale (frm_VenderBono) reads it.</summary>
        Public ReadOnly Property NombreBD As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property ModuloActivo As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property ModuleId As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property UserId As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        ''' <summary>The connection, as the refund (frm_DevolucionBono) and the deletion (frm_EliminacionBono) read it.</summary>
        Public ReadOnly Property gPathTemp As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        Public ReadOnly Property gCadenaConexion As OleDbConnection
            Get
                Return conex
            End Get
        End Property

        ''' <summary>The disk key, as the desk, the sale, the refund and the deletion read it.</summary>
        Public ReadOnly Property CFrioExistePath As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property gUsu As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property usuario As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property EstiloFila1 As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property DatabaseName As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property gPathImg As String
            Get
                Return disco
            End Get
        End Property

        Public ReadOnly Property gcadenaConexionRemota As String
            Get
                Return disco
            End Get
        End Property

        ''' <summary>The processor key, as the desk, the sale, the refund and the deletion read it.</summary>
        Public ReadOnly Property nombreFicheroIni As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property gloUsu As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property Contraseña As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property EstiloFila2 As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property TableSuffix As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property gNombreImgHelp As String
            Get
                Return proc
            End Get
        End Property

        Public ReadOnly Property gIdentificador As String
            Get
                Return proc
            End Get
        End Property

        ''' <summary>The sizing, as the desk's licence notice reads it.</summary>
        Public ReadOnly Property numModulo As Redimensionar
            Get
                Return tamaño
            End Get
        End Property

        ''' <summary>The language, as the desk, the sale, the refund and the deletion read it.</summary>
        Public ReadOnly Property gobjAdmin As String
            Get
                Return idiomaTrad
            End Get
        End Property

        Public ReadOnly Property direccion_fich As String
            Get
                Return idiomaTrad
            End Get
        End Property

        Public ReadOnly Property LanguageCode As String
            Get
                Return idiomaTrad
            End Get
        End Property

        Public ReadOnly Property gPathIdioma As String
            Get
                Return idiomaTrad
            End Get
        End Property

        Public ReadOnly Property VariablesGlobales_compartidas As String
            Get
                Return idiomaTrad
            End Get
        End Property

        ''' <summary>The database's name, as the desk's licence check reads it.</summary>
        Public ReadOnly Property direccion_obj As String
            Get
                Return _nombreBD
            End Get
        End Property

#End Region

#Region "Settings"

        ''' <summary>
        ''' The invoice's own connection (the sale's chk_Factura) names the data file by its place
        ''' under the program's folder: the program's one data file.
        ''' </summary>
        Public ReadOnly Property RutaBD As String
            Get
                Return "\" & IO.Path.GetFileName(ConexionBD.RutaBaseDatos())
            End Get
        End Property

        ''' <summary>The provider part of the connection string of the standalone touch menu's Datos.mdb.</summary>
        Public Const CONEXIONPROVIDER As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="

        ''' <summary>
        ''' The database that holds the till's print settings (_confTPV), which the sale names before
        ''' the table: the program's one data file, which the database engine here calls main.
        ''' </summary>
        Public BDA As String = "main"

        ''' <summary>The separator of a file name's extension.</summary>
        Public Const punto As String = "."
        ''' <summary>The separator of the colour-scheme keys and the standalone menu's first language: its text is not in the source.</summary>
        Public Const Micelaneos As String = ""

        ''' <summary>Whether scaling a window also scales its fonts (the menu, the refund): no setting says so.</summary>
        Public Tamaño_original As Boolean
        Public gReescalarObjetosInternos As Boolean

        ''' <summary>
        ''' Settings of the rest of the program that the part reads and nothing here sets: the store
        ''' mode (help page), the help and application types, the invoice rectified, the print
        ''' module, the invoice's caller code, the day key of the sale, the customer filter, the
        ''' quote of the deletion's ticket text, the wait window's colours and the lines of the
        ''' header's buttons.
        ''' </summary>
        Public gAlmacen As String = ""
        Public AYUDAHTML As String = ""
        Public HelpType As String = ""
        Public gTipoAplicacion As String = ""
        Public gNumFactura As String = ""
        Public ModuloImpresion As String = ""
        Public Long_Header As String = ""
        Public CurrentDay As String = ""
        Public ClientFilter As String = ""
        Public gcomi As String = ""
        Public FormColorizer As Colorear
        Public gLinea_Idioma, gLinea_Impresoras, gLinea_Escaner, gLinea_Comandero As Integer

        ''' <summary>The first place of the refund's employee buttons.</summary>
        Public Const EMPLEADO_POS_INI As Integer = 0

        Public Const LONG_NUM_CERO As Long = 0
        Public Const LONG_NUM_UNO As Long = 1
        Public Const LONG_NUM_64 As Long = 64

        ''' <summary>
        ''' The licence type that expires by date, as the touch menu's own check reads it ("1.00":
        ''' "-1.00" never expires, "0.00" has expired).
        ''' </summary>
        Public Const TIPO_LICENCIA_TEMPORAL_RAPIDA As String = "1.00"

#End Region

#Region "Hidden texts and queries"

        ''' <summary>The desk's messages and incident type: their texts are not in the source.</summary>
        Public Const MSG_LIQ_CERO As String = ""
        Public Const MSG_ELIMINAR As String = ""
        Public Const MSG_GENERA_INCIDENCIA_ELIM_CONS As String = ""
        Public Const INCIDENCIA_BONO As String = ""

        ''' <summary>The desk's queries of consumptions and appointments: their texts are not in the source.</summary>
        Public Const sqlBONO_ESPECIFICO_CLIENTE_CODGASTO As String = ""
        Public Const sqlBONO_HIJAS_TITULAR As String = ""
        Public Const sqlGRID_CONSUMOS_BONO As String = ""
        Public Const sqlDELETE_BONO As String = ""
        Public Const sqlDELETE_BONO_2 As String = ""
        Public Const sqlOBTENER_CODEMP_USU As String = ""
        Public Const sqlOBTENER_NUM_LIQ_BONO_ASIG As String = ""

        ''' <summary>The database names of the program's editions, which the touch menu compares with its own: hidden, empty.</summary>
        Public Const SMS As String = "", SMS_MELSAREX As String = "", TAPAS As String = "", TAPAS_MELSAREX As String = "",
            KIOSKO As String = "", PUB As String = "", PUB_GS As String = "", PELUQUERIA As String = "", PELUMELSAREX As String = "",
            PARKING As String = "", PARKING_MELSAREX As String = "", LOCUTORIO As String = "", LOCUTORIO_MELSAREX As String = "",
            PELUQUERIA_BICO As String = "", PELUQUERIA_BICO_MELSAREX As String = "", HOSTAL As String = "", HOSPITAL As String = "",
            CENTRO_ESTETICO As String = "", CENTRO_ESTETICO_GS As String = "", FITNESS As String = "", FITNESS_GS As String = "",
            ORDENADORES As String = "", ORDENADORES_GS As String = "", AYUNTAMIENTO As String = "", AYUNTAMIENTO_GS As String = "",
            ESTANCOS As String = "", ESTANCO_GS As String = "", SEXSHOP As String = "", SEXSHOP_MELSAREX As String = "",
            ELECTRODOMESTICOS As String = "", ELECTRODOMESTICOS_GS As String = "", ADULTOS As String = "", ONLINE As String = "",
            ADULTOS_GS As String = "", VIP As String = "", IMPRENTA As String = "", IMPRENTA_GS As String = "", PELU_PRO As String = "",
            PELU_PRO_GS As String = "", TALASOTERAPIA As String = "", TALASOTERAPIA_GS As String = "", TPVFACIL As String = "",
            FLORISTERIA As String = "", OPTICA As String = "", HARDCLUB As String = "", HARDCLUB_GS As String = "",
            CARNICERIA As String = "", CARNICERIA_GS As String = "", FOTOGRAFIAS As String = "", FOTOGRAFIA_GS As String = "",
            DANZA As String = "", DANZA_GS As String = "", ACADEMIA_LENGUAS As String = "", ACADEMIA_LENGUAS_GS As String = "",
            CIBER As String = "", CIBER_GS As String = "", CLASES_INGLES As String = "", CLASES_INGLES_GS As String = "",
            BOLERA As String = "", BOLERA_GS As String = ""

#End Region

#Region "Routines"

        ''' <summary>Places the window in the middle of the screen.</summary>
        Public Sub CenterForm(ByVal frm As Form)
            Dim area = Screen.FromControl(frm).WorkingArea
            frm.Location = New Point(area.Left + (area.Width - frm.Width) \ 2, area.Top + (area.Height - frm.Height) \ 2)
        End Sub

        ''' <summary>
        ''' Registers the window in the users' permissions (utlPermisos), so that restrictions can be
        ''' set for it; a window already there keeps its own.
        ''' </summary>
        Public Sub PermisosUsuario(ByVal conexion As OleDbConnection, ByVal nombreFormulario As String)
            Using cmd As New OleDbCommand("SELECT COUNT(*) FROM utlPermisos WHERE Formulario = ?", conexion)
                cmd.Parameters.Add(New OleDbParameter("", nombreFormulario))
                If CInt(cmd.ExecuteScalar()) > 0 Then Return
            End Using
            Using cmd As New OleDbCommand("INSERT INTO utlPermisos (Formulario, RestringirModificar) VALUES (?, False)", conexion)
                cmd.Parameters.Add(New OleDbParameter("", nombreFormulario))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' What the rest of the program did here is not in the source: the setup of a window
        ''' (Cargar_Controles, Redimensionar_controles, ConfigurarVentana), of the header's zoom and
        ''' language frame (CentrarMe, inicializar, ColorearFrameConBoton, HabilitarIdiomas,
        ''' AjustarResolucion; the layout shows the frame with its language list closed) and of the
        ''' listings button (Establecer_conexion, ActualizarVariable). They leave them as they are.
        ''' </summary>
        Public Sub Cargar_Controles(ByVal frm As Form)
        End Sub

        Public Sub Redimensionar_controles(ByVal frm As Form)
        End Sub

        Public Sub ConfigurarVentana(ByVal frm As Form)
        End Sub

        Public Sub CentrarMe(ByVal marco As Panel)
        End Sub

        Public Sub inicializar(ByVal marco As Panel)
        End Sub

        Public Sub ColorearFrameConBoton(ByVal marco As Panel)
        End Sub

        Public Sub HabilitarIdiomas(ByVal marco As Panel)
        End Sub

        Public Sub AjustarResolucion(ByVal marco As Panel)
        End Sub

        Public Sub Establecer_conexion(ByVal bd As ConexionBD, ByVal boton As Button)
        End Sub

        Public Sub ActualizarVariable(ByVal bd As ConexionBD, ByVal boton As Button)
        End Sub

#End Region
    End Module
End Namespace
