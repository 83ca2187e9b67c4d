' This form is the stock terminal's main menu, and it keeps one shared copy of it. Both
' constructors fill the shared AppState with the connections, code, category, resize settings,
' language step, status and database name, then call lanzarPrincipal. lanzarPrincipal builds the
' controls, then colours, scales and translates them. The three size handlers share _lastWidth and
' _lastHeight as the size the controls are laid out for. Each one puts that old size back and lets
' AppState.ResizeSettings.CambiarTamaño scale from old to new.
Imports Utilidades
Imports System.Math
Imports System.Reflection
Imports AppShared

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    '************************************* PROPIEDADES ALMACENADAS **************************************
    Private _lastWidth As Double
    ''' <summary>
    ''' _lastWidth and _lastHeight are the baseline size. Every scaling call reads them as the old
    ''' size, and afterwards they are overwritten with the size that results.
    ''' </summary>
    Private _lastHeight As Double
    ''' <summary>
    ''' Set to True while the form is maximised, so that the next return to Normal is also scaled,
    ''' and only once.
    ''' </summary>
    Private _maximizada As Boolean
    '****************************************************************************************************

    Private _connection As ConexionBD

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents PanelTPV As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdInventario As System.Windows.Forms.Button
    Friend WithEvents cmdRegularizacion As System.Windows.Forms.Button
    Friend WithEvents cmdEntrada As System.Windows.Forms.Button
    Friend WithEvents cmdPedidos As System.Windows.Forms.Button
    Friend WithEvents cmdListados As System.Windows.Forms.Button
    Friend WithEvents cmdDevolucion As System.Windows.Forms.Button
    Friend WithEvents cmdMovimientos As System.Windows.Forms.Button
    Friend WithEvents frEntradas As System.Windows.Forms.Panel
    Friend WithEvents cmdEntradaSinPedido As System.Windows.Forms.Button
    Friend WithEvents cmdPedidoPrevio As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frConsInterno As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdCInterno As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PanelMelsaRex As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNomComercialGS As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label


    ''' <summary>
    ''' Once _instance is set, later calls ignore all their arguments and only activate the existing
    ''' form.
    ''' </summary>
    Private Shared _instance As frmPrincipalTPV
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frmPrincipalTPV
        Get
            If _instance Is Nothing Then
                _instance = New frmPrincipalTPV(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' _connection is assigned before obtenerNombreBD runs, because that function reads
    ''' _connection._conexion.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        AppState.MainConnection = conexion
        Me._connection = New ConexionBD(AppState.MainConnection)
        AppState.CurrentCode = disco
        AppState.CurrentCategory = proc
        AppState.ResizeSettings = tamaño
        AppState.CurrentStep = idiomaTrad
        ' The status is the code and the category joined, so "A" and "B" give "AB".
        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        AbroConexionInformes()
        AppState.ActiveKey = obtenerNombreBD()
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' This constructor passes AppState.CurrentCode and CurrentCategory to ObtenerDisco_Procesador.
    ''' It then opens its own connection and builds the resize settings from it, instead of taking
    ''' them from a caller.
    ''' </summary>
    Public Sub New()

        ObtenerDisco_Procesador(AppState.CurrentCode, AppState.CurrentCategory)
        Me._connection = ConexionBD.AbrirConexion
        AppState.MainConnection = _connection._conexion
        AppState.ResizeSettings = New Redimensionar(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory)
        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        AbroConexionInformes()
        AppState.ActiveKey = obtenerNombreBD()

        Dim conPais As OleDb.OleDbDataReader
        ' The default language step is set first. It stays in place when Pais has no rows, and
        ' when the chosen column is DBNull.
        AppState.CurrentStep = ResourceStrings.ReadString(932)
        conPais = _connection.ConsultaBD("select * from Pais")
        If Not conPais.Read() Then
        Else
            AppState.CurrentStep = IIf(IsDBNull(conPais.Item(ResourceStrings.ReadString(17306))), ResourceStrings.ReadString(932), conPais.Item(ResourceStrings.ReadString(17306)))
        End If
        ' The reader is closed before lanzarPrincipal and the translation use the same connection
        ' again.
        conPais.Close()

        lanzarPrincipal()

    End Sub


    ''' <summary>
    ''' InitializeComponent runs here and not in the constructors. Every control is therefore
    ''' created only after AppState is filled.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()

        ' When the upper-cased database name contains the fixed marker text, the alternate panel
        ' takes PanelTPV's position. The visibility of both panels then comes from packed values.
        If AppState.ActiveKey.Contains("MELSAREX") Then
            PanelMelsaRex.Location = PanelTPV.Location
            PanelTPV.Visible = PackedResource.ReadInt32(6292) <> 0
            PanelMelsaRex.Visible = PackedResource.ReadInt32(6296) <> 0
            lblNomComercialGS.Text = AppState.TranslateKey()
        End If

        'Asignamos el nombre de la Empresa con la que está trabajando en la parte Superior derecha del Formulario
        Label1.Text = AppState.TranslateKey()

        ' The colour settings are keyed by the assembly name joined to the form's type name, so
        ' each form has its own colour entry.
        AppState.ColorSettings = New Colorear(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ResourceStrings.ReadString(929) & Me.GetType.ToString)
        AppState.ColorSettings.ColorearFormulario(Me)
        ' By the argument order used in RestoreFormSize, the designer size is passed as the old
        ' size and the size that ObtenerDimensiones supplies as the new one.
        AppState.ResizeSettings.ObtenerDimensiones(_lastWidth, _lastHeight)
        AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, _lastWidth, _lastHeight, PackedResource.ReadInt32(6300) <> 0)
        ' The size after scaling becomes the baseline for the resize handlers.
        Me._lastWidth = Me.Width
        Me._lastHeight = Me.Height
        'Llamamos a la funcion que traduce el formulario
        ApplyLanguage()

        ' PrimaryColor is copied from the exit button's border only after colouring has been
        ' applied to the form.
        AppState.SecondaryColor = AppState.ColorSettings.Obtenercolorletra
        AppState.PrimaryColor = Me.cmd_Salir.FlatAppearance.BorderColor

    End Sub


    Private Sub ApplyLanguage()

        ' Translation is skipped while CurrentStep still equals the default string that the
        ' constructors start with.
        If AppState.CurrentStep <> ResourceStrings.ReadString(932) Then
            AppState.CurrentLanguage = New Idiomas
            AppState.CurrentLanguage.TraducirFormulario(AppState.MainConnection, Me)

        End If
    End Sub


    'Funcion que me  va a Conectar con la BD el Almacen para Realizar los informes


    Public Sub AbroConexionInformes()


        Dim conAlmacen As String

        ' The report connection string wraps the application's startup folder between two resource
        ' strings. The connection is only created here, not opened.
        conAlmacen = ResourceStrings.ReadString(15006) & System.Windows.Forms.Application.StartupPath & ResourceStrings.ReadString(15099)


        AppState.SecondaryConnection = New OleDb.OleDbConnection(conAlmacen)
    End Sub


    Public Function obtenerNombreBD() As String

        Dim nombreBD As String = ""

        ' The data source's file name is split on a resource separator, using a count and compare
        ' mode from packed values, and one indexed piece is kept. If the separator is absent,
        ' Split returns the whole file name as its only element.
        nombreBD = Split(IO.Path.GetFileName(AppState.MainConnection.DataSource), ResourceStrings.ReadString(16260), PackedResource.ReadInt32(6312), CType(PackedResource.ReadInt32(6316), CompareMethod))(PackedResource.ReadInt32(6320))

        ' If the connection string contains either of two resource markers, the connection's
        ' Database property is used in place of the piece taken from the file name.
        If LCase(_connection._conexion.ConnectionString).Contains(ResourceStrings.ReadString(15796)) Or LCase(_connection._conexion.ConnectionString).Contains(ResourceStrings.ReadString(15805)) Then
            'Con ACCESO
            nombreBD = AppState.MainConnection.Database
        End If

        ' The name is returned upper-cased, so the marker test in lanzarPrincipal does not depend
        ' on the case of the file name.
        Return UCase(nombreBD)
    End Function

    ''' <summary>
    ''' The size is recorded before a drag starts, so that ResizeEnd knows what the controls were
    ''' laid out for.
    ''' </summary>
    Private Sub SaveFormSize(sender As Object, e As System.EventArgs) Handles Me.ResizeBegin
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub


    ''' <summary>
    ''' The old size is put back before scaling so that CambiarTamaño works from a known baseline.
    ''' For example, a drag from 800x600 to 1000x750 resets the form to 800x600, scales it to
    ''' 1000x750, and then stores the result as the new baseline.
    ''' </summary>
    Private Sub RestoreFormSize(sender As Object, e As System.EventArgs) Handles Me.ResizeEnd
        Dim W As Double = Me.Width
        Dim H As Double = Me.Height
        Me.Width = _lastWidth
        Me.Height = _lastHeight
        AppState.ResizeSettings.CambiarTamaño(Me, _lastWidth, _lastHeight, W, H, PackedResource.ReadInt32(6324) <> 0)
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Maximising raises Resize but not ResizeBegin or ResizeEnd, so that window state, and the
    ''' restore from it, is scaled here in the same way. The hidden state that was read here is
    ''' empty (Normal), which scaled on every resize and never stopped, so the maximised state is
    ''' named, as in frmStockBase.
    ''' </summary>
    Private Sub ApplyMaximizedSize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Going from Normal to Maximized, and back while _maximizada is True, both pass this test.
        ' A plain resize in Normal leaves the handler without doing anything.
        If WindowState = FormWindowState.Maximized Or (_maximizada And WindowState = FormWindowState.Normal) Then
            ' The flag is updated before scaling, so one restore clears it and later Normal
            ' resizes are left to the drag handlers.
            _maximizada = (WindowState = FormWindowState.Maximized)
            Dim W As Double = Me.Width
            Dim H As Double = Me.Height
            Me.Width = _lastWidth
            Me.Height = _lastHeight
            AppState.ResizeSettings.CambiarTamaño(Me, _lastWidth, _lastHeight, W, H, PackedResource.ReadInt32(6332) <> 0)
            _lastWidth = Me.Width
            _lastHeight = Me.Height
        End If
    End Sub


End Class
