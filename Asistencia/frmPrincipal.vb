' Collects a technical support request (a query or a fault report), gathers company, licence and
' user-count data from the database, and emails it with a plain-text attachment. It also offers a
' WhatsApp Web contact link. The form is built in one of two ways: from a caller's connection
' through the shared Instance property, or, with no arguments, by reading disk and processor
' values and asking the user for a database file. Both constructors must set cn, con, Colorear and
' tab before lanzarPrincipal, which creates, colours, resizes and translates the controls. The
' disco and proc fields are joined into a database name that prefixes several queries, so they
' must be filled before any send.
Imports System.Data.OleDb

Public Class frmPrincipal
    ''' <summary>
    ''' Query helper that wraps cn; the Load handler rebuilds it on the same connection.
    ''' </summary>
    Dim con As Utilidades.ConexionBD
    ''' <summary>
    ''' Main database connection; every query in the form goes through it by way of con.
    ''' </summary>
    Dim cn As OleDbConnection
    ''' <summary>
    ''' Report connection, created from GlobalVariables.conKeyInfo by AbroConexionInformes but not
    ''' opened here.
    ''' </summary>
    Dim cnInforme As OleDbConnection
    Dim tab As Utilidades.Redimensionar
    Dim Colorear As Utilidades.Colorear
    Dim VAR As Utilidades.VariablesIniciales
    ''' <summary>
    ''' Together with proc, forms a database name: queries use disco &amp; proc &amp; ".dbo.Table"
    ''' as a three-part name.
    ''' </summary>
    Dim disco As String
    Dim proc As String
    ''' <summary>
    ''' Last applied form size; the resize handlers scale from these values, and lanzarPrincipal
    ''' seeds them.
    ''' </summary>
    Dim ancho As Double
    Dim alto As Double
    Dim dbSegura As String
    ''' <summary>
    ''' Language code; any value other than "ESP" causes the form to be translated at startup.
    ''' </summary>
    Dim idiomaBD As String
    ''' <summary>
    ''' Upper-case name of the active database, from obtenerNombreBD; whether it contains "SESION"
    ''' or "DIRLOCAL" decides the email header, the reported database name and the WhatsApp number.
    ''' </summary>
    Dim NombreBaseDatos As String
    Dim Idioma As Utilidades.Idiomas
    Dim ColorLetra As System.Drawing.Color
    Dim ColorBorde As System.Drawing.Color
    ''' <summary>
    ''' Single shared form handed out by Instance; the exit button clears it so the next call builds
    ''' a new form.
    ''' </summary>
    Private Shared _frmInstance As frmPrincipal

#Region "Constructores"
    ''' <summary>
    ''' Used through Instance: takes an existing connection, sizing helper and language code, so no
    ''' file dialog or language lookup is needed.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection,
                   disco As String,
                   proc As String,
                   tamaño As Utilidades.Redimensionar,
                   idiomaTrad As String)

        VAR = New Utilidades.VariablesIniciales
        cn = conexion
        con = New Utilidades.ConexionBD(cn)

        Me.disco = disco
        Me.proc = proc
        ' Aquí se van a generar problemas de visualizo a definir los colores de cada módulo que subamos a producción.
        Colorear = New Utilidades.Colorear(cn, disco, proc, Reflection.Assembly.GetExecutingAssembly().GetName().Name & ".Interfase." & Me.GetType.ToString)
        tab = tamaño
        Me.idiomaBD = idiomaTrad
        dbSegura = disco & proc
        AbroConexionInformes()

        ' Must come after con is built, since obtenerNombreBD reads its connection string;
        ' lanzarPrincipal follows because it needs Colorear, tab and idiomaBD already set.
        NombreBaseDatos = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Standalone start: reads disk and processor from the administration database, lets the user
    ''' pick an .mdb file and takes the language from Config_idioma.
    ''' </summary>
    Public Sub New()

        VAR = New Utilidades.VariablesIniciales
        ' Fills the disco and proc fields; both stay empty strings when the administracion table
        ' has no row.
        ObtenerDisco_Procesador(disco, proc)
        ' Must run before con is built, because ConexionBD wraps cn. A cancelled dialog leaves cn
        ' Nothing: the form is not built.
        AbroConexion()
        If cn Is Nothing Then Throw New OperationCanceledException()

        con = New Utilidades.ConexionBD(cn)
        ' Here the sizing helper is built from the chosen database instead of being passed in.
        tab = New Utilidades.Redimensionar(cn, disco, proc)
        ' Aquí se van a generar problemas de visualizo a definir los colores de cada módulo que subamos a producción.
        Colorear = New Utilidades.Colorear(cn, disco, proc, Reflection.Assembly.GetExecutingAssembly().GetName().Name & ".Interfase." & Me.GetType.ToString)
        dbSegura = disco & proc
        AbroConexionInformes()

        NombreBaseDatos = obtenerNombreBD()
        ' Default language; it is kept when Config_idioma is empty or its EMPRESA_IDIO is null,
        ' and otherwise replaced by the first row's value.
        idiomaBD = "ESP"
        Dim Lector As DataTableReader = con.ConsultaBD_DataTableReader("select * from Config_idioma")

        If Lector.Read Then
            idiomaBD = IIf(IsDBNull(Lector("EMPRESA_IDIO")), "ESP", Lector("EMPRESA_IDIO"))
        End If
        lanzarPrincipal()
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Clearing the shared instance first makes the next Instance call create a new form
        ' instead of activating a closed one.
        _frmInstance = Nothing
        Me.Close()
    End Sub

