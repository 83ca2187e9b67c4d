' Main menu form for the voucher module, which sets up a shared database connection, hardware
' identifiers, colours, scaling and the interface language, then opens the voucher, pack and
' report screens. Both constructors fill the shared context fields first and end in
' lanzarPrincipal, which builds the controls and adapts them to the edition name that
' obtenerNombreBD derives from the database file. Instance keeps one open copy, and FormClosing
' clears it. On Load, branded panels are painted and buttons are shown per edition, and on Shown
' the licence is checked, which may close the form at once. Option Strict Off allows the
' late-bound sender.width() call and the assignment of IIf's Object result.
Option Strict Off

Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports BonoReferences
Public Class frm_PrincipalTPV

    Dim _conexionBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Set by lanzarPrincipal to the form's width after scaling. ObtenerDimensiones and
    ''' CambiarTamaño receive it first.
    ''' </summary>
    Dim _width As Double
    Dim _height As Double
    Dim _colores As Utilidades.Colorear

    ''' <summary>
    ''' Single open copy served by Instance. FormClosing resets it to Nothing, so the next Instance
    ''' call builds a new form.
    ''' </summary>
    Shared _theInstance As frm_PrincipalTPV

    ''' <summary>
    ''' Reuses a connection and context from the caller. _codigoInterno and _conexionBD must both be
    ''' set before obtenerNombreBD runs, because it reads both.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        _codigoInterno = conexion
        Me._conexionBD = New Utilidades.ConexionBD(_codigoInterno)
        _elemento = disco
        _tema = proc
        Me._colores = New Utilidades.Colorear(_codigoInterno, _
                                                _elemento, _
                                                _tema, _
                                              (Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".Resources") & "." & Me.GetType.ToString())
        FormScaler = tamaño
        _idiomaTrad = idiomaTrad
        _dllPanelTactil = _elemento & _tema
        _nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' Standalone start. It reads disk and port from Datos.mdb, opens its own connection, and takes
    ''' the language from the first TipoTPV row. It falls back to "castellano" when there is no row
    ''' or the value is null.
    ''' </summary>
    Sub New()
        Me.ObtenerDisco_Procesador(_elemento, _tema)
        Me._conexionBD = Utilidades.ConexionBD.AbrirConexion()
        _codigoInterno = Me._conexionBD._conexion
        FormScaler = New Utilidades.Redimensionar(_codigoInterno, _elemento, _tema)
        Me._colores = New Utilidades.Colorear(_codigoInterno, _
                                                  _elemento, _
                                                  _tema, _
                                              (Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".Resources") & "." & Me.GetType.ToString())


        _nombreBD = obtenerNombreBD()
        _idiomaTrad = "castellano"
        _dllPanelTactil = _elemento & _tema
        Dim cn As OleDbDataReader = _conexionBD.ConsultaBD("Select idioma from TipoTPV")
        If cn.Read Then
            _idiomaTrad = IIf(IsDBNull(cn("idioma")), "castellano", cn("idioma"))
        End If
        cn.Close()
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' When a form is already open, the arguments are ignored and that form is only brought to
    ''' front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_PrincipalTPV
        Get
            If _theInstance Is Nothing Then
                _theInstance = New frm_PrincipalTPV(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _theInstance.Activate()
            End If
            Return _theInstance
        End Get
    End Property
    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Colours are applied before
    ''' scaling, and PermisosUsuario runs last on the finished form.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        If (_nombreBD.Contains("MELSAREX")) Then
            Me.PanelMelsaRex.Location = Me.PanelTPV.Location
            ' GetSetting reads the registry default when the key is missing. For example, the
            ' default 3 gives CBool(3) = True, so both panels show until a setting of 0 is stored.
            Me.PanelTPV.Visible = CBool(GetSetting("ConfigTPV", "ClienteFinal", "TPV", 3))
            Me.PanelMelsaRex.Visible = CBool(GetSetting("ConfigTPV", "ClienteFinal", "GS", 3))
            lblNomComercialGS.Text = Me.GetEditionCaption()
        End If
        Me.Label1.Text = Me.GetEditionCaption()
        Me._colores.ColorearFormulario(Me)
        FormScaler.ObtenerDimensiones(Me._width, Me._height)
        ' After scaling, _width and _height are overwritten with the form's resulting size.
        FormScaler.CambiarTamaño(Me, Me.Width, Me.Height, Me._width, Me._height, CBool(GetSetting("ConfigTPV", "ClienteFinal", "FC", 1)))
        _width = Me.Width
        _height = Me.Height
        PermisosUsuario(_codigoInterno, Me.Name) 'para macarse la base de datos de los permisos d elos usuarios
    End Sub
    ''' <summary>
    ''' Maps the upper-cased database name to the caption shown in Label1. Names that match no case
    ''' leave NomBD as Nothing, so the caption comes back empty.
    ''' </summary>
    Friend Function GetEditionCaption() As String
        Dim NomBD As String
        Select Case _nombreBD
            Case "REST" 'Restaurante
                NomBD = "RESTAURANTE"
            Case "REST_MELSAREX" 'Restaurante
                NomBD = "RESTAURANTE MELSAREX"
            Case SMS
                NomBD = "TIENDA"
            Case SMS_MELSAREX
                NomBD = "TIENDAS MELSAREX"
            Case "PELU"
                NomBD = "PELUQUERIA"
            Case TAPAS
                NomBD = "TAPAS"
            Case TAPAS_MELSAREX
                NomBD = "TAPAS MELSAREX"
            Case KIOSKO
                NomBD = "KIOSKO"
            Case PUB
                NomBD = "CARTELERIA"
            Case PUB_GS
                NomBD = "PUBLICIDAD MELSAREX"
            Case PELUQUERIA
                NomBD = "PELUQUERIA"
            Case PELUMELSAREX
                NomBD = "PELUQUERIA GS"
            Case PARKING
                NomBD = "PARKING"
            Case PARKING_MELSAREX
                NomBD = "PARKING MELSAREX"
            Case LOCUTORIO
                NomBD = "LOCUTORIO"
            Case LOCUTORIO_MELSAREX
                NomBD = "LOCUTORIO MELSAREX"
            Case PELUQUERIA_BICO
                NomBD = "PELUQUERIA BICO"
            Case PELUQUERIA_BICO_MELSAREX
                NomBD = "PELUQUERIA BICO GS"
            Case HOSTAL
                NomBD = "HOSTAL"
            Case HOSPITAL
                NomBD = "HOSPITAL"
            Case CENTRO_ESTETICO
                NomBD = "CENTRO ESTÉTICO"
            Case CENTRO_ESTETICO_GS
                NomBD = "CENTRO ESTÉTICO GS"
            Case FITNESS
                NomBD = "FITNESS"
            Case FITNESS_GS
                NomBD = "FITNESS GS"
            Case ORDENADORES
                NomBD = "TIENDA ORDENADORES"
            Case ORDENADORES_GS
                NomBD = "TIENDAS ORDENADORES GS"
            Case AYUNTAMIENTO
                NomBD = "AYUNTAMIENTO"
            Case AYUNTAMIENTO_GS
                NomBD = "AYUNTAMIENTO GS"
            Case ESTANCOS
                NomBD = "ESTANCO"
            Case ESTANCO_GS
                NomBD = "ESTANCO GS"
            Case SEXSHOP
                NomBD = "SEX SHOP"
            Case SEXSHOP_MELSAREX
                NomBD = "SEX SHOP GS"
            Case ELECTRODOMESTICOS
                NomBD = "TIENDA DE ELECTRODOMESTICOS"
            Case ELECTRODOMESTICOS_GS
                NomBD = "TIENDA DE ELECTRODOMESTICOS GS"
            Case ADULTOS
                NomBD = "TIENDA DE ADULTOS"
            Case ONLINE
                NomBD = "TIENDA ONLINE"
            Case ADULTOS_GS
                NomBD = "TIENDA DE ADULTOS GS"
            Case VIP
                NomBD = "TIENDAS VIP"
            Case "KARATESHOP"
                NomBD = "KARATE SHOP"
            Case "KARATESHOP_GS"
                NomBD = "KARATE SHOP GS"
            Case IMPRENTA
                NomBD = "IMPRENTA"
            Case IMPRENTA_GS
                NomBD = "IMPRENTA GS"
            Case PELU_PRO
                NomBD = "PELUQUERIA PROFESIONAL"
            Case PELU_PRO_GS
                NomBD = "PELUQUERIA PROFESIONAL GS"
            Case TALASOTERAPIA
                NomBD = "TALASOTERAPIA"
            Case TALASOTERAPIA_GS
                NomBD = "TALASOTERAPIA GS"
            Case TPVFACIL
                NomBD = "TPV FÁCIL"
            Case FLORISTERIA
                NomBD = "FLORISTERIA"
            Case OPTICA
                NomBD = "OPTICA"
            Case HARDCLUB
                NomBD = "HARDCLUB"
            Case HARDCLUB_GS
                NomBD = "HARDCLUB GS"
            Case CARNICERIA
                NomBD = "CARNICERIA"
            Case CARNICERIA_GS
                NomBD = "CARNICERIA GS"
            Case FOTOGRAFIAS
                NomBD = "FOTOGRAFIAS"
            Case FOTOGRAFIA_GS
                NomBD = "FOTOGRAFIAS GS"
            Case DANZA
                NomBD = "ACADEMIA DE MODELOS"
            Case DANZA_GS
                NomBD = "ACADEMIA DE MODELOS GS"
            Case ACADEMIA_LENGUAS
                NomBD = "ACADEMIA DE LENGUAS"
            Case ACADEMIA_LENGUAS_GS
                NomBD = "ACADEMIA DE LENGUAS GS"
            Case CIBER
                NomBD = "CIBER"
            Case CIBER_GS
                NomBD = "CIBER GS"
            Case CLASES_INGLES
                NomBD = "CLASES INGLÉS"
            Case CLASES_INGLES_GS
                NomBD = "CLASES INGLÉS GS"
            Case BOLERA
                NomBD = "BOLERA"
            Case BOLERA_GS
                NomBD = "BOLERA GS"

        End Select
        Return NomBD
    End Function
    ''' <summary>
    ''' Both values start empty and stay empty when CONFIGURACIONTPV has no row. The Finally block
    ''' closes the local connection even if the query throws.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim sCadenaConexion As String = CONEXIONPROVIDER & Application.StartupPath & "\Datos.mdb"
        Dim cnn As New OleDbConnection(sCadenaConexion)
        cnn.Open()
        Try
            Dim conexi As New Utilidades.ConexionBD(cnn)

            ' Only the first row is read. Disco and PUERTO become _elemento and _tema, which
            ' together form _dllPanelTactil.
            Dim cn As OleDbDataReader = conexi.ConsultaBD("Select Disco,PUERTO FROM CONFIGURACIONTPV")
            If (cn.Read) Then
                disco = cn("Disco")
                procesador = cn("PUERTO")
            End If
        Finally
            cnn.Close()
        End Try

    End Sub
    Public Function obtenerNombreBD() As String
        Dim NombreBD As String = ""
        ' Takes the file name without its extension. For example, a data source of
        ' C:\Datos\REST.mdb gives "REST".
        NombreBD = Split(System.IO.Path.GetFileName(_codigoInterno.DataSource), ".", , CompareMethod.Text)(0)
        ' For rest.mdb or rest_gratis.mdb connections, the Database property replaces the
        ' file-derived name. Either way the result is upper-cased before GetEditionCaption
        ' compares it.
        If LCase(Me._conexionBD._conexion.ConnectionString).Contains("rest.mdb") Or LCase(Me._conexionBD._conexion.ConnectionString).Contains("rest_gratis.mdb") Then
            NombreBD = _codigoInterno.Database
        End If
        Return UCase(NombreBD)
    End Function

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub cmdServicios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdServicios.Click
        Dim frm As New frm_AltaBono("PACK")
        frm.Show()
    End Sub

    Private Sub cmdListados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListados.Click
        Dim nuevoform As Form
        ' The report menu receives the same connection, hardware identifiers, scaler and language
        ' as this form.
        nuevoform = New Listados_Principal.frmPrincipal(_codigoInterno, _elemento, _tema, FormScaler, _idiomaTrad)
        nuevoform.Show()
    End Sub
    Private Sub frm_PrincipalTPV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _theInstance = Nothing
    End Sub
    Private Sub frm_PrincipalTPV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Branded editions get a black title and the bar colour on their own panel. All others
        ' take the parent colour for the title.
        If (_nombreBD.Contains("MELSAREX")) Then
            Me.lblTitulo.ForeColor = Color.Black
            Me.PanelMelsaRex.BackColor = Me._colores.ObtenerColor_Barras
        Else
            Me.lblTitulo.ForeColor = Me._colores.ObtenerColorPadre
        End If
        ActualizarVariable(Me._conexionBD, Me.cmdListados)
        ' Each comparison yields a Boolean that is then compared with True. cmdPack becomes
        ' visible only for these ten edition names and otherwise keeps its designer visibility.
        If (_nombreBD = TPVFACIL = True Or _nombreBD = OPTICA = True Or _nombreBD = FLORISTERIA = True Or _nombreBD = SEXSHOP = True) _
            Or _nombreBD = CENTRO_ESTETICO = True Or _nombreBD = FITNESS = True Or _nombreBD = ORDENADORES = True Or _nombreBD = AYUNTAMIENTO = True _
            Or _nombreBD = ESTANCOS = True Or _nombreBD = ELECTRODOMESTICOS = True Then
            Me.cmdPack.Visible = True
        End If

    End Sub
    Private Sub fr_menu_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_menu.Paint

        ' The gradient is painted only for editions whose name contains this substring.
        If _nombreBD.Contains("MELSAREX") = True Then
            Dim y As Integer = 50
            Dim x As Integer = 156
            ' These are read late-bound from sender, which is the panel being painted.
            Dim mahistotalportes As Integer = sender.width()
            Dim mahistohprima As Integer = sender.height()
            Dim colorSuperior As Color = Color.White
            Dim colorinferior As Color = Me._colores.ObtenercolorHijo
            Dim pincel As Brush
            ' The gradient runs vertically from white at the top to the child colour. It starts at
            ' the fixed offset (156, 50) and spans the panel's height, so the fill covers only
            ' part of the panel.
            pincel = New LinearGradientBrush(New Point(x, y), New Point(x, y + mahistohprima), colorSuperior, colorinferior)
            e.Graphics.FillRectangle(pincel, x, y, mahistotalportes, mahistohprima)
            pincel.Dispose()
            y = y + (mahistohprima + 25)

        End If
    End Sub
    ''' <summary>
    ''' Returns True when the licence counts as expired. "-1.00" means never expired and "0.00"
    ''' means expired. For "1.00" the dates decide through ComprobarFechas, and any other value is
    ''' treated as not expired.
    ''' </summary>
    Private Function ComprobarLicencias() As Boolean
        Dim objUtilidades As New Utilidades.Utilidades1(Me._conexionBD, _elemento, _tema, _nombreBD, Application.StartupPath)
        Dim tipoLic As String = objUtilidades.ObtenerTipoLic
        Dim caducado As Boolean = False
        If tipoLic = "-1.00" Then
            caducado = False
        Else
            If tipoLic = "0.00" Then
                caducado = True
            Else
                If tipoLic = "1.00" Then
                    caducado = objUtilidades.ComprobarFechas(tipoLic)
                End If
            End If
        End If
        Return caducado
    End Function

    Private Sub frm_PrincipalTPV_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Runs after the form is visible. An expired licence shows a modal notice, and the menu
        ' closes once it is dismissed.
        If ComprobarLicencias() = True Then
            Dim nuevoform As New Avisos.frmModCaducado(_codigoInterno, _elemento, _tema, FormScaler, _idiomaTrad)
            Dim rdo As DialogResult = nuevoform.ShowDialog()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the voucher desk, as the classic menu's pack button does.
    ''' </summary>
    Private Sub cmdPack_Click(sender As Object, e As EventArgs) Handles cmdPack.Click
        Dim frm As New frm_AltaBono("SERVICIOS")
        frm.Show()
    End Sub
End Class
