Namespace Mascotas
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "PROPIEDADES GENERALES DEL FORMULARIO"
    'Dimensiones iniciales del formulario

    'Idioma

#Region "INICIALIZAR FORMULARIO"
    'Singleton

    Private Sub LoadPhoto(ByVal sender As Object, ByVal e As EventArgs) Handles picFoto.Click, picFoto_2.Click, picFoto_3.Click, picFoto_4.Click, picFoto_5.Click, picFoto_6.Click
        Dim foto = CType(sender, PictureBox)
        _currentPath = ""
        SelectImage(_defaultPhotoBox)
        ' If no file was chosen, Tag is Nothing or empty, and the clicked photo keeps its previous
        ' image and visibility.
        If _defaultPhotoBox.Tag IsNot Nothing Then
            If _defaultPhotoBox.Tag.ToString().Length > 0 Then
                foto.Tag = _defaultPhotoBox.Tag
                ' The image is loaded from the file path copied into Tag, so Tag and the shown
                ' picture stay in step.
                foto.Load(CStr(foto.Tag))
                foto.Visible = True
            End If
        End If
    End Sub

    Private Sub HandleEmpty(ByVal sender As Object, ByVal e As EventArgs) Handles cbRaza.SelectedIndexChanged, cbSexo.SelectedIndexChanged, Label27.Click
    End Sub

    Private Sub ShowAssemblyName(ByVal sender As Object, ByVal e As EventArgs) Handles ImagenTitulo.Click
        ' This is the name of the executing assembly, not of the form.
        _assemblyLabel.Text = Reflection.Assembly.GetExecutingAssembly().GetName().Name
        _assemblyLabel.Visible = True
    End Sub

#Region "Constructores"
    'Conexión por parametro de conexión a la BBDD
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal codCliente As Long, ByVal codMascota As Long) As frm_Principal
        Get
            'Inicializar formulario
            If (_instance Is Nothing) Then
                ' Only the first call builds the form. Later calls activate the existing instance
                ' and ignore every argument they pass, including the client and pet codes.
                _instance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad, codCliente, codMascota)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property
#End Region

    Public Sub lanzarPrincipal()
        _formReady = False
        LoadConfiguration()

        'Conexión a la BBDD
        Me._utilities = New Utilidades.Utilidades1(Me._connectionHelper, _diskName, _lastMessage, _selectedSex, Application.StartupPath)

        Me._colorizer = New Utilidades.Colorear(_dbConnection, _diskName, _lastMessage, Reflection.Assembly.GetExecutingAssembly().GetName().Name & DatabaseHelpers.ResourceStrings.ReadString(2672) & Me.GetType().ToString())

        'Colorear el formulario
        Me._formReady = True
        Me._colorizer.ColorearFormulario(Me)

        'Obtener las dimensiones del formulario
        Me._resizer.ObtenerDimensiones(Me._formWidth, Me._formHeight)

        'Realizar el ajuste
        Me._resizer.CambiarTamaño(Me, Me.Width, Me.Height, Me._formWidth, Me._formHeight, True)

        'Asignar el nuevo tamaño, para luego poder detectar los cambios de tamaño y modificar los componentes
        _formWidth = Me.Width
        _formHeight = Me.Height

        'Saber si el usuario puede o no modificar los datos
        Me._canModify = Me._colorizer.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub ApplyTranslation()

        'Traducir el texto
        If _language <> DatabaseHelpers.ResourceStrings.ReadString(2675) Then

            'Traducir los items del formulario
            _formReady = False

            'Conexión al objeto que gestiona las traducciones
            Me._languages = New Utilidades.Idiomas()

            'Lanzar la traducción del formulario
            _languages.TraducirFormulario(Me._dbConnection, Me)

            ' If TraducirFormulario throws, this line is never reached and _formReady stays False.
            _formReady = True

        End If

    End Sub

    ''' <summary>
    ''' Reads from its own database in the startup folder, not from _dbConnection.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim conexion_auxliar As OleDb.OleDbConnection
        Dim utiles_aux As Utilidades.ConexionBD
        Dim drw As DataTableReader = Nothing

        ' Both outputs start empty, so a query that returns no row hands back empty strings.
        disco = ""
        procesador = ""

        'Conexión a la BBDD
        conexion_auxliar = New OleDb.OleDbConnection(DatabaseHelpers.ResourceStrings.ReadString(2696) & Application.StartupPath & DatabaseHelpers.ResourceStrings.ReadString(2789))
        Try
            conexion_auxliar.Open()
            utiles_aux = New Utilidades.ConexionBD(conexion_auxliar)

            'Consultar el disco a instalar
            drw = utiles_aux.ConsultaBD_DataTableReader(DatabaseHelpers.ResourceStrings.ReadString(2820))
            ' Only the first row is read; any further rows are ignored.
            If drw.Read = True Then
                disco = drw.Item(DatabaseHelpers.ResourceStrings.ReadString(2881))
                procesador = drw.Item(DatabaseHelpers.ResourceStrings.ReadString(2892))
            End If

        Finally
            If drw IsNot Nothing Then drw.Close()
            'Cerrar la conexión
            conexion_auxliar.Close()
        End Try

    End Sub
    Public Function obtenerNombreBD() As String
        Dim nombre As String
        nombre = ""
        'Obtener el nombre de la BBDD sin el path
        nombre = Split(IO.Path.GetFileName(Me._dbConnection.DataSource), DatabaseHelpers.ResourceStrings.ReadString(2903))(0)
        'Obtener el nombre de la BBDD en mayúsculas
        nombre = UCase(nombre)

        Return nombre
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on explicit disposal; MyBase.Dispose runs from Finally
            ' even if that step throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
#End Region
End Class
End Namespace
