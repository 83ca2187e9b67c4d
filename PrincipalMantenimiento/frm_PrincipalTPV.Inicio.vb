' Sets up the main point-of-sale form when it starts. lanzarPrincipal opens the local TPV.mdb when
' no connection was supplied, then derives a display name from that connection and applies colours
' and sizing to the form. obtenerNombreBD needs _dbConnection to be set, and lanzarPrincipal also
' needs _databaseName to be set. ResolveTerminalName and TranslateForm stand apart: one rewrites
' _databaseName through a string table, and the other translates the form for two language values
' only.
Imports System.Data.OleDb

Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs _databaseName through a fixed table. Each Case compares it with one string-table entry
    ''' and, on an exact match, replaces it with that entry's paired string. The first matching Case
    ''' wins, and a name that matches none is returned unchanged.
    ''' </summary>
    Friend Function ResolveTerminalName() As String
        Dim nombre As String = _databaseName
        Select Case nombre
            Case Support.StringTable.ReadString(2593)
                nombre = Support.StringTable.ReadString(3293)
            Case Support.StringTable.ReadString(119)
                nombre = Support.StringTable.ReadString(3356)
            Case Support.StringTable.ReadString(2620)
                nombre = Support.StringTable.ReadString(3393)
            Case Support.StringTable.ReadString(2647)
                nombre = Support.StringTable.ReadString(3434)
            Case Support.StringTable.ReadString(2670)
                nombre = Support.StringTable.ReadString(3505)
            Case Support.StringTable.ReadString(2695)
                nombre = Support.StringTable.ReadString(3546)
            Case Support.StringTable.ReadString(2720)
                nombre = Support.StringTable.ReadString(3605)
            Case Support.StringTable.ReadString(2751)
                nombre = Support.StringTable.ReadString(3646)
            Case Support.StringTable.ReadString(2774)
                nombre = Support.StringTable.ReadString(3707)
            Case Support.StringTable.ReadString(2795)
                nombre = Support.StringTable.ReadString(3744)
            Case Support.StringTable.ReadString(2818)
                nombre = Support.StringTable.ReadString(3803)
            Case Support.StringTable.ReadString(2845)
                nombre = Support.StringTable.ReadString(3846)
            Case Support.StringTable.ReadString(2872)
                nombre = Support.StringTable.ReadString(3889)
            Case Support.StringTable.ReadString(2897)
                nombre = Support.StringTable.ReadString(3930)
            Case Support.StringTable.ReadString(2928)
                nombre = Support.StringTable.ReadString(3985)
            Case Support.StringTable.ReadString(2959)
                nombre = Support.StringTable.ReadString(4018)
            Case Support.StringTable.ReadString(2986)
                nombre = Support.StringTable.ReadString(4069)
            Case Support.StringTable.ReadString(3015)
                nombre = Support.StringTable.ReadString(4102)
            Case Support.StringTable.ReadString(3044)
                nombre = Support.StringTable.ReadString(4153)
            Case Support.StringTable.ReadString(3079)
                nombre = Support.StringTable.ReadString(4186)
            Case Support.StringTable.ReadString(3106)
                nombre = Support.StringTable.ReadString(4239)
            Case Support.StringTable.ReadString(3131)
                nombre = Support.StringTable.ReadString(4268)
            Case Support.StringTable.ReadString(3158)
                nombre = Support.StringTable.ReadString(4319)
            Case Support.StringTable.ReadString(3189)
                nombre = Support.StringTable.ReadString(4354)
            Case Support.StringTable.ReadString(3220)
                nombre = Support.StringTable.ReadString(4389)
            Case Support.StringTable.ReadString(3249)
                nombre = Support.StringTable.ReadString(4422)
            Case Support.StringTable.ReadString(3266)
                nombre = Support.StringTable.ReadString(4441)
        End Select
        Return nombre
    End Function

    Private Sub TranslateForm()
        ' Translation runs only when _idioma equals one of these two exact strings.
        If (_idioma = "Español") Or (_idioma = "Español internacional") Then
            ' A new Idiomas instance is stored in _languages on every call and translates this
            ' form's controls through the open connection.
            _languages = New Utilidades.Idiomas()
            _languages.TraducirFormulario(_dbConnection, Me)
        End If

    End Sub

    ''' <summary>
    ''' OpenConnection comes first, when no connection was given, because the name lookup and the
    ''' colouriser both read _dbConnection.
    ''' </summary>
    Public Sub lanzarPrincipal()
        If _dbConnection Is Nothing Then OpenConnection()

        ' _databaseName must not be Nothing here. When its path contains that folder, the order
        ' panel takes the TPV panel's position and shows the same name that Label1 gets below.
        Dim es_pedidos As Boolean = _databaseName.Contains("\ARCHIVOS_MELSAREX\")
        If es_pedidos Then
            PanelMelsaRex.Location = PanelTPV.Location
            PanelTPV.Visible = False
            PanelMelsaRex.Visible = True
            lblNomComercialGS.Text = obtenerNombreBD()
        End If

        Label1.Text = obtenerNombreBD()

        ' The colour settings are looked up by the assembly name, then ".Formularios.", then the
        ' full runtime type name. A subclass of this form would therefore get its own key.
        _colorizer = New Utilidades.Colorear(_dbConnection, _userName, _password, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ".Formularios." & Me.GetType().ToString())
        _colorizer.ColorearFormulario(Me)

        ' Sizing runs after colouring. CambiarTamaño receives both the current Width/Height and
        ' the stored _formWidth/_formHeight, and the stored pair is then replaced with the current
        ' size.
        _resizer.ObtenerDimensiones(_formWidth, _formHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _formWidth, _formHeight)

        'inicializo las dimensiones del form para la proxima vez que cambie el tamaño
        _formWidth = Me.Width
        _formHeight = Me.Height
    End Sub

    Private Sub OpenConnection()
        Dim con As String
        ' The database is always TPV.mdb in the executable's folder, opened through the ACE 12.0
        ' OLE DB provider, so that provider must be installed for Open to succeed.
        con = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\TPV.mdb"
        _dbConnection = New OleDb.OleDbConnection(con)
        ' An exception from Open is rethrown, so the menu does not go on with a closed connection.
        Try
            _dbConnection.Open()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""

        ' Takes the file name from DataSource and keeps the text before its first dot. For
        ' example, C:\Datos\TPV.mdb gives TPV, while a.b.mdb gives a. Throws if _dbConnection is
        ' Nothing.
        nombreBD = Split(IO.Path.GetFileName(_dbConnection.DataSource), ".")(0)
        ' LCase makes this match case-insensitive. For connection strings containing either word,
        ' the connection's Database property replaces the name taken from the file.
        If (LCase(_dbConnection.ConnectionString).Contains("gesbiblio")) Or (LCase(_dbConnection.ConnectionString).Contains("securitybiblio")) Then
            nombreBD = _dbConnection.Database
        End If

        Return nombreBD
    End Function

End Class
