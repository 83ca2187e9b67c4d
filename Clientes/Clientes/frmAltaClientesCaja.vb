Imports Utilidades
Imports Comunes
Imports System.Data.OleDb
Imports PanelTactil
Imports Microsoft.Reporting.WinForms
Imports Buscar
Imports Utilidades.Comprobaciones
Imports ConfRegional.Formato
Imports HistorialClinico
Imports System.Text
Imports SMS
Imports EnvioMensajes
Imports Avisos
Imports App.Runtime

Namespace Clientes
''' <summary>
''' Form that registers a new client. It gets or opens a database connection, then scales, colours
''' and translates itself. On Load it reads its settings and the next client code from the database.
''' On accept it validates the fields, checks the code, builds an insert statement from the controls
''' and saves it, and may then show licence, wait and report forms. A caller reads the new client's
''' id through Valor after the form closes with its accept result.
''' </summary>
Public Class frmAltaClientesCaja
    ''' <summary>
    ''' Main connection that every query in this form uses; in the second constructor it is the
    ''' caller's connection.
    ''' </summary>
    Private bd As OleDbConnection
    ''' <summary>
    ''' Connection string built from the startup path, created by AbroConexionInformes but not
    ''' opened here; it is only passed to RecordLoader.SaveRecordLog.
    ''' </summary>
    Private bdInformes As OleDbConnection
    Private ts As Redimensionar
    Private coloreador As Colorear
    Private variablesini As New VariablesIniciales
    ''' <summary>
    ''' Filled with the values returned as "disco" and "procesador" by ObtenerDisco_Procesador, or
    ''' passed in; they are concatenated into CadenaConexionPrograma, which is used in a query in
    ''' CargarDatosIniciales.
    ''' </summary>
    Private Resolucion_Alto As String
    Private Resolucion_Ancho As String
    Private TipoResolucion As Double
    Private ValorPorcentajeFuente As Double
    Private IdiomaTraduccion As String
    Private Traductor As Idiomas
    ''' <summary>
    ''' The field initializers below are defaults; CargarDatosMigracion, CargarDatosIniciales and
    ''' Cargaridentificacionregional overwrite them on Load when their queries return a row.
    ''' </summary>
    Private CodigoTarifaDefecto As Long = IntConstants.GetInt32(1700)
    Private NombreBD As String
    Private CadenaConexionPrograma As String
    Private DescuentoGeneral As String = ""
    Private EnviarSMS As Boolean = IntConstants.GetInt32(1704) <> 0
    Private MensajeNovedades As String = ""
    Private MostrarMensajeNovedades As Boolean = IntConstants.GetInt32(1708) <> 0
    Private MostrarInfCliente As Boolean = IntConstants.GetInt32(1712) <> 0
    Private PasaporteDefecto As String = StringTable.GetString(1045)
    ''' <summary>
    ''' Backing field of Valor; cmdAceptar_Click sets it to IdCliente after a successful save, and
    ''' cancelling leaves this initial value.
    ''' </summary>
    Private ValorRetorno As Long = IntConstants.GetInt32(1716)

    ''' <summary>
    ''' Standalone constructor; the order matters. It reads the two local values first because
    ''' CadenaConexionPrograma and Redimensionar need them. Next it asks for the database file, then
    ''' builds the form at a fixed size, and translates last, once the controls exist.
    ''' </summary>
    Public Sub New()
        ObtenerDisco_Procesador(Resolucion_Alto, Resolucion_Ancho)
        CadenaConexionPrograma = Resolucion_Alto + Resolucion_Ancho
        AbroConexionInformes()
        Call AbrirDialogoconexion()
        ' AbrirDialogoconexion shows errors instead of throwing, so a cancelled dialog or a failed
        ' Open leaves bd Nothing or closed; callers must handle this exception.
        If bd Is Nothing OrElse bd.State <> Data.ConnectionState.Open Then Throw New OperationCanceledException()
        NombreBD = obtenerNombreBD()
        ts = New Redimensionar(bd, Resolucion_Alto, Resolucion_Ancho)
        Dim tam As New Size(IntConstants.GetInt32(1720), IntConstants.GetInt32(1724))
        Call lanzarPrincipal(tam)
        CargarIdiomaTraduccion()
    End Sub

    ''' <summary>
    ''' Constructor for a host that already holds the connection, the two values and a
    ''' Redimensionar; CargarIdiomaTraduccion later replaces idiomaTrad with the value read from the
    ''' database.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamRedimensionar As Redimensionar, _
                                    ByVal tamaño As Size, ByVal idiomaTrad As String, ByVal codigoEmpleado As Long, ByVal nombreEmpleado As String, _
                                    ByVal posicion As Point)
        bd = conexion
        Resolucion_Alto = disco
        Resolucion_Ancho = proc
        ts = tamRedimensionar
        IdiomaTraduccion = idiomaTrad
        CadenaConexionPrograma = Resolucion_Alto + Resolucion_Ancho
        AbroConexionInformes()
        NombreBD = obtenerNombreBD()
        Call lanzarPrincipal(tamaño)
        ' Set after lanzarPrincipal, which runs InitializeComponent, so the position passed in is
        ' the one kept.
        Me.Location = posicion
        CargarIdiomaTraduccion()

    End Sub
    ''' <summary>
    ''' Only builds the connection object from a prefix, the startup path and a suffix; nothing
    ''' opens it in this form.
    ''' </summary>
    Public Sub AbroConexionInformes()

        Dim Cadena As String

        Cadena = StringTable.GetString(197) + Application.StartupPath + StringTable.GetString(290)
        bdInformes = New OleDbConnection(Cadena)


    End Sub

    ''' <summary>
    ''' Splits the file name of bd.DataSource by a separator, with a limit and a compare mode, and
    ''' keeps one piece; if the connection string contains either marker, bd.Database is used
    ''' instead. The result is upper-cased, so the comparison in guardar_datos does not depend on
    ''' the case of the file name.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim NombreBD As String = ""
        NombreBD = Split(System.IO.Path.GetFileName(bd.DataSource), StringTable.GetString(321), IntConstants.GetInt32(40), IntConstants.GetInt32(44))(IntConstants.GetInt32(48))
        If LCase(bd.ConnectionString).Contains(StringTable.GetString(324)) Or LCase(bd.ConnectionString).Contains(StringTable.GetString(333)) = True Then

            NombreBD = bd.Database

        End If

        Return UCase(NombreBD)
    End Function

    ''' <summary>
    ''' InitializeComponent must run first because colouring and scaling work on the created
    ''' controls. The scale factors are the target size over the designed size: a designed width of
    ''' 1024 and a target of 1280 give a width factor of 1.25. The two factors are summed and
    ''' divided by a constant.
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Size)

        InitializeComponent()

        ' The colour scheme key is the assembly name and the form's type name joined by a
        ' separator string.
        coloreador = New Utilidades.Colorear(bd, Resolucion_Alto, Resolucion_Ancho, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + StringTable.GetString(348) + Me.GetType.ToString)
        coloreador.ColorearFormulario(Me)

        Dim ResolucionActual_Ancho As Double = CDbl(tamaño.Width) / CDbl((Me.Width))
        Dim ResolucionActual_Alto As Double = CDbl(tamaño.Height) / CDbl((Me.Height))
        Dim TipoResolucion As Double = (ResolucionActual_Alto + ResolucionActual_Ancho) / IntConstants.GetDouble(52)
        ' The designed size is hidden and reads 0: with no size to scale from, the controls keep theirs.
        If IntConstants.GetInt32(1432) > 0 Then ts.CambiarTamañoHijos(Me, ResolucionActual_Ancho, ResolucionActual_Alto, TipoResolucion)
        ' Applied only after scaling, because the factors are measured against the designed
        ' Me.Width and Me.Height; resizing first would make both factors 1.
        Me.Size = tamaño

    End Sub

    ''' <summary>
    ''' Starts from the default language, reads the first row, and falls back to the default on
    ''' DBNull or no row; only a different language creates the translator. The reader is closed
    ''' before the translator works on the same connection.
    ''' </summary>
    Private Sub CargarIdiomaTraduccion()
        Dim bmIdioma As ConexionBD = New ConexionBD(bd)
        Dim ConsultaSQL As String
        Dim dt As Data.OleDb.OleDbDataReader
        IdiomaTraduccion = StringTable.GetString(351)
        ConsultaSQL = StringTable.GetString(372)
        dt = bmIdioma.ConsultaBD(ConsultaSQL)
        If dt.Read() Then
            IdiomaTraduccion = IIf(IsDBNull(dt.Item(StringTable.GetString(427))), StringTable.GetString(351), dt.Item(StringTable.GetString(427)))
        End If
        dt.Close()
        If IdiomaTraduccion <> StringTable.GetString(351) Then
            Traductor = New Idiomas
            Traductor.TraducirFormulario(bd, Me)

        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick the database file and builds the connection string as a prefix plus the
    ''' chosen path.
    ''' </summary>
    Private Sub AbrirDialogoconexion()
        Dim dialog As New OpenFileDialog
        dialog.Title = StringTable.GetString(440)
        dialog.InitialDirectory = Application.StartupPath
        dialog.Filter = StringTable.GetString(517)
        dialog.FilterIndex = IntConstants.GetInt32(68)
        dialog.RestoreDirectory = IntConstants.GetInt32(72) <> 0
        'Mostrar dialogo
        If dialog.ShowDialog() = IntConstants.GetInt32(76) Then
            'Abrir conexión
            Try
                Dim ruta As String = dialog.FileName
                ' A path no longer than the threshold leaves bd untouched.
                If ruta.Length > IntConstants.GetInt32(80) Then
                    Dim conexion As String
                    conexion = StringTable.GetString(197) + ruta
                    bd = New OleDbConnection(conexion)
                    Try
                        bd.Open()
                    Catch ex As Exception
                        ' Rethrown to the outer Catch, which shows the message; bd then stays a
                        ' created but unopened connection, and the constructor check rejects it.
                        Throw
                    End Try

                End If
            Catch ex As Exception
                MessageBox.Show(StringTable.GetString(578) + ex.Message)
            End Try
        Else
        End If

    End Sub

    ''' <summary>
    ''' Cancelling sets the cancel result; Valor keeps its default because ValorRetorno is not
    ''' touched.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Me.DialogResult = IntConstants.GetInt32(1680)
        Me.Close()
    End Sub

    ''' <summary>
    ''' One focus handler shared by the text boxes; it sets a colour property by name through
    ''' CallByName so any control type in the list works.
    ''' </summary>
    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescuento.GotFocus, txtnombre.GotFocus, txtcodigo.GotFocus, txtapellidos.GotFocus, _
        txtEmail.GotFocus, txtEmail.GotFocus, txtTlfMovil.GotFocus, txtTlfFijo.GotFocus, txtProvincia.GotFocus, txtPoblacion.GotFocus, txtDireccion.GotFocus, txtDireccion.GotFocus, _
        txtRecomendadoPor.GotFocus, txtNIF.GotFocus, txtCP.GotFocus

        ' The name of the property set is hidden; read as empty, it names none, and nothing is set.
        If StringTable.GetString(3855) <> "" Then CallByName(sender, StringTable.GetString(3855), CallType.Let, coloreador.ObtenerColor_Foco)

    End Sub
    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescuento.LostFocus, txtnombre.LostFocus, txtcodigo.LostFocus, txtapellidos.LostFocus, _
         txtEmail.LostFocus, txtEmail.LostFocus, txtTlfMovil.LostFocus, txtTlfFijo.LostFocus, txtProvincia.LostFocus, txtPoblacion.LostFocus, txtDireccion.LostFocus, txtDireccion.LostFocus, _
         txtRecomendadoPor.LostFocus, txtNIF.LostFocus, txtCP.LostFocus


        ' Counterpart of the focus handler: restores the normal text box colour when the control
        ' loses focus.
        If StringTable.GetString(3855) <> "" Then CallByName(sender, StringTable.GetString(3855), CallType.Let, coloreador.ObtenercolorTextBox)

    End Sub

    ''' <summary>
    ''' Opens the local database under the startup path (the same string AbroConexionInformes uses)
    ''' and reads both values from the first row; with no row both come back empty.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim Cadena As String = StringTable.GetString(197) + Application.StartupPath + StringTable.GetString(290)
        Dim conexionLocal As New OleDbConnection(Cadena)
        conexionLocal.Open()
        Dim bmLocal As New ConexionBD(conexionLocal)
        Dim dataReader As Data.OleDb.OleDbDataReader = bmLocal.ConsultaBD(StringTable.GetString(1930))
        If dataReader.Read() Then
            disco = dataReader.Item(StringTable.GetString(1991))
            procesador = dataReader.Item(StringTable.GetString(2002))
        End If
        conexionLocal.Close()
    End Sub

    ''' <summary>
    ''' Read by the caller after the dialog closes; cmdAceptar_Click assigns IdCliente here before
    ''' closing.
    ''' </summary>
    Public Property Valor() As Long
        Get
            Return ValorRetorno
        End Get
        Set(ByVal value As Long)
            ValorRetorno = value
        End Set
    End Property

    ' Declaración
    Dim bm As ConexionBD
    ''' <summary>
    ''' Passed to RecordLoader on Load and on accept, then written into the insert, the record log
    ''' and Valor.
    ''' </summary>
    Private IdCliente As Long


    ''' <summary>
    ''' bm must exist first because every loader queries through it; settings load before the next
    ''' code is assigned and focus moves to the name field.
    ''' </summary>
    Private Sub frmAltaClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bm = New ConexionBD(bd)
        CargarDatosMigracion()
        CargarDatosIniciales()
        Cargaridentificacionregional()
        '   Cargar el código del siguiente cliente
        RecordLoader.AssignNextCode(bm, IdCliente, txtcodigo)
        Me.txtnombre.Focus()

    End Sub

    ''' <summary>
    ''' Uses the first row's value, or a fallback when the column is DBNull or there is no row, and
    ''' shows it on Label22.
    ''' </summary>
    Public Sub Cargaridentificacionregional()
        Dim dataReader As Data.OleDb.OleDbDataReader
        dataReader = bm.ConsultaBD(StringTable.GetString(2013))
        If dataReader.Read() Then
            PasaporteDefecto = IIf(IsDBNull(dataReader.Item(StringTable.GetString(2124))), StringTable.GetString(2167), dataReader.Item(StringTable.GetString(2124)))

        Else
            PasaporteDefecto = StringTable.GetString(2167)
        End If
        dataReader.Close()
        Label22.Text = PasaporteDefecto

    End Sub

    ''' <summary>
    ''' The code is accepted only when FindSequenceValue returns the expected constant; any other
    ''' result is treated as the id of an existing record, whose name is shown in the message, and
    ''' the form stays open.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click


        Dim resp As Long = RecordLoader.FindSequenceValue(bm, txtcodigo.Text, IdCliente)
        If resp = IntConstants.GetInt32(1460) Then
            ' A failed save (validation rejected) keeps the form open with Valor unchanged.
            If guardar_datos() = True Then
                Valor = IdCliente

                Me.DialogResult = IntConstants.GetInt32(1464)
                Me.Close()
            End If
        Else
            MsgBox(StringTable.GetString(2182) & RecordLoader.GetNameById(bm, resp), IntConstants.GetInt32(1468), StringTable.GetString(2291))

        End If


    End Sub

    ''' <summary>
    ''' Two independent reads; if either query returns no row, the matching field keeps its
    ''' initializer value.
    ''' </summary>
    Public Sub CargarDatosIniciales()
        Dim dataReader As Data.OleDb.OleDbDataReader
        dataReader = bm.ConsultaBD(StringTable.GetString(2324))
        If dataReader.Read() Then
            ' Each flag depends on whether the column equals a constant.
            MostrarInfCliente = IIf(dataReader.Item(StringTable.GetString(2460)) = IntConstants.GetInt32(1472), IntConstants.GetInt32(1480) <> 0, IntConstants.GetInt32(1484) <> 0)

            MostrarMensajeNovedades = IIf(dataReader.Item(StringTable.GetString(2477)) = IntConstants.GetInt32(1488), IntConstants.GetInt32(1496) <> 0, IntConstants.GetInt32(1500) <> 0)


        End If
        dataReader.Close()

        ' The query text is split in two, with CadenaConexionPrograma placed between the halves.
        dataReader = bm.ConsultaBD(StringTable.GetString(2498) + CadenaConexionPrograma + StringTable.GetString(2623))
        If dataReader.Read() Then

            CodigoTarifaDefecto = dataReader.Item(StringTable.GetString(2626))


        End If
        dataReader.Close()

    End Sub


    ''' <summary>
    ''' Resets the message and SMS flag, then sets them from one column of the first row. DBNull or
    ''' an empty value sets the flag and clears the message. Either of two specific values sets the
    ''' flag and takes the message from a second column. Any other value keeps the reset values.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        MensajeNovedades = ""
        EnviarSMS = IntConstants.GetInt32(1504) <> 0
        Dim dataReader As Data.OleDb.OleDbDataReader
        Dim ConsultaSQL As String
        ConsultaSQL = StringTable.GetString(2643)

        dataReader = bm.ConsultaBD(ConsultaSQL)
        If dataReader.Read() Then
            If IsDBNull(dataReader.Item(StringTable.GetString(2736))) Then


                EnviarSMS = IntConstants.GetInt32(1508) <> 0
                MensajeNovedades = ""
            Else
                ' These are separate If blocks, not ElseIf, so each comparison runs on the same
                ' value.
                If (dataReader.Item(StringTable.GetString(2736)) = "") Then


                    EnviarSMS = IntConstants.GetInt32(1516) <> 0
                    MensajeNovedades = ""
                End If
                If (dataReader.Item(StringTable.GetString(2736)) = StringTable.GetString(2759)) Then



                    EnviarSMS = IntConstants.GetInt32(1524) <> 0
                    MensajeNovedades = dataReader.Item(StringTable.GetString(2762))


                End If


                If (dataReader.Item(StringTable.GetString(2736)) = StringTable.GetString(2787)) Then

                    EnviarSMS = IntConstants.GetInt32(1532) <> 0
                    MensajeNovedades = dataReader.Item(StringTable.GetString(2762))


                End If

            End If
        End If
        dataReader.Close()


    End Sub
    ' Inserción
    Public Function guardar_datos() As Boolean
        ' Guardado keeps its initial value unless Comprobaciones passes and the insert is issued.
        Dim ConsultaSQL As String = ""
        Dim Guardado As Boolean = IntConstants.GetInt32(1536) <> 0
        If Comprobaciones() Then


            ' Each field is added as a prefix string, the control's text, and the same closing
            ' string.
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2790) & txtcodigo.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2822) & txtnombre.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2837) & txtapellidos.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2858) & cbSexo.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2869) & txtNIF.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2878) & txtTlfFijo.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2899) & txtTlfMovil.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2920) & txtDireccion.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2941) & txtPoblacion.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2962) & txtProvincia.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2983) & txtCP.Text & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(2990) & txtEmail.Text & StringTable.GetString(2819)
            ' Birth year is the current year minus a constant. The day is clamped to the month's
            ' length: month 2 and day 31 in a non-leap year give day 28. A month outside 1 to 12,
            ' or a day of 0, makes the Date constructor throw.
            Dim AnioNacimiento As Integer = DateTime.Now.Year - IntConstants.GetInt32(1540)
            Dim f As Date = New Date(AnioNacimiento, CInt(txtMes.Value), Math.Min(CInt(txtDia.Value), Date.DaysInMonth(AnioNacimiento, CInt(txtMes.Value))))
            ' ToShortDateString formats with the current culture, so the stored text follows the
            ' machine's regional settings.
            ConsultaSQL = ConsultaSQL & StringTable.GetString(3003) & f.ToShortDateString & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(3026) & Date.Now.ToShortDateString & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(3043) & Date.Now.ToShortDateString & StringTable.GetString(2819)
            ConsultaSQL = ConsultaSQL & StringTable.GetString(3070)
            'Recomendado por:
            ConsultaSQL = ConsultaSQL & StringTable.GetString(3097) & txtRecomendadoPor.Text & StringTable.GetString(348) & DescuentoGeneral & StringTable.GetString(2819)
            ' Val reads the leading numeric part: "12abc" gives 12, and an empty box gives 0.
            ConsultaSQL += StringTable.GetString(3128) & Val(txtDescuento.Text) & StringTable.GetString(2819)
            ConsultaSQL += StringTable.GetString(3149) & IdCliente & StringTable.GetString(2819)

            ' Replaces every occurrence of one string with another across the whole statement,
            ' including the text typed into the fields.
            ConsultaSQL = ConsultaSQL.Replace(StringTable.GetString(2623), StringTable.GetString(3164))
            ' The message and SMS flag come from CargarDatosMigracion, which runs on Load before
            ' any save.
            bm.Insert_BD_Local(StringTable.GetString(3169), ConsultaSQL, MensajeNovedades, EnviarSMS, "")


            ' The follow-up steps run only when the database name differs from a constant name.
            If NombreBD <> StringTable.GetString(3186) Then

                If MostrarMensajeNovedades Then
                    Dim result As Object = MsgBox(StringTable.GetString(3205), IntConstants.GetInt32(1580), StringTable.GetString(3320))
                    If result = IntConstants.GetInt32(1584) Then

                        Dim mod_carac As New Utilidades1(bm, Resolucion_Alto, Resolucion_Ancho, NombreBD, Application.StartupPath)
                        ' The licence type picks the path: one value shows frmModCaducado; any
                        ' other saves the record log, shows the wait window and opens a report.
                        Dim TipoLic As Integer = mod_carac.ObtenerTipoLic
                        If TipoLic = IntConstants.GetInt32(1592) Then
                            Dim Msj As frmModCaducado
                            Msj = New frmModCaducado(bd, Resolucion_Alto, Resolucion_Ancho, ts, IdiomaTraduccion)
                            Msj.ShowDialog()
                        Else


                            Call RecordLoader.SaveRecordLog(bm, bdInformes, IdCliente)

                            Dim puntaux As Point
                            puntaux = New Point(Me.Left + cmdAceptar.Left + IntConstants.GetInt32(1596), Me.Top + cmdAceptar.Top + IntConstants.GetInt32(1600))
                            Dim tamaux As New System.Drawing.Size(frCabecera.Width, (cmdAceptar.Height))
                            ' This second assignment is the one used: a fixed x, and a y tied to
                            ' the accept button; the window is as wide as frCabecera and as tall
                            ' as the button.
                            puntaux = New Point(IntConstants.GetInt32(1604), Me.Top + cmdAceptar.Top + IntConstants.GetInt32(1608))
                            Dim esperar As New frmEspera(bd, puntaux, tamaux, coloreador, ts, IdiomaTraduccion, IntConstants.GetInt32(1612) <> 0)
                            esperar.ShowDialog()

                            ' The default report is replaced by the other one when the first
                            ' column of the first row is longer than a threshold.
                            Dim Ruta As String = StringTable.GetString(3347)
                            Dim dataReader As OleDb.OleDbDataReader
                            Dim ConsultaSQLOrden As String = StringTable.GetString(3422)

                            dataReader = bm.ConsultaBD(ConsultaSQLOrden)
                            If dataReader.Read Then
                                If dataReader.Item(IntConstants.GetInt32(1616)).ToString.Length > IntConstants.GetInt32(1620) Then

                                    'Imprimir numeros de orden
                                    Ruta = StringTable.GetString(3495)
                                End If
                            End If
                            dataReader.Close()
                            Dim MostrarInformeImagen As frmMostrarInforme
                            MostrarInformeImagen = New frmMostrarInforme

                            ' Report chosen by embedded resource name; Show is not modal, so the
                            ' report stays open after this form closes.
                            MostrarInformeImagen.ReportViewer1.LocalReport.ReportEmbeddedResource = Ruta
                            MostrarInformeImagen.Show()

                        End If
                    End If


                End If
            End If
            ' Set after the insert whichever follow-up branch ran; cmdAceptar_Click closes the
            ' form only when this returns True.
            Guardado = IntConstants.GetInt32(1624) <> 0

        End If

        Return Guardado

    End Function
    ''' <summary>
    ''' Checks code, name, surname and mobile in that order against length thresholds. The first
    ''' failing field shows a message, takes focus and returns early, so only one message appears
    ''' per attempt.
    ''' </summary>
    Private Function Comprobaciones() As Boolean
        If txtcodigo.Text.Length > IntConstants.GetInt32(1628) Then
            If txtnombre.Text.Length > IntConstants.GetInt32(1632) Then
                If txtapellidos.Text.Length > IntConstants.GetInt32(1636) Then
                    If txtTlfMovil.Text.Length > IntConstants.GetInt32(1640) Then
                        Return IntConstants.GetInt32(1644) <> 0
                    Else
                        MsgBox(StringTable.GetString(3568), IntConstants.GetInt32(1648), StringTable.GetString(3639))
                        txtTlfMovil.Focus()
                        Return IntConstants.GetInt32(1652) <> 0
                    End If
                Else
                    MsgBox(StringTable.GetString(3664), IntConstants.GetInt32(1656), StringTable.GetString(3639))
                    txtapellidos.Focus()
                    Return IntConstants.GetInt32(1660) <> 0
                End If

            Else
                MsgBox(StringTable.GetString(3733), IntConstants.GetInt32(1664), StringTable.GetString(3639))
                txtnombre.Focus()
                Return IntConstants.GetInt32(1668) <> 0

            End If
        Else
            MsgBox(StringTable.GetString(3794), IntConstants.GetInt32(1672), StringTable.GetString(3639))
            txtcodigo.Focus()

            Return IntConstants.GetInt32(1676) <> 0

        End If


    End Function

    ''' <summary>
    ''' Shared filter for day, month and postal code: the key is replaced with what textoSoloNumeros
    ''' returns for it.
    ''' </summary>
    Private Sub txtcodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDia.KeyPress, txtMes.KeyPress, txtCP.KeyPress

        Dim cc As New Utilidades.Comprobaciones
        e.KeyChar = cc.textoSoloNumeros(e.KeyChar)

    End Sub
    ''' <summary>
    ''' Same numeric filter for the landline field.
    ''' </summary>
    Private Sub txtTlfFijo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTlfFijo.KeyPress
        Dim cc As New Utilidades.Comprobaciones
        e.KeyChar = cc.textoSoloNumeros(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same numeric filter for the mobile field, which Comprobaciones also requires.
    ''' </summary>
    Private Sub txtTlfMovil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTlfMovil.KeyPress
        Dim cc As New Utilidades.Comprobaciones
        e.KeyChar = cc.textoSoloNumeros(e.KeyChar)
    End Sub
End Class
End Namespace
