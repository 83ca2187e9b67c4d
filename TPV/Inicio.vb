Imports Utilidades

''' <summary>
''' The program's start: TPV.exe [Part]. It creates the data file from TPV.sql when it is missing,
''' opens the connection, builds the shared Redimensionar and opens the named part's window the
''' way the parts open each other. With no name it lists the names it knows.
''' </summary>
Public Module Inicio
    Private ReadOnly Partes As New SortedDictionary(Of String, Func(Of OleDbConnection, String, String, Redimensionar, String, Form))(StringComparer.OrdinalIgnoreCase) From {
        {"CondicionesUso", Function(cn, disco, proc, tamaño, idioma) New CondicionesUso.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"Avisos", Function(cn, disco, proc, tamaño, idioma) New Avisos.frmAvisoBaseDatos(cn, disco, proc, tamaño, idioma)},
        {"AcercaDe", Function(cn, disco, proc, tamaño, idioma) New AcercaDe.frm_Principal(cn, disco, proc, proc, tamaño, idioma)},
        {"AltaTarifa", AddressOf AbrirAltaTarifa},
        {"DiseñoFolio", Function(cn, disco, proc, tamaño, idioma) New CodigoBarras.frmDiseñoFolio()},
        {"ImprimirEtiquetas", Function(cn, disco, proc, tamaño, idioma) New CodigoBarras.frm_imprimiretiquetas(cn, disco, proc, tamaño, idioma)},
        {"RestaurarCopiaSeguridad", Function(cn, disco, proc, tamaño, idioma) New BaseRestaurarCopiaSeguridad.frm_Principal()},
        {"Servicios", Function(cn, disco, proc, tamaño, idioma) Servicios.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"PackServicios", Function(cn, disco, proc, tamaño, idioma) PackServicios.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"Mantenimiento", Function(cn, disco, proc, tamaño, idioma) PrincipalMantenimiento.frm_PrincipalTPV.Instance(cn, disco, proc, tamaño, idioma)},
        {"Mascotas", Function(cn, disco, proc, tamaño, idioma) Mascotas.frm_Principal.Instance(cn, disco, proc, tamaño, idioma, 0, 0)},
        {"Stock", Function(cn, disco, proc, tamaño, idioma) New Stock.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"StockTPV", Function(cn, disco, proc, tamaño, idioma) New Stock.frmPrincipalTPV(cn, disco, proc, tamaño, idioma)},
        {"Proveedores", Function(cn, disco, proc, tamaño, idioma) Proveedores.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"Productos", Function(cn, disco, proc, tamaño, idioma) Productos.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"ProductoTexTallaColor", Function(cn, disco, proc, tamaño, idioma) Productos.frm_ProductoTexTallaColor.Instance(cn, disco, proc, tamaño, idioma)},
        {"ProductoLibro", Function(cn, disco, proc, tamaño, idioma) New Productos.frm_ProductoLibro(cn, disco, proc, tamaño, idioma)},
        {"ProdElaborado", Function(cn, disco, proc, tamaño, idioma) Productos.frm_ProdElaborado.get_Instance(cn, disco, proc, tamaño, idioma)},
        {"Reimpresion", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmReimpresion(cn, disco, proc, tamaño, idioma)},
        {"TicketRegalo", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmTicketRegalo()},
        {"DisTicketOnOff", Function(cn, disco, proc, tamaño, idioma) New Ticket.frm_DisTicketOnOff()},
        {"DiseñoTicket", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_DiseñoTicket.Instance(cn, disco, proc, tamaño, idioma)},
        {"Impresoras", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_Impresoras.Instance(cn, disco, proc, tamaño, idioma)},
        {"ConfCajetin", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_ConfCajetin.Instance(cn, disco, proc, tamaño, idioma)},
        {"ListadosEstadisticas", Function(cn, disco, proc, tamaño, idioma) AbrirListado(GetType(Listados_Estadisticas_Stock_Agenda_Bonos.Listados_Estadisticas), cn, disco, proc, tamaño, idioma)},
        {"ListadosAgendaBonos", Function(cn, disco, proc, tamaño, idioma) AbrirListado(GetType(Listados_Estadisticas_Stock_Agenda_Bonos.Listados_Agenda_Bonos), cn, disco, proc, tamaño, idioma)},
        {"GraficosVentasEmpleados", AddressOf AbrirGraficosVentasEmpleados},
        {"AltaClientes", Function(cn, disco, proc, tamaño, idioma) New Clientes.frmAltaClientesCaja(cn, disco, proc, tamaño, New Size(800, 600), idioma, 0, "", Point.Empty)},
        {"Clientes", Function(cn, disco, proc, tamaño, idioma) Clientes.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"ClientesConDeuda", Function(cn, disco, proc, tamaño, idioma) ClientesConDeuda.frmClientesConDeuda.Instance(cn, disco, proc, tamaño, idioma, 0)},
        {"Configuracion", Function(cn, disco, proc, tamaño, idioma) New Configuracion.frm_Principal(cn, disco, proc, tamaño, idioma)},
        {"Importacion", AddressOf AbrirImportacion},
        {"EnvioCorreo", Function(cn, disco, proc, tamaño, idioma) New ServicioCorreos.FrmEnvioCorreo(cn, Dimensiones(tamaño).Width, Dimensiones(tamaño).Height, disco, proc)},
        {"AltaPlantilla", Function(cn, disco, proc, tamaño, idioma) New ServicioCorreos.FrmAltaPlantilla(cn, Dimensiones(tamaño).Width, Dimensiones(tamaño).Height, disco, proc)},
        {"SelPlantilla", Function(cn, disco, proc, tamaño, idioma) New ServicioCorreos.FrmSelPlantilla(cn, Dimensiones(tamaño).Width, Dimensiones(tamaño).Height, disco, proc, idioma)},
        {"OpcionesEstadisticas", Function(cn, disco, proc, tamaño, idioma) New ServicioCorreos.FrmOpcionesEstadisticas(cn, Dimensiones(tamaño).Width, Dimensiones(tamaño).Height, disco, proc)},
        {"Asistencia", Function(cn, disco, proc, tamaño, idioma) New Asistencia.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"Testimonio", Function(cn, disco, proc, tamaño, idioma) New Asistencia.frmTestimonio(cn, disco, proc, tamaño, idioma)},
        {"ConteoCierreCaja", Function(cn, disco, proc, tamaño, idioma) New ConteoCierreCaja.frmPrincipal()},
        {"CajaInicial", Function(cn, disco, proc, tamaño, idioma) New ConteoCierreCaja.frmCajaInicial(cn, disco, proc, tamaño, idioma, 2)},
        {"FichaTecnica", Function(cn, disco, proc, tamaño, idioma) FichaTecnica.frmPrincipal.Instance(cn, disco, proc, tamaño, idioma, 1, 1)},
        {"Caja", Function(cn, disco, proc, tamaño, idioma) Caja.frm_Caja.Instance(cn, disco, proc, tamaño, idioma)},
        {"Bonos", Function(cn, disco, proc, tamaño, idioma) Bonos.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"BonosTPV", Function(cn, disco, proc, tamaño, idioma) Bonos.frm_PrincipalTPV.Instance(cn, disco, proc, tamaño, idioma)},
        {"Cobrar", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmCobrar_Estetica(New Point(c.ChildPanel.Left + 5, c.ChildPanel.Top + c.fr_SeparacionH1.Top + 3), New Size(c.ChildPanel.Width, c.ChildPanel.Height - c.fr_SeparacionH1.Top), Val(c.CajaText_Pago.Text), c.frCliente.Tag, True, c.dtpFechaVenta.Value, c.lbl_Empleado.Tag))},
        {"AbonoVenta", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmAbonoVenta(c.Location, c.Size, c.lbl_Empleado.Tag))},
        {"OpcionesCaja", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmOpcionesCaja(c.Location, c.Size, New App.SalesGlobals.EmployeeEntry(CStr(c.txtnomCliente.Tag), c.txtnomCliente.Text, "", "", "", "", "", 0)))},
        {"ObservacionesCaja", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmObservacionesCaja(c.Location, c.Size))},
        {"VentasActivas", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmVentasActivas(c.Location, c.Size))},
        {"CatalogoPeinados", Function(cn, disco, proc, tamaño, idioma) DesdeLaCaja(cn, disco, proc, tamaño, idioma, Function(c) New Caja.frmCatalogoPeinados())}
    }

    ''' <summary>
    ''' What follows the part's name on the command line. The listings (013) and charts (015) have no
    ''' window of their own (the listings menu that ran them is missing): here they name the public
    ''' method to run and its values, e.g. ListadosEstadisticas CrearListadoGastos 2024-01-01 2024-12-31 "".
    ''' </summary>
    Public Argumentos As String() = {}

    Public Function Main(args As String()) As Integer
        If args.Length = 0 OrElse Not Partes.ContainsKey(args(0)) Then
            If args.Length > 0 Then Console.Error.WriteLine("Unknown part: " & args(0))
            Console.WriteLine("TPV.exe Part, where Part is one of: " & String.Join(", ", Partes.Keys))
            Return If(args.Length = 0, 0, 1)
        End If
        Application.EnableVisualStyles()
        ' As on Windows, an error in an event handler is shown and the program goes on.
        AddHandler Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Argumentos = args.Skip(1).ToArray()
        Application.Run(AbrirParte(args(0)))
        Return 0
    End Function

    ''' <summary>Makes the data file if it is missing, connects, and builds the named part's window.</summary>
    Public Function AbrirParte(nombre As String) As Form
        ' The windows run without WinForms' SynchronizationContext: Mono's WCF client (027's mail
        ' credits) may finish its HTTP requests on that context, which the window's thread blocks
        ' while it waits for the answer, and the call then times out.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        Dim ruta = ConexionBD.RutaBaseDatos()
        If Not IO.File.Exists(ruta) Then CrearBaseDatos(ruta)
        ' The reports files, each made from the reports schema: beside the program, the one under Datos
        ' that 010 (and 028) open, and adbd.mdb, which 006's budget print opens.
        For Each informes In {"Informes.accdb", IO.Path.Combine("Datos", "Informes.mdb"), "adbd.mdb"}
            Dim rutaInformes = IO.Path.Combine(Application.StartupPath, informes)
            If Not IO.File.Exists(rutaInformes) Then IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(rutaInformes)) : CrearBaseDatos(rutaInformes, "Informes.sql")
        Next
        Dim bd = ConexionBD.AbrirConexion()
        ' The program's local database, which the parts write to through Comunes.BD_Local (008).
        Comunes.BD_Local = New Comunes.BaseDatosLocal(bd)
        Dim proc As String = ""
        Dim disco = New VariablesIniciales().localizarProcesador(proc)
        Dim tamaño As New Redimensionar(bd._conexion, disco, proc)
        Dim idioma = bd.ConsultaBD_DataTable("SELECT Idioma FROM UltimaConexion")
        Dim letra As String = If(idioma.Rows.Count > 0 AndAlso Not IsDBNull(idioma.Rows(0)(0)), CStr(idioma.Rows(0)(0)), Idiomas.CASTELLANO)
        Return Partes(nombre)(bd._conexion, disco, proc, tamaño, letra)
    End Function

    ''' <summary>Builds the named part's window as AbrirParte does, with what follows the name (see Argumentos).</summary>
    Public Function AbrirParte(nombre As String, ParamArray argumentos As String()) As Form
        Inicio.Argumentos = argumentos
        Return AbrirParte(nombre)
    End Function

    ''' <summary>The size stored for the program's windows, for the parts that take it as a width and a height (0, 0 when none is: the windows keep their own).</summary>
    Private Function Dimensiones(tamaño As Redimensionar) As SizeF
        Dim ancho, alto As Double
        tamaño.ObtenerDimensiones(ancho, alto)
        Return New SizeF(CSng(ancho), CSng(alto))
    End Function

    ''' <summary>Creates the data file at ruta from the schema TPV.sql (or the one named) beside the program.</summary>
    Public Sub CrearBaseDatos(ruta As String, Optional archivoEsquema As String = "TPV.sql")
        Dim esquema = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, archivoEsquema))
        IO.File.WriteAllBytes(ruta, New Byte() {})
        Using cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(ruta))
            cn.Open()
            Dim sinComentarios = Text.RegularExpressions.Regex.Replace(esquema, "^\s*--.*$", "", Text.RegularExpressions.RegexOptions.Multiline)
            For Each sentencia In Text.RegularExpressions.Regex.Split(sinComentarios, ";\s*$", Text.RegularExpressions.RegexOptions.Multiline)
                If sentencia.Trim() <> "" Then
                    Using cmd As New OleDbCommand(sentencia, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' 006's windows that the till opens over itself (or that nothing opens), opened on their own: the
    ''' till is built first, as it sets the sale's shared state, and its screen loaded as its Load
    ''' does; the window then gets what the till passes it (no sale is on screen: its total is 0).
    ''' </summary>
    Private Function DesdeLaCaja(cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String, ventana As Func(Of Caja.frm_Caja, Form)) As Form
        Dim c As New Caja.frm_Caja(cn, disco, proc, tamaño, idioma)
        App.SalesGlobals.Sale = New Caja.Venta(App.SalesGlobals.Database)
        c.PantallaInicial()
        Return ventana(c)
    End Function

    ''' <summary>
    ''' 009's import of items into the program; nothing in the parts opens it, so the start gives it
    ''' the program's own data file as the file to import from.
    ''' </summary>
    Private Function AbrirImportacion(cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As Form
        Dim colorear As New Colorear(cn, disco, proc, GetType(Configuracion.frmImportacion).Assembly.GetName.Name & "." & GetType(Configuracion.frmImportacion).ToString)
        Return New Configuracion.frmImportacion(cn, ConexionBD.RutaBaseDatos(), Configuracion.gc_strPRODUCTO, colorear, tamaño)
    End Function

    ''' <summary>018's price-list window reads the program's state from its class A, which the start sets first; a new tariff has code 0.</summary>
    Private Function AbrirAltaTarifa(cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As Form
        ListasPrecios.A.Estado.conexion = cn
        ListasPrecios.A.Estado.disco = disco
        ListasPrecios.A.Estado.proc = proc
        ListasPrecios.A.Estado.tamaño = tamaño
        ListasPrecios.A.Estado.idiomaTrad = idioma
        Return New ListasPrecios.frmAltaTarifa(0)
    End Function

    ''' <summary>
    ''' Opens the reports file beside the program for a listing. 029's report window (frmGrafico),
    ''' which the listings open, reads its table through 029's shared state, set here as 029's menus set it.
    ''' </summary>
    Private Function AbrirInformes(cn As OleDbConnection, color As Colorear, tamaño As Redimensionar) As OleDbConnection
        Dim informes As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(IO.Path.Combine(Application.StartupPath, "Informes.accdb")))
        informes.Open()
        AppShared.AppState.MainConnection = cn
        AppShared.AppState.SecondaryConnection = informes
        AppShared.AppState.ColorSettings = color
        AppShared.AppState.ResizeSettings = tamaño
        Return informes
    End Function

    ''' <summary>The area that a listing's wait window covers: a strip across the middle of the screen.</summary>
    Private Function AreaEspera() As Rectangle
        Dim pantalla = Screen.PrimaryScreen.WorkingArea
        Return New Rectangle(pantalla.Left + pantalla.Width \ 4, pantalla.Top + pantalla.Height * 2 \ 5, pantalla.Width \ 2, pantalla.Height \ 5)
    End Function

    ''' <summary>Builds one of 013's listings (the main and reports connections, the wait area, colours, sizes, language, program type, no migration) and runs it.</summary>
    Private Function AbrirListado(clase As Type, cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As Form
        Dim color As New Colorear(cn, disco, proc, clase.FullName)
        Dim area = AreaEspera()
        Return Listar(Activator.CreateInstance(clase, cn, AbrirInformes(cn, color, tamaño), area.Location, area.Size, color, tamaño, idioma, Application.ProductName, False), cn)
    End Function

    ''' <summary>Sets the charts' program-wide values (015's DatosGlobales; their temporary tables are in the reports file) and runs a chart.</summary>
    Private Function AbrirGraficosVentasEmpleados(cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As Form
        Dim color As New Colorear(cn, disco, proc, GetType(Graficos.GraficosVentasEmpleados).FullName)
        Graficos.DatosGlobales.conGlobal = cn
        Graficos.DatosGlobales.contmp = AbrirInformes(cn, color, tamaño)
        Graficos.DatosGlobales.MiConfiguracion = color
        Graficos.DatosGlobales.MiReDimension = tamaño
        Graficos.DatosGlobales.IdiomaTraduccion = idioma
        Dim area = AreaEspera()
        Return Listar(New Graficos.GraficosVentasEmpleados(area.Location, area.Size, idioma, False), cn)
    End Function

    ''' <summary>
    ''' Runs the listing's public method that Argumentos names with the values that follow it (dates
    ''' as yyyy-MM-dd, True or False, numbers, texts; an employee by code, "" for none), as the
    ''' listings menu did, and hands on the window it leaves open: the report or the no-data notice.
    ''' </summary>
    Private Function Listar(listado As Object, cn As OleDbConnection) As Form
        Dim metodos = listado.GetType().GetMethods().Where(Function(m) m.DeclaringType Is listado.GetType()).ToList()
        Dim metodo = metodos.FirstOrDefault(Function(m) Argumentos.Length > 0 AndAlso m.Name = Argumentos(0) AndAlso m.GetParameters().Length = Argumentos.Length - 1)
        If metodo Is Nothing Then Throw New ArgumentException("Give the listing and its values, one of: " & String.Join("; ", metodos.Select(Function(m) m.Name & " " & String.Join(" ", m.GetParameters().Select(Function(p) p.Name)))))
        metodo.Invoke(listado, metodo.GetParameters().Select(Function(p, i) Valor(Argumentos(i + 1), p.ParameterType, cn)).ToArray())
        Return Application.OpenForms(Application.OpenForms.Count - 1)
    End Function

    Private Function Valor(texto As String, tipo As Type, cn As OleDbConnection) As Object
        If tipo IsNot GetType(Graficos.Empleado) Then Return Convert.ChangeType(texto, tipo, Globalization.CultureInfo.InvariantCulture)
        If texto = "" Then Return Nothing
        Using cmd As New OleDbCommand("SELECT nombre, apellidos FROM empleados WHERE codigo = ?", cn)
            cmd.Parameters.Add(New OleDbParameter("", CLng(texto)))
            Using dr = cmd.ExecuteReader()
                dr.Read()
                Return New Graficos.Empleado With {.nombre = dr("nombre") & "", .apellidos = dr("apellidos") & ""}
            End Using
        End Using
    End Function
End Module
