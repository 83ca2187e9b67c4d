' Main menu form of the stock module. It fills the shared AppState (main connection, two codes,
' resize settings, language), either from the caller or by reading them itself, and
' lanzarPrincipal then builds, colours, scales and translates the controls. On Load it turns a
' query into panel objects for AppState.PendingItems and sets which buttons show or are enabled.
' Most buttons open forms from other modules, and most first run ModCaducadoCandado, which closes
' this menu instead when it returns True. Only one instance exists at a time, handed out by
' Instance and cleared on closing.
Option Strict Off
Option Explicit On
Imports Utilidades
Imports System.Data.OleDb
Imports System.IO
Imports AppShared
Partial Public Class frmPrincipal
    ''' <summary>
    ''' Wraps AppState.MainConnection for queries. Both constructors and Load assign it, so it
    ''' always wraps the connection current at that moment.
    ''' </summary>
    Dim cBD As Utilidades.ConexionBD
    'Variables auxiliares para redimensionar el formulario
    Dim tamañoV As Double
    ''' <summary>
    ''' Together with tamañoV, this holds the form's width and height at the last completed scaling.
    ''' ResizeEnd and Resize put the form back to these values before scaling, and then record the
    ''' new size.
    ''' </summary>
    Dim tamañoH As Double
    ''' <summary>
    ''' Backing field for Instance. FormClosing sets it to Nothing, so the next Instance call builds
    ''' a fresh form instead of activating a closed one.
    ''' </summary>
    Private Shared m_vInstancePrinc As frmPrincipal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)
        MyBase.New()
        ' Order matters here: MainConnection must be set before obtenerNombreBD reads its
        ' DataSource, and CurrentStep and ResizeSettings must be set before lanzarPrincipal, which
        ' scales with them and compares CurrentStep in Traducir.
        AppState.MainConnection = conexion
        cBD = New ConexionBD(AppState.MainConnection)
        AppState.CurrentCode = disco
        AppState.CurrentCategory = proc
        AppState.ResizeSettings = tamaño
        AppState.CurrentStep = idiomaTrad
        ' Plain concatenation with no separator, so codes "AB" and "C" give "ABC".
        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        ' Only creates the secondary connection object and does not open it. Button1_Click opens
        ' and closes it around each use.
        AbroConexionInformes()
        AppState.ActiveKey = obtenerNombreBD()
        ' Must come last, because it calls InitializeComponent and relies on every AppState value
        ' set above.
        lanzarPrincipal()
    End Sub


    'Crea una nueva instancia de frmPrincipal, pero SIN
    'la conexion; por tanto hay que obtenerla. Una vez obtenida
    'la conexion se abre la BD y se lanza el Principal
    Public Sub New()
        MyBase.New()

        'obtener el disco duro y generar el nombre de la conexion
        ObtenerDisco_Procesador(AppState.CurrentCode, AppState.CurrentCategory)

        'Preparar la conexion a la BD
        cBD = ConexionBD.AbrirConexion
        ' ObtenerDisco_Procesador has already filled CurrentCode and CurrentCategory through its
        ' ByRef arguments, and leaves them empty if its query returned no row. The connection
        ' opened by ConexionBD.AbrirConexion becomes MainConnection, and the next line rewraps it,
        ' as the other constructor does.
        AppState.MainConnection = cBD._conexion
        cBD = New ConexionBD(AppState.MainConnection)


        ' Built from the connection and the two codes just read, so it cannot move above those
        ' steps.
        AppState.ResizeSettings = New Redimensionar(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory)

        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        AbroConexionInformes()
        AppState.ActiveKey = obtenerNombreBD()

        'Obtener el idioma
        AppState.CurrentStep = ResourceStrings.ReadString(932)
        ' The language starts as the same default string that Traducir treats as needing no
        ' translation. It is replaced only if the query returns a row, and only from that first
        ' row.
        Dim rs As OleDbDataReader = cBD.ConsultaBD(ResourceStrings.ReadString(17251))
        If rs.Read Then
            ' A DBNull "valor" keeps the default, so translation is skipped in that case as well.
            AppState.CurrentStep = IIf(IsDBNull(rs("valor")), ResourceStrings.ReadString(932), rs("valor"))
        End If
        rs.Close()

        lanzarPrincipal()

    End Sub

    Private Sub cmd_Salir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salir.Click



        ' Each click steps back one layer: it hides the consumo panel first, then the entradas
        ' panel, and only closes the form when neither is visible.
        If frConsInterno.Visible = True Then
            frConsInterno.Visible = False
        ElseIf frEntradas.Visible = True Then
            frEntradas.Visible = False
        Else
            Me.Close()
        End If

    End Sub

    Private Sub frmPrincipal_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Without this, Instance would keep returning the disposed form.
        m_vInstancePrinc = Nothing


    End Sub


    Private Sub frmPrincipal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Rewraps the same MainConnection. The constructors have already run, so the colours and
        ' the key used below are set.
        cBD = New Utilidades.ConexionBD(AppState.MainConnection)
        ' Needs AppState.PrimaryColor and SecondaryColor, which lanzarPrincipal sets at the end of
        ' construction.
        AppState.PendingItems = CargarListaEmpleados()
        AppState.UpdatePanelVisibility(Frame4)
        ' Or evaluates every test, so all the Contains calls run. One value must match ActiveKey
        ' exactly, while the others only need to occur inside it. If none matches, cmdCInterno
        ' keeps its designer visibility.
        If AppState.ActiveKey.Contains(ResourceStrings.ReadString(735)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey = ResourceStrings.ReadString(794) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(855)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(910)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(891)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(876)) Then
            cmdCInterno.Visible = PackedResource.ReadInt32(5780) <> 0
        End If
        AppState.UpdateButtonEnabled(cBD, cmdListados)
    End Sub

    Private Sub Bandera_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bandera.Click
        ' Passes the shared state on and shows the form modelessly, so this menu stays usable.
        Dim frmConf As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
        frmConf.Show()
    End Sub

    Private Sub cmdRegularizacion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegularizacion.Click
        ' This guard recurs in most handlers: when ModCaducadoCandado returns True, a modal notice
        ' is shown, this menu is closed and nothing else opens.
        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            Dim resultado As DialogResult = aviso.ShowDialog
            Me.Close()
            Exit Sub
        End If

        ' Each frmStockBase button passes its own integer read from the resources, plus its
        ' caption, and shows the form modally.
        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5796), cmdRegularizacion.Text)

        Dim variable = frmSt.ShowDialog

    End Sub

    Private Sub cmdEntrada_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEntrada.Click

        ' The entradas panel is placed over the menu panel. cmd_Salir hides it again.
        frEntradas.Location = fr_menu.Location
        frEntradas.Visible = True

    End Sub

    Private Sub cmdDevolucion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDevolucion.Click

        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            Dim resultado As DialogResult = aviso.ShowDialog
            Me.Close()
            Exit Sub
        End If

        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5808), cmdDevolucion.Text)

        Dim variable = frmSt.ShowDialog

    End Sub

    Private Sub cmdConsInterno_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCInterno.Click

        ' Unlike cmdEntrada, this panel is behind the ModCaducadoCandado guard.
        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        frConsInterno.Location = fr_menu.Location
        frConsInterno.Visible = True

    End Sub

    Private Sub Button8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button8.Click

        ' Button8, Button7 and Button6 open frmStockBase without the ModCaducadoCandado check.
        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5820), Button8.Text)
        Dim variable = frmSt.ShowDialog

    End Sub

    Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5824), Button7.Text)
        Dim variable = frmSt.ShowDialog
    End Sub

    Private Sub Button6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button6.Click
        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5828), Button6.Text)
        Dim variable = frmSt.ShowDialog

    End Sub

    Public Function CargarListaEmpleados() As List(Of Object)
        ' ii is a running counter that starts and steps by values from the resources. When a row
        ' has no usable stored colour, the counter picks the button colour. Rows are read in
        ' reader order, and an empty result gives an empty list.
        Dim ii As Integer = PackedResource.ReadInt32(5832)
        Dim lista As New List(Of Object)
        Dim sqlString As String = ResourceStrings.ReadString(15837)
        Dim rs As OleDbDataReader = cBD.ConsultaBD(sqlString)
        Dim objeto As PanelTactil.ObjetoPanel
        Dim col As Color
        While rs.Read
            ' A colour column longer than the threshold is taken as a stored colour. Shorter
            ' values fall back to the counter.
            If rs(ResourceStrings.ReadString(4999)).ToString.Length > PackedResource.ReadInt32(5836) Then
                ' CInt turns the column into an ARGB integer. Color.FromArgb(alpha, baseColor)
                ' keeps that value's red, green and blue and replaces its alpha with the resource
                ' value.
                col = Color.FromArgb(PackedResource.ReadInt32(5840), Color.FromArgb(CInt(rs(ResourceStrings.ReadString(4999)))))
            Else
                ' The remainder cycles through a fixed range. For instance, with a start of 0, a
                ' step of 1 and a modulus of 4, five rows would give 0, 1, 2, 3, 0.
                Dim valor2 As Integer = ii Mod PackedResource.ReadInt32(5844)
                col = ObtenercolorBoton(valor2)
            End If
            ' Seven columns are copied as strings into the record, along with a double from the
            ' resources. The record becomes the panel object's Valor.
            Dim valor As New AppState.RecordInfo(rs(ResourceStrings.ReadString(4884)).ToString, rs(ResourceStrings.ReadString(4022)).ToString, rs(ResourceStrings.ReadString(16179)).ToString, rs(ResourceStrings.ReadString(16198)).ToString, rs(ResourceStrings.ReadString(16211)).ToString, rs(ResourceStrings.ReadString(16222)).ToString, rs(ResourceStrings.ReadString(16249)).ToString, PackedResource.ReadDouble(5848))
            ' DBNull in the image column becomes an empty string, so CrearObjetoPanel always
            ' receives a String. A third column shorter than the start plus length read from the
            ' resources gives only what it holds.
            objeto = CrearObjetoPanel(valor, "", IIf(IsDBNull(rs(ResourceStrings.ReadString(16198))), "", rs(ResourceStrings.ReadString(16198))), AppState.PrimaryColor, AppState.SecondaryColor, col, rs(ResourceStrings.ReadString(4022)) & ResourceStrings.ReadString(9114) & Mid(rs(ResourceStrings.ReadString(16179)).ToString, PackedResource.ReadInt32(5856) + 1, PackedResource.ReadInt32(5860)) & ResourceStrings.ReadString(16260), PackedResource.ReadInt32(5864) <> 0)
            lista.Add(objeto)
            ' The counter advances on every row, including rows that used a stored colour, so
            ' fallback colours depend on a row's position, not on how many rows fell back.
            ii = ii + PackedResource.ReadInt32(5868)
        End While
        ' The reader is closed only after the whole loop has run.
        rs.Close()
        Return lista
    End Function

    Private Function ObtenercolorBoton(ByVal valor As Object) As Color
        ' Every matching case returns ObtenercolorHijo. A value that matches no case leaves the
        ' function unassigned, so it returns the default Color, whose IsEmpty is True, and
        ' CrearObjetoPanel then paints that button Transparent.
        Select Case valor
            Case PackedResource.ReadInt32(5872)
                ObtenercolorBoton = AppState.ColorSettings.ObtenercolorHijo
            Case PackedResource.ReadInt32(5880)
                ObtenercolorBoton = AppState.ColorSettings.ObtenercolorHijo
            Case PackedResource.ReadInt32(5888)
                ObtenercolorBoton = AppState.ColorSettings.ObtenercolorHijo
            Case PackedResource.ReadInt32(5896)
                ObtenercolorBoton = AppState.ColorSettings.ObtenercolorHijo
        End Select
    End Function

    ''' <summary>
    ''' Builds one touch-panel object. Empty colours fall back to defaults, and an image is loaded
    ''' only when it exists under the application folder.
    ''' </summary>
    Public Function CrearObjetoPanel(ByVal Valor As Object, ByVal TextoBoton As String, ByVal imagen As String, ByVal ColorMarcoBoton As Color, ByVal ColorLetra As Color, ByVal ColorBoton As Color, Optional ByVal textolabel As String = "", Optional ByVal visibleLabel As Boolean = False) As PanelTactil.ObjetoPanel
        Dim btn As New PanelTactil.ObjetoPanel
        btn.VisibleLabel = visibleLabel

        ' imagen must not be Nothing, since its Length is read. A name within the threshold, or a
        ' file that does not exist, leaves the object without an image, and no error is raised.
        If imagen.Length > PackedResource.ReadInt32(5904) Then
            If File.Exists(Application.StartupPath & ResourceStrings.ReadString(16263) & imagen) Then
                Dim rutaimagen = Application.StartupPath & ResourceStrings.ReadString(16263) & imagen
                btn.ImagenPictureBox = Image.FromFile(rutaimagen)
            End If
        End If
        ' Color.Empty here means the caller had no colour, as from ObtenercolorBoton's unmatched
        ' case.
        If ColorBoton.IsEmpty Then
            btn.ColorBoton = Color.Transparent
        Else
            btn.ColorBoton = ColorBoton
        End If
        btn.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If ColorLetra.IsEmpty Then
            btn.ColorLetraLabel = Color.Black
        Else
            btn.ColorLetraLabel = ColorLetra
        End If
        ' Copied after the fallback, so the button text and the label always share one colour,
        ' Black when none was given.
        btn.ColorLetraBoton = btn.ColorLetraLabel
        btn.ModoTamañoImagenPictureBox = PictureBoxSizeMode.Zoom

        If ColorMarcoBoton.IsEmpty Then
            btn.ColorMarcoBoton = Color.Black
        Else
            btn.ColorMarcoBoton = ColorMarcoBoton
        End If
        btn.TextoLabel = textolabel
        btn.FuenteTextoBoton = New Font(ResourceStrings.ReadString(147), PackedResource.ReadSingle(5916), FontStyle.Regular)
        btn.TextoBoton = TextoBoton
        ' Anchored top, left and right, so the object stretches with its container's width but not
        ' its height.
        btn.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        btn.Valor = Valor
        Return btn

    End Function

    Private Sub cmdMovimientos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMovimientos.Click


        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        ' Shown modelessly through frmMovimientos' own Instance. Button5 opens the same form with
        ' a flag from the resources and its caption.
        Dim frmSt As frmMovimientos = frmMovimientos.Instance(True, "")

        frmSt.Show()

    End Sub

    Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click

        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Dim frmSt As frmMovimientos = frmMovimientos.Instance(PackedResource.ReadInt32(5940) <> 0, Button5.Text)

        frmSt.Show()

    End Sub

    Private Sub cmdInventario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInventario.Click
        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Dim frmSt As frmStockBase
        frmSt = New frmStockBase(PackedResource.ReadInt32(5788), cmdInventario.Text)
        Dim variable = frmSt.ShowDialog

    End Sub

    Private Sub cmdPedidos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPedidos.Click
        If ModCaducadoCandado() Then
            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        ' The orders form is shown modally, so this menu waits until it closes.
        Dim frmPedidos As Pedidos.frmPrincipal = Pedidos.frmPrincipal.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
        frmPedidos.ShowDialog()

    End Sub

    Private Sub cmdEntradaSinPedido_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEntradaSinPedido.Click

        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Dim frmSt As New frmStockBase(PackedResource.ReadInt32(5952), cmdEntradaSinPedido.Text)

        frmSt.ShowDialog()
    End Sub

    Private Sub cmdPedidoPrevio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPedidoPrevio.Click

        If ModCaducadoCandado() Then

            Dim aviso As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            aviso.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Dim frmEp As Pedidos.frmEntradaPedido = Pedidos.frmEntradaPedido.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
        frmEp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks Utilidades1 for a type value and returns True to block. Type 2 always blocks, type 3
    ''' never does, and any other type blocks when ComprobarFechas says so.
    ''' </summary>
    Private Function ModCaducadoCandado() As Boolean

        Dim cond As Boolean = False

        Dim utili1 = New Utilidades.Utilidades1(cBD, AppState.CurrentCode, AppState.CurrentCategory, AppState.ActiveKey, Application.StartupPath)
        Dim tlic As String = utili1.ObtenerTipoLic()
        ' With Option Strict Off, the string is converted to a number for these comparisons. "2"
        ' matches 2, and a non-numeric string throws InvalidCastException.
        If tlic = 2 Then
            cond = True
            Return cond
        Else
            If (tlic = 3) = False Then
                cond = utili1.ComprobarFechas(tlic)
                Return cond
            Else
                Return cond
            End If

        End If

    End Function

    Private Sub cmdListados_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdListados.Click
        Dim frmLt As Listados_Principal.frmPrincipal = Listados_Principal.frmPrincipal.Instance(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
        frmLt.Show()
    End Sub

    Private Sub fr_SeparacionH2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frConsInterno.Paint

    End Sub

    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click

        ' The order dialog uses the main connection. The listing below also needs the secondary
        ' connection, which is opened here if it is closed.
        Dim frm = New Listados_Principal.frmOrdenListado(ResourceStrings.ReadString(16278), cBD._conexion, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings)
        If AppState.SecondaryConnection.State = ConnectionState.Closed Then
            AppState.SecondaryConnection.Open()
        End If
        Dim cBD1 = New ConexionBD(AppState.SecondaryConnection)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Generation runs only when the user confirms with OK, and it uses the order chosen in
            ' the dialog.
            Dim genera As New Listados_Principal.Generales(cBD, cBD1, AppState.ColorSettings, AppState.ResizeSettings, AppState.CurrentStep, AppState.ActiveKey, PackedResource.ReadInt32(5996) <> 0)
            genera.CrearListadoProductos_DesdeStock("", ResourceStrings.ReadString(16297), ResourceStrings.ReadString(16362), PackedResource.ReadInt32(6000), "", False, frm.orden)
        End If
        ' Closed whether or not the dialog was confirmed, so the connection is open only for the
        ' time of this handler.
        AppState.SecondaryConnection.Close()

    End Sub

    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frmPrincipal
        Get
            ' When a form already exists, it is only activated, and the arguments are ignored, so
            ' state passed on a later call has no effect.
            If m_vInstancePrinc Is Nothing Then
                m_vInstancePrinc = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                m_vInstancePrinc.Activate()
            End If
            Return m_vInstancePrinc
        End Get
    End Property

    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' The colour settings are keyed by the assembly name and this form's type name, joined by
        ' a string from the resources.
        AppState.ColorSettings = New Utilidades.Colorear(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ResourceStrings.ReadString(929) & Me.GetType.ToString)
        AppState.ColorSettings.ColorearFormulario(Me)
        ' Reads the stored dimensions into tamañoH and tamañoV. CambiarTamaño then scales the
        ' newly built form against them, after which the fields hold the real size.
        AppState.ResizeSettings.ObtenerDimensiones(tamañoH, tamañoV)
        AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, tamañoH, tamañoV, PackedResource.ReadInt32(6008) <> 0)
        Me.tamañoH = Me.Width
        Me.tamañoV = Me.Height
        Traducir()
        ' Read after ColorearFormulario, so both colours reflect the colouring just applied. Load
        ' uses them when it builds the panel objects.
        AppState.SecondaryColor = AppState.ColorSettings.Obtenercolorletra
        AppState.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub Traducir()
        ' Any language other than the default gets a new Idiomas, which translates the controls
        ' over the main connection.
        If AppState.CurrentStep <> ResourceStrings.ReadString(932) Then
            AppState.CurrentLanguage = New Utilidades.Idiomas
            AppState.CurrentLanguage.TraducirFormulario(AppState.MainConnection, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        ' The startup folder sits between two strings from the resources. ObtenerDisco_Procesador
        ' builds the same string for its own separate connection.
        Dim cadena As String = ResourceStrings.ReadString(15006) & Application.StartupPath & ResourceStrings.ReadString(15099)
        AppState.SecondaryConnection = New OleDbConnection(cadena)
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' Takes one element, chosen by index from the resources, from the split of the DataSource
        ' file name. If the split yields fewer elements than that index needs, this throws.
        nombre = Split(Path.GetFileName(AppState.MainConnection.DataSource), ResourceStrings.ReadString(16260), PackedResource.ReadInt32(6020), CType(PackedResource.ReadInt32(6024), CompareMethod))(PackedResource.ReadInt32(6028))
        ' If the lowercased connection string contains either marker, the connection's Database
        ' property is used instead of the file name.
        If LCase(AppState.MainConnection.ConnectionString).Contains(ResourceStrings.ReadString(15796)) Or LCase(AppState.MainConnection.ConnectionString).Contains(ResourceStrings.ReadString(15805)) Then
            nombre = AppState.MainConnection.Database
        End If
        ' Upper-cased before being returned. It becomes AppState.ActiveKey, which Load and
        ' ModCaducadoCandado compare against.
        Return UCase(nombre)
    End Function

    Private Sub frmPrincipal_ResizeBegin(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeBegin
        ' Records the size before a user drag, so ResizeEnd can scale from it.
        tamañoH = Me.Width
        tamañoV = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeEnd
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height
        ' The form is restored to the recorded size first. CambiarTamaño is then given both the
        ' old size and the dragged size, and the fields afterwards take whatever size it leaves.
        Me.Width = CInt(tamañoH)
        Me.Height = CInt(tamañoV)
        AppState.ResizeSettings.CambiarTamaño(Me, tamañoH, tamañoV, anchoActual, altoActual, PackedResource.ReadInt32(6232) <> 0)
        tamañoH = Me.Width
        tamañoV = Me.Height
    End Sub

    ''' <summary>
    ''' Same restore-and-scale as ResizeEnd, but only for the maximised window, as in frmStockBase:
    ''' the hidden state that was read here is empty (Normal), which scaled on every resize and
    ''' never stopped. Other states leave the layout untouched.
    ''' </summary>
    Private Sub frmPrincipal_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Maximising does not raise ResizeBegin, so the fields still hold the size from before the
        ' maximise.
        If WindowState = FormWindowState.Maximized Then
            Dim anchoActual As Double = Me.Width
            Dim altoActual As Double = Me.Height
            Me.Width = CInt(tamañoH)
            Me.Height = CInt(tamañoV)
            AppState.ResizeSettings.CambiarTamaño(Me, tamañoH, tamañoV, anchoActual, altoActual, PackedResource.ReadInt32(6240) <> 0)
            tamañoH = Me.Width
            tamañoV = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom1.Click
        ' Reduces the form through the shared resize settings.
        AppState.ResizeSettings.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        ' The Zoom and flag hover labels follow one pattern: shown while the mouse moves over the
        ' control, hidden when it leaves.
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub fr_Zoom2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom2_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub fr_Zoom4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub Bandera_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom2.Click
        ' The colour index must advance before the form is recoloured, or the old scheme would be
        ' applied again.
        AppState.ColorSettings.AumentarIndicecol()
        AppState.ColorSettings.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom3.Click

    End Sub

    Private Sub tmrIdiomas_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrIdiomas.Tick
        ' Disables itself on the first tick, so the height adjustment runs only once per enabling.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - PackedResource.ReadInt32(6288)
    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Cleared first, so when the query returns no row both outputs come back empty, not with
        ' the caller's old values.
        disco = ""
        procesador = ""
        Dim cadena As String = ResourceStrings.ReadString(15006) & Application.StartupPath & ResourceStrings.ReadString(15099)
        Dim conexionLocal As New OleDbConnection(cadena)
        conexionLocal.Open()
        Dim cBDLocal As New ConexionBD(conexionLocal)
        Dim rs As OleDbDataReader = cBDLocal.ConsultaBD(ResourceStrings.ReadString(17168))
        If rs.Read Then
            ' CStr of a DBNull column throws, so both columns must hold values in the row that is
            ' read.
            disco = CStr(rs(ResourceStrings.ReadString(17229)))
            procesador = CStr(rs(ResourceStrings.ReadString(17240)))
        End If
        ' Closing the local connection ends the reader's use. The main connection is not touched
        ' by this method.
        conexionLocal.Close()
    End Sub
End Class