#End Region

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rebuilds the query helper on the same cn after InitializeComponent has run; the
        ' connection itself does not change.
        con = New Utilidades.ConexionBD(cn)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()

        ' Places the progress panel, which is shown during sending, exactly over the button frame
        ' so that it covers it.
        Panel4.Location = fr_botones.Location
        Label5.BackColor = Colorear.ObtenerColor_Foco
        Label2.BackColor = Colorear.ObtenerColor_Foco
        Label4.BackColor = Colorear.ObtenerColor_Foco
    End Sub

    Private Sub txtConsulta_GotFocus(sender As Object, e As EventArgs) Handles txtConsulta.GotFocus
        ' Late-bound on sender, which relies on Option Strict Off; the focused box takes the focus
        ' colour and LostFocus restores the normal text-box colour.
        sender.BackColor = Colorear.ObtenerColor_Foco
    End Sub

    Private Sub txtConsulta_LostFocus(sender As Object, e As EventArgs) Handles txtConsulta.LostFocus
        sender.BackColor = Colorear.ObtenercolorTextBox
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The details panel opens only after one of the two request types has been chosen.
        If optConsulta.Checked Or optAveria.Checked Then
            Panel2.Visible = True
        End If
    End Sub

    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        ' The address is checked before anything is sent; lblEmailNoValido stays visible until
        ' txtEmail_TextChanged hides it on the next edit.
        If IsValidEmail(txtEmail.Text) Then
            envioCorreo()
        Else
            lblEmailNoValido.Visible = True
        End If

    End Sub

    Public Function IsValidEmail(email As String) As Boolean
        If email <> String.Empty Then

            Dim sExpression As String = "^([0-9a-zA-Z]([-.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$"
            Dim objRegExp As New System.Text.RegularExpressions.Regex(sExpression)
            Dim match As System.Text.RegularExpressions.Match = objRegExp.Match(email)

            ' A failed Match has no captures, so Captures.Count > 0 is true exactly when the
            ' pattern matched.
            Return match.Captures.Count > 0
        End If
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The description needs 11 or more characters before the email panel appears; shorter text
        ' just gets the focus back.
        If txtConsulta.Text.Length > 10 Then
            Panel3.Visible = True
        Else
            txtConsulta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when ComprobarConectividad succeeds. It builds the HTML body and a text
    ''' attachment, then sends them through ServicioCorreos. The progress bar moves in steps of 10,
    ''' 10, 10, 10 and 20, reaching 60 before the panel is hidden.
    ''' </summary>
    Private Sub envioCorreo()

        If ComprobarConectividad() Then
            Panel4.Visible = True
            progreso.Value = 0

            progreso.Value += 10
            Dim telefono As String = ""
            Dim provincia As String = ""
            Dim pais As String = System.Globalization.RegionInfo.CurrentRegion.EnglishName
            Dim LicenciaTexto As String = "Sin licencia"
            Dim rdr As DataTableReader = con.ConsultaBD_DataTableReader("select * from Empresa")
            If rdr.Read Then
                telefono = IIf(IsDBNull(rdr("EMPRESA_TLF")), "", rdr("EMPRESA_TLF"))
            End If
            ' Strips spaces and accents from the company phone: FormKD splits a character such as
            ' "é" into "e" plus a combining mark, and the regex then deletes the marks. The result
            ' identifies the company in the body, in the subject and in the EnviarCorreo call.
            telefono = telefono.Replace(" ", "")
            telefono = telefono.Normalize(System.Text.NormalizationForm.FormKD)
            Dim marcasDiacriticas As New System.Text.RegularExpressions.Regex("\p{IsCombiningDiacriticalMarks}+")
            telefono = marcasDiacriticas.Replace(telefono, "")

            rdr = con.ConsultaBD_DataTableReader("select DLL_PROVINCIA_TEXTO from " & disco & proc & ".dbo.DirProvinciasTexto where DLL_PROVINCIA=5")

            ' Only the first row of the province lookup is used; with no row, provincia stays "".
            If rdr.Read Then
                provincia = rdr("DLL_PROVINCIA_TEXTO")
            End If
            progreso.Value += 10

            Dim tipoMensaje As String = ""
            If optConsulta.Checked Then
                tipoMensaje = "PETICION"
            ElseIf (optAveria.Checked) Then
                tipoMensaje = "AVERIA"
            End If

            Dim util As New Utilidades.Utilidades1(con, disco, proc, NombreBaseDatos, Application.StartupPath)
            Dim rcvUtil As Integer = util.ObtenerTipoLic
            ' Maps licence codes to labels: any code other than 0 to 4 or 8, such as 5, falls into
            ' Case Else. Codes 0 and 1 both read as unlicensed, with a trailing space for 1.
            Select Case rcvUtil
                Case 0
                    LicenciaTexto = "Sin licencia"
                Case 1
                    LicenciaTexto = "Sin licencia "
                Case 2
                    LicenciaTexto = "Evaluación"
                Case 3
                    LicenciaTexto = "Temporal"
                Case 4
                    LicenciaTexto = "Permanente"
                Case 8
                    LicenciaTexto = "Licencia Anual"
                Case Else
                    LicenciaTexto = "Licencia Perpetua Actualizable"
            End Select

            Dim fechaCadu As String
            ' Only code 0 skips ObtenerFechaCaducidad and reports "Sin fecha".
            If rcvUtil = 0 Then
                fechaCadu = "Sin fecha"
            Else
                fechaCadu = util.ObtenerFechaCaducidad.ToShortDateString
            End If

            Dim BD As String = NombreBaseDatos
            ' DIRLOCAL is reported as MAIN; the Contains checks below still test NombreBaseDatos,
            ' so this case also gets the local-area header.
            If NombreBaseDatos = "DIRLOCAL" Then
                BD = "MAIN"
            End If

            progreso.Value += 10
            Dim mensajeCab As String = "<p>Tiene un nuevo mensaje de soporte.</p> <p>"

            ' Renames session databases: "ABCSESION" loses "SESION" and gains the prefix "SE",
            ' giving "SEABC", and the header says the request comes from a demo.
            If NombreBaseDatos.Contains("SESION") Then
                BD = Replace(BD, "SESION", "")
                BD = "SE" & BD

                mensajeCab = "<p>Tiene una nueva solicitud de soporte de una demo.</p> <p>"
                progreso.Value += 10
            ElseIf (NombreBaseDatos.Contains("DIRLOCAL")) Then
                mensajeCab = "<p>Tiene un nuevo mensaje de soporte del área local.</p> <p>"
                progreso.Value += 10
            Else
                progreso.Value += 10
            End If

            ' The three values are gathered before the body is built; each reads only the first
            ' row of its query.
            Dim usuariosMelritix As String = CStr(contarUsuariosMelritix())
            Dim licenciaRegistrada As String = ComprobarLicencia()
            Dim usuariosOnline As String = CStr(contarUsuariosOnline())


            Dim cadena As String = "<html  xmlns=""http://www.w3.org/1999/xhtml"">" &
                                       "<head>" &
                                           "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" />" &
                                           "<title>" & "ASISTENCIA TECNICA" & "</title>" &
                                           "<meta http-equiv=""Content-Type"" content=""text/html;charset=UTF-8"">" &
                                           "<style type=""text/css"">body {width:90%;height:*;margin-left:20px;}</style>" &
                                       "</head>" &
                                       "<body style=""color:black;font-size:14px;font-family:Calibri;width:90%;"">" &
                                           "<div style=""width:90%;height:*;font-size:14px;font-family:Calibri;"">" &
                                               "<p> EMPRESA :" & telefono & "</p>" &
                                               "<p> EMAIL :" & txtEmail.Text & "</p>" &
                                               "<br/><br/>" &
                                               "Los detalles de mensaje son los siguientes: " &
                                               "<table style=""width:80%;font-size:14px;font-family:Calibri;"">" &
                                               "<tr><td>Base de Datos: </td><td>" & BD & "</td></tr>" &
                                               "<tr><td>Cliente: </td><td>" & BD & " " & telefono & "</td></tr>" &
                                               "<tr><td>Descripcion Mensaje: </td><td>" & txtConsulta.Text & "</td></tr>" &
                                               "<tr><td>Fecha: </td><td>" & DateTime.Now & "</td></tr>" &
                                               "<tr><td>Provincia: </td><td>" & provincia & "</td></tr>" &
                                               "<tr><td>Telefono: </td> <td> " & txtTelefono.Text & "</td></tr>" &
                                               "<tr><td>Pais: </td><td>" & pais & "</td></tr>" &
                                               "<tr><td>Licencia: </td><td>" & LicenciaTexto & "</td></tr>" &
                                               "<tr><td>Disco: </td><td>" & disco & "</td></tr>" &
                                               "<tr><td>Procesador: </td><td>" & proc & "</td></tr>" &
                                               "<tr><td>Fecha Caducidad: </td><td>" & fechaCadu & "</td></tr>" &
                                               "<tr><td>Num Usuarios Online: </td><td>" & usuariosOnline & "</td></tr>" &
                                               "<tr><td>Num Usuarios Melritix: </td><td>" & usuariosMelritix & "</td></tr>" &
                                               "<tr><td>Tipo Licencia: </td><td>" & licenciaRegistrada &
                                               "</td></tr></table>" &
                                           "</div>" &
                                       "</body>" &
                                   "</html>"
            ' The attachment holds the email address, the reported database name and the
            ' description, one per line.
            Dim cadenaSoloTexto As String = txtEmail.Text & vbNewLine &
                                           BD & vbNewLine &
                                           txtConsulta.Text & vbNewLine
            CrearArchivo(cadenaSoloTexto)
            Dim adjunto As New List(Of String) 'Se le pasa el archivo para adjuntarlo al correo 

            adjunto.Add(Application.StartupPath & "\" & txtEmail.Text.Split("@")(0) & ".txt")

            ' The cleaned company phone is passed as an argument and also appears in the subject
            ' "Asistencia técnica <BD> <telefono>".
            Dim correo As New ServicioCorreos.EnviarCorreo(con,
                                                      telefono,
                                                      "Asistencia técnica " & BD & " " & telefono,
                                                      cadena,
                                                      mensajeCab,
                                                      adjunto, "", "EL TELEFONO DEL CLIENTE ES ")
            correo.EnviarAsistencia()
            progreso.Value += 20
            Panel4.Visible = False
            lblInfoNoDatos.Visible = True
        Else
            MsgBox("No tiene conexión a internet. Revíselo e intentelo de nuevo.", MsgBoxStyle.Exclamation, "Asistencia técnica")
        End If
    End Sub

    ''' <summary>
    ''' Deletes any earlier file with the same name first, so the attachment holds only the current
    ''' request.
    ''' </summary>
    Public Sub CrearArchivo(cadena As String)
        Dim nombreArchivo As String = Application.StartupPath & "\" & txtEmail.Text.Split("@")(0) & ".txt"
        If System.IO.File.Exists(nombreArchivo) = True Then
            System.IO.File.Delete(nombreArchivo)
        End If

        Dim fs As System.IO.FileStream = System.IO.File.Create(nombreArchivo)
        ' GetBytes returns only the encoded text; the constructor flag governs the preamble, which
        ' is not written here, so the file has no byte order mark.
        Dim info As Byte() = (New System.Text.UTF8Encoding(True)).GetBytes(cadena)
        fs.Write(info, 0, info.Length)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Counts the IdentificadasApp rows tagged USUONLINE in the disco &amp; proc database; Val
    ''' turns a non-numeric value into 0, and no row also gives 0.
    ''' </summary>
    Friend Function contarUsuariosOnline() As Long
        Dim retorno As Long = 0
        Dim rdr As DataTableReader = con.ConsultaBD_DataTableReader("SELECT count(*) as Contados FROM " & disco & proc & ".dbo.IdentificadasApp where CALC_PRODUCTO = 'USUONLINE'")
        If rdr.Read Then
            retorno = CLng(Val(rdr("Contados")))
        End If
        rdr.Close()
        Return retorno
    End Function

    Friend Function contarUsuariosMelritix() As Long
        Dim retorno As Long = 0
        Dim rdr As DataTableReader = con.ConsultaBD_DataTableReader("SELECT COUNT(*) as Contados FROM Programas where CDS<>0 and Eliminar=0 ")
        If rdr.Read Then
            ' IsDBNull returns a Boolean; comparing it to 0 holds when it is False, that is, when
            ' the count is not null.
            If IsDBNull(rdr("Contados")) = 0 Then
                retorno = rdr("Contados")
            End If
        End If
        rdr.Close()
        Return retorno
    End Function

    ''' <summary>
    ''' The query's database name joins the field Me.disco with licencia as it stands after
    ''' localizarProcesador; that call's return value goes to the local disco, which hides the field
    ''' and is not used in the query. The method returns the first row's "type" value, or "" when
    ''' there is no row or the value is null.
    ''' </summary>
    Friend Function ComprobarLicencia() As String
        Dim vars As New Utilidades.VariablesIniciales
        Dim licencia As String = ""
        Dim disco As String = ""

        disco = vars.localizarProcesador(licencia)

        Dim retorno As String = ""
        Dim ordenSQL As String = "select * from " & Me.disco & licencia & ".dbo.Licencias"
        Dim rdr As DataTableReader = con.ConsultaBD_DataTableReader(ordenSQL)
        If rdr.Read Then
            If IsDBNull(rdr("type")) = 0 Then
                retorno = rdr("type")
            End If
        End If
        rdr.Close()
        Return retorno
    End Function

    Private Function ComprobarConectividad() As Boolean
        Dim retorno As Boolean = False
        ' Both checks must pass: a network must be available, and the host named by the
        ' ServidorConectividad app setting must answer a ping within 200 ms.
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping(Configuration.ConfigurationManager.AppSettings("ServidorConectividad"), 200) Then
                retorno = True
            End If
        End If

        Return retorno
    End Function


    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged
        lblEmailNoValido.Visible = False

    End Sub

    Private Sub frHijo_Paint(sender As Object, e As PaintEventArgs) Handles frHijo.Paint

    End Sub

    ''' <summary>
    ''' One handler serves Label1 and Label3, resetting their background to transparent on every
    ''' paint through a late-bound call.
    ''' </summary>
    Private Sub Label1_Paint(sender As Object, e As PaintEventArgs) Handles Label1.Paint, Label3.Paint
        sender.backColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Builds a WhatsApp Web link. The number keeps only '+' and digits, so "+34 600-000" becomes
    ''' "+34600000", and only the spaces in the text become %20. The link is started as a process,
    ''' and then the form closes.
    ''' </summary>
    Public Sub EnvioMensaje(prefijo As String, telefono As String, mensaje As String)
        Dim tlf As String = prefijo & telefono
        tlf = System.Text.RegularExpressions.Regex.Replace(tlf, "[^+0-9]", String.Empty)
        mensaje = mensaje.Replace(" ", "%20")
        Diagnostics.Process.Start("https://web.whatsapp.com/send?phone=" & tlf & "&text=" & mensaje)
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click, Label9.Click
        Dim mensaje As String = "Hola, quisiera ponerme en contacto con Soporte Norte con el mensaje: "
        Dim telefono As String = "600000000"

        ' Picks the number from the database name, using the same SESION and DIRLOCAL checks as
        ' the email header; other databases keep the default. PictureBox2 and Label9 share this
        ' handler.
        If NombreBaseDatos.Contains("SESION") Then
            telefono = "34600000001"
        ElseIf (NombreBaseDatos.Contains("DIRLOCAL")) Then
            telefono = "34600000002"
        End If
        EnvioMensaje("", telefono, mensaje)
    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        ' Shows the executing assembly's name when the title image is clicked.
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = True
    End Sub

    ''' <summary>
    ''' The arguments are used only when a new form is needed; a live instance is activated and
    ''' returned unchanged, with its original connection.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection,
                   ByVal disco As String,
                   ByVal proc As String,
                   ByVal tamaño As Utilidades.Redimensionar,
                   ByVal idiomaTrad As String) As frmPrincipal
        Get
            If _frmInstance Is Nothing OrElse _frmInstance.IsDisposed Then
                _frmInstance = New frmPrincipal(conexion,
                                                      disco,
                                                      proc,
                                                      tamaño,
                                                      idiomaTrad)
            Else
                _frmInstance.Activate()
            End If

            Return _frmInstance

        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent runs here rather than at the start of the constructors, so the
    ''' constructor steps before this call must not touch controls.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()
        Colorear.ColorearFormulario(Me)
        ' ancho and alto are handed to ObtenerDimensiones and then used as the target of the first
        ' CambiarTamaño, which starts from the designer size. Afterwards they hold the resulting
        ' size for the resize handlers.
        tab.ObtenerDimensiones(ancho, alto)

        tab.CambiarTamaño(Me, Width, Height, Me.ancho, Me.alto, False)
        Me.ancho = Width
        Me.alto = Height

        TraducirFormularioFormateo()

        ColorLetra = Colorear.ObtenercolorLetra
        ' The text colour and the exit button's border colour are captured after colouring, so
        ' they reflect what Colorear applied.
        ColorBorde = Me.cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub TraducirFormularioFormateo()
        ' Spanish ("ESP") is the form's base language, so only other codes load the translator.
        If idiomaBD <> "ESP" Then
            Idioma = New Utilidades.Idiomas
            Idioma.TraducirFormulario(cn, Me)
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '        DESCRIPCION: Abre la conexion para informes
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub AbroConexionInformes()

        cnInforme = New OleDbConnection(GlobalVariables.conKeyInfo)

    End Sub

    Private Sub AbroConexion()
        ' Opens a Jet OLE DB connection on the chosen .mdb file. The inner Try reports a failed
        ' Open; the outer one reports errors raised while building the connection.
        Dim dialogo As New OpenFileDialog
        dialogo.Title = "Seleccione la base de datos"
        dialogo.InitialDirectory = "C:\"
        dialogo.Filter = "Bases de datos (*.mdb)|*.mdb|Todos los archivos (*.*)|*.*"
        dialogo.FilterIndex = 1
        dialogo.RestoreDirectory = True
        If dialogo.ShowDialog() = DialogResult.OK Then
            Try
                Dim archivo As String = dialogo.FileName
                If archivo.Length > 0 Then
                    Dim cadenaConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & archivo
                    cn = New OleDbConnection(cadenaConexion)
                    Try
                        cn.Open()
                    Catch ex As Exception
                        MessageBox.Show("No se ha podido abrir la base de datos: " & ex.Message)
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("No se ha podido abrir la base de datos: " & ex.Message)
            End Try
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '        DESCRIPCION: Funcion que devuelve el nombre de la base de datos activa
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function obtenerNombreBD() As String
        Dim res As String = ""
        ' Takes the data-source file name up to its first dot: "C:\Datos\Empresa.mdb" gives
        ' "Empresa", and "a.b.mdb" gives "a".
        res = Split(System.IO.Path.GetFileName(cn.DataSource), ".")(0)

        ' When the connection string mentions easysql or sqlexpress, in any letter case,
        ' cn.Database replaces the file name; either result is upper-cased.
        If LCase(con._conexion.ConnectionString).Contains("easysql") Or LCase(con._conexion.ConnectionString).Contains("sqlexpress") Then
            res = cn.Database
        End If

        obtenerNombreBD = UCase(res)
    End Function

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        ' Stores the size at the start of a drag so that ResizeEnd can scale from it.
        ancho = Width
        alto = Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Dim anchoNuevo As Double = Width
        Dim altoNuevo As Double = Height
        ' Puts the form back to its old size before CambiarTamaño, which receives both the old and
        ' the new sizes; whatever size results is stored as the base for the next resize.
        Width = CInt(ancho)
        Height = CInt(alto)
        tab.CambiarTamaño(Me, ancho, alto, anchoNuevo, altoNuevo, False)
        ancho = Width
        alto = Height
    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Maximizing does not raise ResizeBegin or ResizeEnd, so the same rescale runs here from
        ' the last stored size.
        If WindowState = FormWindowState.Maximized Then
            Dim anchoNuevo As Double = Width
            Dim altoNuevo As Double = Height
            Width = CInt(ancho)
            Height = CInt(alto)
            tab.CambiarTamaño(Me, ancho, alto, anchoNuevo, altoNuevo, False)
            ancho = Width
            alto = Height
        End If
    End Sub

    ''' <summary>
    ''' Reads DISCO_ASIG and PROCESADOR from the first row of administracion over a separate
    ''' connection built from GlobalVariables.conKey; the Finally block closes that connection even
    ''' when the query throws.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        disco = ""
        procesador = ""
        Dim cadenaConexion As String = GlobalVariables.conKey

        Dim conn As OleDbConnection = New OleDbConnection(cadenaConexion)
        conn.Open()
        Try
            ' This local con hides the form's field, so the lookup needs no main connection yet.
            Dim con As Utilidades.ConexionBD = New Utilidades.ConexionBD(conn)

            Dim Lector As DataTableReader = con.ConsultaBD_DataTableReader("select DISCO_ASIG,PROCESADOR from administracion")

            If Lector.Read Then
                disco = Lector("DISCO_ASIG")
                procesador = Lector("PROCESADOR")

            End If
        Finally
            conn.Close()
        End Try

    End Sub

End Class
