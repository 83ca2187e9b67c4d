' A Windows form where the user types a testimonial and sends it by email, together with details
' read from the company database: company name, licence type and expiry, database name, employee
' and directory counts, region and a company email. There are two constructors. One takes an open
' connection, a sizing helper and a language from the caller. The other reads disco/proc from the
' resource connection string, asks the user for an .mdb file and reads the language from that
' database. Both end in lanzarPrincipal, which builds, colours, resizes and translates the
' controls. Sending first checks the network, then builds an HTML body from resource fragments and
' hands it to ServicioCorreos.EnviarCorreo while a progress bar advances.
Option Explicit On
Imports System.Text.RegularExpressions
Public Class frmTestimonio
    ''' <summary>
    ''' _conexion is the database every query of the form goes through; _conexionInf is created by
    ''' AbroConexionInformes from the resource connection string and is never opened here.
    ''' </summary>
    Private _conexion, _conexionInf As OleDb.OleDbConnection
    Private _redimensionar As Utilidades.Redimensionar
    Private _colores As Utilidades.Colorear
    Private _inicio As Utilidades.VariablesIniciales
    Private _disco As String
    Private _proc As String
    ''' <summary>
    ''' _formW/_formH first receive the dimensions from ObtenerDimensiones, then are overwritten
    ''' with the form's size after CambiarTamaño in lanzarPrincipal.
    ''' </summary>
    Private _formW As Double
    Private _formH As Double
    ''' <summary>
    ''' A value equal to msg_Informacion means no translation is applied, as CambiarIdiomaObjetos
    ''' checks.
    ''' </summary>
    Private _Idioma As String
    Private _rutaLogo As String
    Private _nombreBD As String
    Private _traductor As Utilidades.Idiomas
    Private _colorBorde As Color
    Private _colorletrafr As Color
    ''' <summary>
    ''' Shared reference used by Instance to reuse an open form; FormClosing sets it back to
    ''' Nothing.
    ''' </summary>
    Private Shared _instance As frmTestimonio
    Private _conex As Utilidades.ConexionBD


    ''' <summary>
    ''' Order matters: _conex and _colores need _conexion, obtenerNombreBD reads both _conexion and
    ''' _conex, and lanzarPrincipal must come last because it uses _colores, _redimensionar and
    ''' _Idioma.
    ''' </summary>
    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        MyBase.New()
        _inicio = New Utilidades.VariablesIniciales
        _conexion = conexion

        _conex = New Utilidades.ConexionBD(_conexion)
        _disco = disco
        _proc = proc

        _colores = New Utilidades.Colorear(_conexion, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & My.Resources.Vacio & Me.GetType.ToString)
        _redimensionar = tamaño

        _Idioma = idiomaTrad

        _rutaLogo = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub
    ' constructor cuando se carga desde el menú
    Sub New()
        MyBase.New()
        _inicio = New Utilidades.VariablesIniciales

        ' disco and proc come from the first row of SelDiscoEmp on the resource connection and
        ' stay empty when there is no row.
        ObtenerDisco_Procesador(_disco, _proc)
        CadenaConexion()
        ' A cancelled database dialog leaves _conexion Nothing: the form is not built.
        If _conexion Is Nothing Then Throw New OperationCanceledException()
        _conex = New Utilidades.ConexionBD(_conexion)

        _redimensionar = New Utilidades.Redimensionar(_conexion, _disco, _proc)
        _colores = New Utilidades.Colorear(_conexion, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & My.Resources.Vacio & Me.GetType.ToString)

        _rutaLogo = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()

        ' Starts with the "no translation" marker and is replaced only when the company row exists
        ' and its language column is not null.
        _Idioma = My.Resources.msg_Informacion
        Dim mdr As DataTableReader = _conex.ConsultaBD_DataTableReader(My.Resources.SelIdiomaEmpresa)
        If (mdr.Read()) Then
            _Idioma = IIf(IsDBNull(mdr.Item(My.Resources.Idioma)), My.Resources.msg_Informacion, mdr.Item(My.Resources.Idioma))
        End If
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' When a form is already open, it is activated and returned and the new arguments are ignored;
    ''' otherwise the five-argument constructor builds one.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frmTestimonio
        Get
            If _instance Is Nothing Then
                _instance = New frmTestimonio(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' Both constructors call this as their last step; the controls exist only after
    ''' InitializeComponent, so colouring, resizing and translation must follow it.
    ''' </summary>
    Sub lanzarPrincipal()
        Me.InitializeComponent()

        _colores.ColorearFormulario(Me)
        _redimensionar.ObtenerDimensiones(_formW, _formH)
        _redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, _formW, _formH, True)
        _formW = Me.Width
        _formH = Me.Height

        CambiarIdiomaObjetos()

        ' Color de la letra del formulario
        _colorletrafr = _colores.Obtenercolorletra
        ' Color del borde de cmdsalir
        _colorBorde = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    ''' <summary>
    ''' The translator is created and applied only when _Idioma differs from msg_Informacion, and it
    ''' reads from _conexion.
    ''' </summary>
    Private Sub CambiarIdiomaObjetos()

        If _Idioma <> My.Resources.msg_Informacion Then
            _traductor = New Utilidades.Idiomas
            _traductor.TraducirFormulario(_conexion, Me)

        End If

    End Sub

    ' Métodos y eventos
    Sub AbroConexionInformes()
        _conexionInf = New OleDb.OleDbConnection(My.Resources.CadenaConexion)
    End Sub

    ''' <summary>
    ''' _conexion is assigned only when the user confirms a non-empty path, which is appended to
    ''' StrCadenaAccesoP to form the connection string; a cancelled dialog leaves it Nothing for the
    ''' constructor's check.
    ''' </summary>
    Private Sub CadenaConexion()
        ' Código para localizar automáticamente la base de datos
        ' mediante un cuadro de dialogo para localizar la ruta
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Title = "Localización de Base de Datos"
        openFileDialog1.InitialDirectory = "C:\Mis documentos"
        openFileDialog1.Filter = "Base de datos (*.mdb)|*.mdb|Todos los archivos (*.*)|*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim ruta As String = openFileDialog1.FileName
                If ruta.Length > 0 Then
                    Dim cadenaAcceso As String = My.Resources.StrCadenaAccesoP & ruta
                    _conexion = New OleDb.OleDbConnection(cadenaAcceso)
                    ' A failed Open is passed on to the outer block, which shows the message.
                    Try
                        _conexion.Open()

                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show(My.Resources.strMsgBDErrorLocalizar & ex.Message)
            End Try
        Else

        End If
    End Sub

    ''' <summary>
    ''' Takes the file name of DataSource and keeps the text before the first SeparadorExtension, so
    ''' a name A&lt;sep&gt;B gives "A". When the lower-cased connection string contains Bd_accD or
    ''' Bd_accessD, Database is used instead. The result is always upper case.
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim nombre As String = ""
        nombre = Split(IO.Path.GetFileName(_conexion.DataSource), My.Resources.SeparadorExtension)(0)
        If LCase(_conex._conexion.ConnectionString).Contains(My.Resources.Bd_accD) Or LCase(_conex._conexion.ConnectionString).Contains(My.Resources.Bd_accessD) Then
            nombre = _conexion.Database
        End If
        Return UCase(nombre)
    End Function

    ''' <summary>
    ''' Both outputs are reset to empty first, so they come back empty when no row is found. Open
    ''' sits before the Try, so a failed open propagates with nothing to close, while a failing
    ''' query still closes the connection in Finally.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        disco = ""
        procesador = ""
        Dim cadena As String = My.Resources.CadenaConexion
        Dim conexion As New OleDb.OleDbConnection(cadena)
        conexion.Open()
        Try
            Dim conex As New Utilidades.ConexionBD(conexion)

            Dim mdr As DataTableReader = conex.ConsultaBD_DataTableReader(My.Resources.SelDiscoEmp)
            If mdr.Read Then
                disco = mdr.Item(My.Resources.Disco)
                procesador = mdr.Item(My.Resources.Team)
            End If
        Finally
            conexion.Close()
        End Try
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()

    End Sub

    Private Sub frmTestimonio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rebuilds _conex on _conexion, replacing the one made in the constructor.
        _conex = New Utilidades.ConexionBD(_conexion)

        Dim msdr As DataTableReader
        ' Places the company-name label directly to the right of Label6.
        lblNomempresa.Left = Label6.Left + Label6.Width
        msdr = _conex.ConsultaBD_DataTableReader(My.Resources.SelNombreEmp)
        ' Nombre de la empresa
        If (msdr.Read()) Then
            ' A null company name shows as Vacio.
            lblNomempresa.Text = IIf(IsDBNull(msdr.Item(My.Resources.EmpresaNom)), My.Resources.Vacio, msdr.Item(My.Resources.EmpresaNom))

        End If
        msdr.Close()
        ' The progress panel takes the button frame's position; EnviarTestimonio shows it only
        ' while sending.
        Panel4.Location = fr_botones.Location
    End Sub

    Private Sub txtConsulta_TextChanged(sender As Object, e As EventArgs) Handles txtConsulta.TextChanged
        ' Shows the character count followed by the StrCarcteres text, updated on every change.
        lblCararac.Text = txtConsulta.Text.Length & My.Resources.StrCarcteres

    End Sub

    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click

        ' Only a zero-length text blocks sending; text made only of spaces is still sent.
        If txtConsulta.Text.Length = 0 Then
            MsgBox(My.Resources.SerInferior, MsgBoxStyle.Critical)
            txtConsulta.Focus()
        Else

            EnviarTestimonio()

        End If

    End Sub

    Private Sub txtConsulta_GotFocus(sender As Object, e As EventArgs) Handles txtConsulta.GotFocus
        ' sender is typed Object, so BackColor is resolved late-bound at run time; only
        ' txtConsulta is wired here.
        sender.BackColor = _colores.ObtenerColor_Foco
    End Sub

    Private Sub txtConsulta_LostFocus(sender As Object, e As EventArgs) Handles txtConsulta.LostFocus
        sender.BackColor = _colores.ObtenercolorTextBox

    End Sub

    Private Sub frmTestimonio_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference makes the next Instance call build a new form instead of
        ' activating a closed one.
        _instance = Nothing
    End Sub

    Private Sub frmTestimonio_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtConsulta.Focus()

    End Sub

    ''' <summary>
    ''' The progress value goes 0, +2, +2, +2, then +2 from whichever of the three name branches
    ''' runs, and +4 after sending, ending at 12.
    ''' </summary>
    Private Sub EnviarTestimonio()
        If HayConexionInternet() Then
            Panel4.Visible = True
            progreso.Value = 0
            progreso.Value += 2 'inicializar barra de progreso
            Dim consulta, Titulo, nomempresa, pais, tipoLic, fechCadulca, autorizado As String
            consulta = ""
            Titulo = ""
            nomempresa = "" ' nombre de la empresa
            ' The country comes from the machine's current region, not from the database.
            pais = System.Globalization.RegionInfo.CurrentRegion.EnglishName
            tipoLic = My.Resources.Est
            autorizado = My.Resources.Ind

            ' autorizado starts as Ind and becomes PermanenteMayus only when the box is checked.
            If chkAutorizar.Checked = True Then
                autorizado = My.Resources.PermanenteMayus
            End If

            Dim mdr As DataTableReader = _conex.ConsultaBD_DataTableReader(My.Resources.SelNombreEmp)
            If (mdr.Read()) Then
                ' consulta holds the company name here; after cleaning, it goes to EnviarCorreo
                ' and into the body.
                consulta = IIf(IsDBNull(mdr.Item(My.Resources.EmpresaNom)), My.Resources.Vacio, mdr.Item(My.Resources.EmpresaNom))

            End If

            consulta = consulta.Replace(My.Resources.Par, "")
            ' FormD splits accented letters into a base letter plus a separate combining mark
            ' before the Reflexion pattern is applied.
            consulta = consulta.Normalize(System.Text.NormalizationForm.FormD)
            Dim reg As New System.Text.RegularExpressions.Regex(My.Resources.Reflexion)
            consulta = reg.Replace(consulta, "")

            ' The query text is built by appending _disco, _proc and Barra; nomempresa stays empty
            ' when no row is found.
            mdr = _conex.ConsultaBD_DataTableReader(My.Resources.SelDatconexEmp & _disco & _proc & My.Resources.Barra)
            If (mdr.Read()) Then
                nomempresa = mdr.Item(My.Resources.NomEmpresaConex)

            End If
            ' subo la barra de progreso
            progreso.Value += 2
            Titulo = "Testimonio"
            Dim ut As Utilidades.Utilidades1
            ut = New Utilidades.Utilidades1(_conex, _disco, _proc, _nombreBD, Application.StartupPath)
            ' obtengo el tipo de licencia
            Dim licencia As Integer
            licencia = ut.ObtenerTipoLic
            ' asigno a la cadena tipolic el valor de licencia
            Select Case licencia
                Case Utilidades.Licencia.Evaluacion
                    tipoLic = My.Resources.Est
                Case Utilidades.Licencia.MultiUsuario
                    tipoLic = My.Resources.MU
                Case Utilidades.Licencia.Expansion
                    tipoLic = My.Resources.Ex
                Case Utilidades.Licencia.Academica
                    tipoLic = My.Resources.Academica
                Case Utilidades.Licencia.Evento
                    tipoLic = My.Resources.Evento
                Case Utilidades.Licencia.NoMantenimiento
                    tipoLic = My.Resources.NoMant
                Case Else
                    tipoLic = My.Resources.SinLic
            End Select

            ' si es licencia mono la fecha de caduc es indefinida
            If licencia = Utilidades.Licencia.Monousuario Then
                fechCadulca = My.Resources.Indefinida
                ' en cualquier otro caso hay fecha de caducidad.
            Else
                fechCadulca = (ut.ObtenerFechaCaducidad.ToShortDateString)
            End If

            ' obtengo nombre de la bd
            Dim baseDatos, particion, filewebconfig As String
            baseDatos = _nombreBD
            ' An exact match with strAntiguo swaps the name for NombreBDAntiguo. The branches
            ' below test _nombreBD, not baseDatos. A name ABC followed by strNuevo becomes
            ' PrefijoNuevo & "ABC" with WebConfigNuevo; a name that merely contains strAntiguo
            ' uses the Antiguo config; any other name keeps WebConfigDefecto.
            If _nombreBD = My.Resources.strAntiguo Then
                baseDatos = My.Resources.NombreBDAntiguo
            End If
            progreso.Value += 2
            particion = ""
            filewebconfig = My.Resources.WebConfigDefecto
            If (_nombreBD.Contains(My.Resources.strNuevo)) Then
                baseDatos = Replace(baseDatos, My.Resources.strNuevo, "")
                baseDatos = My.Resources.PrefijoNuevo & baseDatos
                filewebconfig = My.Resources.WebConfigNuevo
                progreso.Value += 2
            ElseIf _nombreBD.Contains(My.Resources.strAntiguo) Then
                filewebconfig = My.Resources.Antiguo
                progreso.Value += 2
            Else
                progreso.Value += 2
            End If
            Dim directorios, emailEmpresa, empleados, body As String
            directorios = CStr(obtenerNumDirectorios())
            emailEmpresa = obtenerEmailEmpresa()
            empleados = CStr(obtenerNumEmpleados())

            ' Each Html resource fragment comes right before its value. The user's text goes in as
            ' typed, and the date uses CStr, so its format follows the current culture.
            body = My.Resources.HtmlInicio & lblNomempresa.Text &
                My.Resources.HtmlBaseDatos & baseDatos &
                My.Resources.HtmlBaseDatos2 & baseDatos &
                My.Resources.FondoDe & consulta &
                My.Resources.HtmlConsulta & txtConsulta.Text &
                My.Resources.HtmlFecha & CStr(DateTime.Now) &
                My.Resources.HtmlAutoriza & autorizado &
                My.Resources.HtmlEmpresaBD & nomempresa &
                My.Resources.HtmlPais & pais &
                My.Resources.HtmlLicencia & tipoLic &
                My.Resources.HtmlDisco & _disco &
                My.Resources.HtmlProcesador & _proc &
                My.Resources.HtmlCaducidad & fechCadulca &
                My.Resources.HtmlEmpleados & empleados &
                My.Resources.HtmlDirectorios & directorios &
                My.Resources.HtmlEmail & emailEmpresa &
                My.Resources.HtmlFin

            ' Envío del correo
            Dim colaboraciones As New ServicioCorreos.EnviarCorreo(_conex, consulta, My.Resources.Ir & baseDatos & My.Resources.FondoDe & consulta, body, filewebconfig, Nothing, "", My.Resources.ModuloTestimonio)
            ' After this call returns, the bar gets its last step and the progress panel and
            ' lblInfoNoDatos are hidden.
            colaboraciones.EnviarAsistencia()
            progreso.Value += 4
            Panel4.Visible = False
            lblInfoNoDatos.Visible = False
        Else
            ' Without network or ping reply, only this message appears and no database query or
            ' email is made.
            MsgBox(My.Resources.MsgConex, MsgBoxStyle.Information, My.Resources.MsgActualizador)
        End If
    End Sub

    Sub CrearArchivo(cadena As String)


    End Sub

    ' dado el valor de disco y procesador obtiene el número de empleados que hay en esa bd
    Friend Function obtenerNumEmpleados() As Long

        Dim sdr As DataTableReader
        Dim numEmpleados As Long = 0

        ' With no row the count stays 0; Val reads only the leading number of the value, so
        ' "12abc" gives 12.
        sdr = _conex.ConsultaBD_DataTableReader(My.Resources.SelNumEmpleados & _disco & _proc & My.Resources.Barra)
        If sdr.Read Then
            numEmpleados = CLng(Val(sdr.Item(My.Resources.NumEmpleados)))
        End If
        sdr.Close()

        Return numEmpleados

    End Function

    Friend Function obtenerNumDirectorios() As Long

        Dim numDirectorios As Long = 0
        Dim sSQl As String = My.Resources.SelNumDirectorios
        Dim condicion As String = ""

        ' condicion is empty, so the query runs exactly as SelNumDirectorios; a missing row or
        ' null column gives 0.
        Dim sdr As DataTableReader = _conex.ConsultaBD_DataTableReader(sSQl & condicion)
        If sdr.Read Then
            If IsDBNull(sdr.Item(My.Resources.NumDirectorios)) = False Then
                numDirectorios = CLng(sdr.Item(My.Resources.NumDirectorios))
            End If
        End If
        sdr.Close()

        Return numDirectorios

    End Function

    ' devuelve una dirección de correo a partir de disco - procesador
    Friend Function obtenerEmailEmpresa() As String

        Dim objUtil As New Utilidades.VariablesIniciales
        Dim usuarioCorreo As String = ""
        Dim domEmpresa As String = ""
        ' usuarioCorreo is passed to localizarProcesador and then appended after _disco in the
        ' query; the returned domEmpresa is not used further.
        domEmpresa = objUtil.localizarProcesador(usuarioCorreo)
        ' valor que se va a devolver
        Dim email As String = ""
        Dim sSQl As String = My.Resources.SelectEmailEmpresa & _disco & usuarioCorreo & My.Resources.Barra

        Dim sdr As DataTableReader = _conex.ConsultaBD_DataTableReader(sSQl)
        ' The result stays empty when there is no row or the column is null.
        If sdr.Read Then
            If IsDBNull(sdr.Item(My.Resources.EmailEmpresa)) = False Then
                email = CStr(sdr.Item(My.Resources.EmailEmpresa))
            End If
        End If
        sdr.Close()

        Return email
    End Function

    Private Function HayConexionInternet() As Boolean
        Dim R As Boolean = False
        If My.Computer.Network.IsAvailable Then
            ' Returns True only when a network is available and PingWeb answers within 1000
            ' milliseconds.
            If My.Computer.Network.Ping(My.Resources.PingWeb, 1000) Then
                R = True
            End If
        End If
        Return R
    End Function

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        ' Clicking the title image shows the executing assembly's name.
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        lblDll.Visible = True
    End Sub
End Class
