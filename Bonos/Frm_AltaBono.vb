' Keeps one shared form per access mode, builds it through the designer setup, colours it and
' scales it to the obtained screen dimensions. The constructor then rereads one connection flag
' and the notice text when the connection string contains either of two resource texts.
Imports Utilidades
Imports BonoReferences

Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    Dim _connectionNotice As String = ResourceStrings.ReadString(18597)
    Dim _connectionFlagA As Boolean = NumericConstants.ValorParametro(1764) <> 0
    Dim _connectionFlagB As Boolean = NumericConstants.ValorParametro(1768) <> 0
    Dim _currentCode As String = ""
    Dim _codigoBono As Integer = NumericConstants.ValorParametro(1772)
    Dim _lastFilter As String = ""
    Dim _bindingSource As New BindingSource()
    Dim _database As New Utilidades.ConexionBD(AppSettings.cFrioExiste)
    Dim _colorHelper As New Utilidades.Colorear(AppSettings.cFrioExiste, AppSettings.CFrioExistePath, AppSettings.nombreFicheroIni, Reflection.Assembly.GetExecutingAssembly().GetName().Name & ResourceStrings.ReadString(273) & Me.GetType().ToString)



    'Singleton Accesser

    Public Shared ReadOnly Property Instance(ByVal tipo As String) As frm_AltaBono
        Get
            ' A new form is built only while the stored instance is the holder's reference.
            ' Otherwise the existing form is activated and returned, and the passed tipo is
            ' ignored.
            If _defaultInstance Is BondRegistrationFormHolder.RegistrationForm Then
                _defaultInstance = New frm_AltaBono(tipo)
            Else
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

    Sub New(ByVal tipo As String)
        MyBase.New()

        Me.lanzarPrincipal()
        Me._accessMode = tipo

        ' Field initializers have run by this point, so _database exists. Only the connection
        ' string is lowercased. Either match replaces flag A and the notice, and flag B stays as
        ' initialized.
        If LCase(_database._conexion.ConnectionString).Contains(ResourceStrings.ReadString(18618)) Or LCase(_database._conexion.ConnectionString).Contains(ResourceStrings.ReadString(18627)) Then
            _connectionFlagA = NumericConstants.ValorParametro(1776) <> 0
            _connectionNotice = ResourceStrings.ReadString(18642)
        End If
    End Sub

    ''' <summary>
    '''Lanza la generación de la ventana principal según las dimensiones obtenidas
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        _colorHelper.ColorearFormulario(Me)
        AppSettings.FormScaler.ObtenerDimensiones(_anchoFormulario, _altoFormulario)

        AppSettings.FormScaler.CambiarTamaño(Me, Me.Width, Me.Height, _anchoFormulario, _altoFormulario, NumericConstants.ValorParametro(228) <> 0)

        'Tomamos estos nuevos valores como referencia para las redimensiones
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height

        ' Controls are resized only after the scaled size becomes the reference.
        AppSettings.Redimensionar_controles(Me)
    End Sub

End Class
