' Sets up the stock movements form, which comes in a standard variant and an internal-consumption
' variant. The shared Instance property keeps one form alive: it builds it through the constructor
' on the first call and only activates it after that. The constructor runs lanzarPrincipal first,
' which creates the controls and applies colours, sizing and translation. Only after that does it
' adjust buttons and layout for the variant and for the connection string. Field initializers run
' before the constructor body, so _connection already exists when the connection string is
' checked.
Imports Utilidades
Imports AppShared

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Dim _consumoInterno As Boolean = (PackedResource.ReadInt32(5720) <> 0) 'Es el formulario,stándar (False) o el de consumo interno (True)?
    Dim _currentFilter As String = ResourceStrings.ReadString(15775)
    Dim _isUpdating As Boolean = (PackedResource.ReadInt32(5724) <> 0)
    Private _dynamicButtons As New List(Of Button)
    Public numDecimales As Int32 = PackedResource.ReadInt32(5728)
    Dim _connection As ConexionBD = New ConexionBD(AppState.MainConnection)

    ''' <summary>
    ''' The arguments take effect only when the form is first created; later calls ignore
    ''' consumoInterno and titulo and return the existing form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal consumoInterno As Boolean, ByVal titulo As String) As frmMovimientos
        Get
            If _defaultInstance Is Nothing Then
                _defaultInstance = New frmMovimientos(consumoInterno, titulo)
            Else
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

    Public Sub lanzarPrincipal()
        InitializeComponent()
        AppState.ColorSettings = New Colorear(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ResourceStrings.ReadString(929) & Me.GetType().ToString)
        AppState.ColorSettings.ColorearFormulario(Me)
        ' The stored dimensions feed the resize, and the resulting Width and Height then replace
        ' them as the new reference size.
        Call AppState.ResizeSettings.ObtenerDimensiones(_amountValue, _formHeight)
        AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, _amountValue, _formHeight, (PackedResource.ReadInt32(2064) <> 0))
        _amountValue = Me.Width
        _formHeight = Me.Height
        ApplyTranslation()
        AppState.SecondaryColor = AppState.ColorSettings.Obtenercolorletra()
        ' Read after ColorearFormulario so the primary colour matches what colouring applied to
        ' the exit button.
        AppState.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub ApplyTranslation()
        ' Translation is skipped when the current step equals this resource string.
        If AppState.CurrentStep <> ResourceStrings.ReadString(932) Then
            AppState.CurrentLanguage = New Idiomas
            AppState.CurrentLanguage.TraducirFormulario(AppState.MainConnection, Me)
        End If
    End Sub

    Public Sub New(ByVal consumoInterno As Boolean, ByVal titulo As String)
        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        lanzarPrincipal()

        ' Set after lanzarPrincipal, overriding the initializer default.
        Me._consumoInterno = consumoInterno
        If consumoInterno = True Then
            Me.lblTitulo.Text = titulo
            Me.Text = titulo

            Me.cmdEntradas.Visible = PackedResource.ReadInt32(5732) <> 0
            Me.cmdVentas.Visible = PackedResource.ReadInt32(5736) <> 0
            Me.cmdDevVentas.Visible = PackedResource.ReadInt32(5740) <> 0
            Me.cmdInventarios.Visible = PackedResource.ReadInt32(5744) <> 0
            Me.cmdDevProv.Visible = PackedResource.ReadInt32(5748) <> 0

            Me.cmdRegularizaciones.Visible = PackedResource.ReadInt32(5752) <> 0
            ' Each visible button moves into a hidden button's slot, and the grid rises by the
            ' button spacing, e.g. Tops of 120 and 80 give a gap of 40, so a grid Top of 300
            ' becomes 260.
            Dim pas As Single = cmdTraspasos.Top - cmdEntradas.Top
            Me.cmdTraspasos.Location = cmdEntradas.Location
            Me.cmdDevConsumo.Location = cmdVentas.Location
            Me.cmdBajaConsumo.Location = cmdDevVentas.Location
            Me.cmdStock.Location = cmdRegularizaciones.Location
            Me.gridStock.Top = CInt(gridStock.Top - pas)
            Me.cmdValInventarios.Visible = PackedResource.ReadInt32(5756) <> 0
        End If
        ' The connection string is lowercased before both checks, and a match changes _isUpdating
        ' and _currentFilter for either form variant.
        If (LCase(_connection._conexion.ConnectionString).Contains(ResourceStrings.ReadString(15796)) Or LCase(_connection._conexion.ConnectionString).Contains(ResourceStrings.ReadString(15805))) Then
            _isUpdating = PackedResource.ReadInt32(5760) <> 0
            _currentFilter = ResourceStrings.ReadString(15820)
        End If

    End Sub

End Class
