''' <summary>
''' The settings window and the data import (009), opened as the start opens them. Much of what the
''' window reads and writes is hidden (StringDecoder, IntConstants): those jobs are followed up to
''' the hidden value they stop at.
''' </summary>
Public Class ConfiguracionPruebas
    Private ReadOnly bd As ConexionBD = Base.Nueva()

    ''' <summary>The window as the parts build it, for the machine PC1 with processor CPU (the user's id is PC1CPU).</summary>
    Private Function Abrir() As Form
        Dim f As New Configuracion.frm_Principal(bd._conexion, "PC1", "CPU", New Redimensionar(bd._conexion, "PC1", "CPU"), "es")
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Control(Of T As Control)(f As Form, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    ''' <summary>A click on the named control, also where the window keeps it hidden.</summary>
    Private Shared Sub Pulsar(f As Form, nombre As String)
        Dim c = f.Controls.Find(nombre, True).Single()
        c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The exception that a click on the named control ends in.</summary>
    Private Shared Function Falla(f As Form, nombre As String) As Exception
        Return Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(f, nombre)).InnerException
    End Function

    Private Function Valor(sql As String) As Object
        Dim t = bd.ConsultaBD_DataTable(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Private Shared Function Abiertas(nombre As String) As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().FullName = nombre).ToList()
    End Function

    <Fact>
    Public Sub SeAbreDesdeElInicioConSusColoresYSusPestañasYSeCierraConSalir()
        Dim f = TPV.Inicio.AbrirParte("Configuracion")
        f.Show()
        Application.DoEvents()
        Assert.IsType(Of Configuracion.frm_Principal)(f)
        ' The swatches of the eight schemes take their colours from the table colores.
        Assert.Equal(Color.FromArgb(39, 45, 74).ToArgb(), Control(Of TextBox)(f, "txt_color1").BackColor.ToArgb())
        Assert.Equal(Color.FromArgb(60, 60, 60).ToArgb(), Control(Of TextBox)(f, "txt_color8").BackColor.ToArgb())
        Control(Of Button)(f, "cmd_Otros").PerformClick()
        Assert.True(Control(Of Panel)(f, "fr_Otros").Visible)
        Assert.False(Control(Of Panel)(f, "fr_Generales").Visible)
        Control(Of Button)(f, "Button2").PerformClick()
        Assert.True(Control(Of Panel)(f, "fr_Generales").Visible)
        Control(Of Button)(f, "cmd_Salir").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub GuardarLosDatosDelNegocioSeDetieneEnSuConsultaOculta()
        Using f = Abrir()
            Control(Of TextBox)(f, "txtnombre").Text = "Peluquería Ana"
            ' The save and cancel buttons only come up while editing, a flag that the source hides.
            Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
            ' Saving goes through the hidden query and columns that the business data are read with.
            Assert.IsType(Of ArgumentException)(Falla(f, "cmdAceptar"))
        End Using
    End Sub

    <Fact>
    Public Sub ElCajeroYElCodigoDeBarrasSeGuardanAlMarcarlos()
        Using f = Abrir()
            Dim cajero = Control(Of CheckBox)(f, "ChkPedirEmpleado")
            cajero.Checked = True
            cajero.Checked = False
            Assert.Equal(0, CInt(Valor("SELECT Valor FROM COMUN WHERE Codigo = 'IdentificarCajero'")))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM COMUN WHERE Codigo = 'IdentificarCajero'")))
            Control(Of CheckBox)(f, "check_code128").Checked = True
            Assert.Equal(1, CInt(Valor("SELECT Valor FROM COMUN WHERE Codigo = 'BALANZA' AND Activo = 1")))
            ' EAN-13 takes the place of Code 128 on screen. The given deletes name no column
            ' ("'BALANZA'"), so nothing is deleted: each change adds its row.
            Control(Of CheckBox)(f, "check_ean13").Checked = True
            Assert.False(Control(Of CheckBox)(f, "check_code128").Checked)
            Assert.Equal({"1 1", "1 0", "2 1"}, bd.ConsultaBD_DataTable("SELECT Valor || ' ' || Activo FROM COMUN WHERE Codigo = 'BALANZA' ORDER BY rowid").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub LosInterruptoresDeSentenciaOcultaNoEscribenNadaYLaDobleNumeracionMuestraSusCampos()
        Using f = Abrir()
            For Each nombre In {"chkConteoCierre", "chkActivarFiltroTerminal", "chkCajaDiaria"}
                Control(Of CheckBox)(f, nombre).Checked = True
            Next
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM COMUN")))
            Assert.False(Control(Of TextBox)(f, "txtBoletaInicial").Visible)
            Control(Of CheckBox)(f, "chkDobleNumeracion").Checked = True
            Assert.True(Control(Of TextBox)(f, "txtBoletaInicial").Visible)
            Assert.True(Control(Of TextBox)(f, "txtUltBoleta").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LasMuestrasDeColorGuardanSuEsquemaEnElUsuario()
        bd.GrabacionBD("INSERT INTO USUARIO (ID_USUARIO) VALUES ('PC1CPU')")
        Using f = Abrir()
            ' Scheme 2 stores its value by the same id, also when the id is no number.
            Pulsar(f, "txt_color2")
            Assert.Equal("9628", Valor("SELECT COLOR_FONDO FROM USUARIO WHERE ID_USUARIO = 'PC1CPU'"))
            ' Schemes 1 and 3 store their number as the user's COLOR_FONDO; the swatches keep their colours.
            Pulsar(f, "Lb_color1")
            Assert.Equal("1", Valor("SELECT COLOR_FONDO FROM USUARIO WHERE ID_USUARIO = 'PC1CPU'"))
            Assert.Equal(Color.Red, Control(Of Label)(f, "Lb_color1").ForeColor)
            Pulsar(f, "txt_color3")
            Assert.Equal("3", Valor("SELECT COLOR_FONDO FROM USUARIO WHERE ID_USUARIO = 'PC1CPU'"))
            Assert.Equal(Color.Red, Control(Of Label)(f, "Lb_color3").ForeColor)
            Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM colores WHERE comando IS NOT NULL")))
            Assert.Equal(Color.FromArgb(39, 45, 74).ToArgb(), Control(Of TextBox)(f, "txt_color1").BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ElHorarioSeAbreYSuGuardadoSeDetieneEnElTamañoOcultoDeSuSentencia()
        Using f = Abrir()
            Control(Of Button)(f, "cmd_Otros").PerformClick()
            Control(Of Button)(f, "cmdHorario").PerformClick()
            Assert.True(Control(Of Panel)(f, "frHorario").Visible)
            Assert.False(Control(Of Panel)(f, "fr_botones").Visible)
            Assert.IsType(Of IndexOutOfRangeException)(Falla(f, "cmdAceptarHorario"))
            Control(Of Button)(f, "cmdCancelarHorario").PerformClick()
            Assert.False(Control(Of Panel)(f, "frHorario").Visible)
            Assert.True(Control(Of Panel)(f, "fr_botones").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BorrarLosDatosDePruebaVaciaArticulosClientesYServiciosYSeDetieneEnSuMarcaOculta()
        bd.GrabacionBD("INSERT INTO Productos (Codigo, Nombre) VALUES (1, 'Champú')")
        bd.GrabacionBD("INSERT INTO Clientes (Codigo, Nombre) VALUES (1, 'Ana')")
        bd.GrabacionBD("INSERT INTO Servicios (Codigo, Descripcion) VALUES (1, 'Corte')")
        Using f = Abrir()
            ' The removal's mark goes where a hidden query reads it: a table that the stand-in cannot name.
            Assert.IsType(Of InvalidOperationException)(Falla(f, "cmdAceptarEliminarDatosPrueba"))
            For Each tabla In {"Productos", "Clientes", "Servicios"}
                Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM " & tabla)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ElServidorSqlServerSeDetieneEnElNombreOcultoDeSuArchivo()
        Using f = Abrir()
            Dim servidor = Control(Of TextBox)(f, "txtServidorSqlServer")
            Control(Of CheckBox)(f, "chkSqlServer").Checked = True
            Assert.True(servidor.Enabled)
            servidor.Text = "SERVIDOR"
            ' The file's name is hidden: what is left is the program's own folder.
            Dim e = Falla(f, "cmdAceptarSqlServer")
            Assert.True(TypeOf e Is IO.IOException OrElse TypeOf e Is UnauthorizedAccessException, e.ToString())
            Control(Of CheckBox)(f, "chkSqlServer").Checked = False
            Assert.False(servidor.Enabled)
            Pulsar(f, "cmdAceptarSqlServer")
        End Using
    End Sub

    <Fact>
    Public Sub AbreLasDemasVentanasDeConfiguracion()
        Dim f = TPV.Inicio.AbrirParte("Configuracion")
        f.Show()
        Application.DoEvents()
        Dim ventanas = New Dictionary(Of String, String) From {
            {"cmdImpresoras", "Ticket.frm_Impresoras"}, {"cmdConfCajetin", "Ticket.frm_ConfCajetin"}, {"cmdTicket", "Ticket.frmSelDisTicket"},
            {"cmdIdiomas", "CambioIdiomas.frm_Idiomas"}, {"cmdContratro", "Configuracion.frm_ContratoConfi"}, {"cmdIncidencias", "Incidencias.frm_Incidencias"},
            {"cmdRetiradas", "Retiradas.frm_Retiradas"}, {"cmdPrecios", "Precios.frm_Precios"}, {"cmdPWDireccion", "Configuracion.frm_CambioPWDireccion"},
            {"cmdConfRegional", "ConfRegional.frm_Principal"}, {"Bandera", "ConfRegional.frm_Principal"}, {"cmdEtiqueta", "CodigoBarras.frm_imprimiretiquetas"},
            {"cmdFacturas", "Facturas.frm_RegistroFacturas"}}
        For Each v In ventanas
            Pulsar(f, v.Key)
            Dim abierta = Abiertas(v.Value)
            Assert.True(abierta.Count = 1, v.Key)
            abierta(0).Close()
        Next
        ' The modal ones: permissions, customer display and the backup, which leaves the window open when cancelled.
        Control(Of Button)(f, "cmd_Otros").PerformClick()
        For Each v In {"Permisos|PermisosUsuarios.frmPrincipal", "ConfigVisor|Visor.frmPrincipal", "CopiaSeguridad|CopiaSeguridad.frm_copiaSeguridad"}
            Dim abierta = Base.PulsarConDialogo(Control(Of Button)(f, "cmd" & v.Split("|"c)(0)), Sub(d) d.Close())
            Assert.Equal(v.Split("|"c)(1), abierta.GetType().FullName)
        Next
        Assert.False(f.IsDisposed)
        f.Close()
    End Sub

    <Fact>
    Public Sub ElPanelDeLaBalanzaSeAbreYSeCierraConUnCodigoElegido()
        Using f = Abrir()
            Control(Of Button)(f, "cmd_Otros").PerformClick()
            Control(Of Button)(f, "cb_balanza").PerformClick()
            Assert.True(Control(Of Panel)(f, "fr_balanza").Visible)
            Assert.False(Control(Of Panel)(f, "fr_botones").Visible)
            Control(Of CheckBox)(f, "chkBalanza").Checked = True
            Control(Of CheckBox)(f, "check_ean13").Checked = True
            Control(Of Button)(f, "bt_salir_balanza").PerformClick()
            Assert.True(Control(Of Panel)(f, "fr_botones").Visible)
            Assert.True(Control(Of Button)(f, "cmd_Generales").Visible)
            ' Code 128 alone is a chosen code too: no message, the panels come back.
            Control(Of Button)(f, "cb_balanza").PerformClick()
            Control(Of CheckBox)(f, "check_code128").Checked = True
            Assert.Null(Base.PulsarConDialogo(Control(Of Button)(f, "bt_salir_balanza"), Sub(d) d.Close()))
            Assert.True(Control(Of Panel)(f, "fr_botones").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ElZoomReduceLaVentanaYPasaAlSiguienteEsquemaDeColor()
        Using f = Abrir()
            Dim ancho = f.Width
            Pulsar(f, "fr_Zoom1")
            Assert.Equal(CInt(ancho * 0.8), f.Width)
            Pulsar(f, "fr_Zoom2")
            Assert.Equal(1, CInt(Valor("SELECT Indice FROM utlColores WHERE Formulario = 'Configuracion.Configuracion.frm_Principal'")))
        End Using
    End Sub

    ''' <summary>A data file to import from, made with the stand-in: one table of items.</summary>
    Private Shared Function Origen() As String
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "origen_importacion.mdb")
        IO.File.WriteAllBytes(ruta, New Byte() {})
        Using cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(ruta))
            cn.Open()
            For Each orden In {"CREATE TABLE Articulos (NOMBRE TEXT(255), PVP DOUBLE)", "INSERT INTO Articulos VALUES ('Champú', 9.5)"}
                Using cmd As New OleDbCommand(orden, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return ruta
    End Function

    Private Function AbrirImportacion(tabla As String) As Form
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Dim f As New Configuracion.frmImportacion(bd._conexion, Origen(), tabla, New Colorear(bd._conexion, "", "", "Configuracion.frmImportacion"), tamaño)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub LaImportacionSeAbreDesdeElInicioConLasColumnasDeSuOrigen()
        Dim f = TPV.Inicio.AbrirParte("Importacion")
        f.Show()
        Application.DoEvents()
        Assert.IsType(Of Configuracion.frmImportacion)(f)
        Assert.True(Control(Of Panel)(f, "frProductos").Visible)
        Assert.NotEmpty(Control(Of ListBox)(f, "lbOrigen").Items)
        Control(Of Button)(f, "cmdSalir").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub LosBotonesDeLosCamposYSusMarcasNoSeTapanYCabenEnSuPanel()
        For Each v In {"Clientes|frClientes", "Productos|frProductos"}
            Using f = AbrirImportacion(v.Split("|"c)(0))
                Dim panel = Control(Of Panel)(f, v.Split("|"c)(1))
                ' A mark's field is its name after the first "_": picOK_Nombre and picNo_Nombre share one place.
                Dim campo = Function(c As Control) If(TypeOf c Is Button, c.Name, c.Name.Substring(c.Name.IndexOf("_"c)).ToLower())
                Dim controles = panel.Controls.Cast(Of Control)().Where(Function(c) TypeOf c Is Button OrElse TypeOf c Is PictureBox).ToList()
                For Each c In controles
                    Assert.True(panel.ClientRectangle.Contains(c.Bounds), c.Name)
                    Dim tapado = controles.FirstOrDefault(Function(o) campo(o) <> campo(c) AndAlso o.Bounds.IntersectsWith(c.Bounds))
                    Assert.True(tapado Is Nothing, c.Name & " / " & tapado?.Name)
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub LaImportacionAsignaColumnasLasDevuelveYSeDetieneEnLaConexionOcultaAlOrigen()
        bd.GrabacionBD("INSERT INTO Productos (Codigo, Nombre) VALUES (1, 'Tinte')")
        Using f = AbrirImportacion("Productos")
            Dim lista = Control(Of ListBox)(f, "lbOrigen")
            Dim nombre = Control(Of Button)(f, "cmdProd_Nombre")
            Dim rotulo = nombre.Text
            Assert.Equal({"NOMBRE", "PVP"}, lista.Items.Cast(Of String)().ToArray())
            Pulsar(f, "cmdProd_Nombre")
            lista.SelectedIndex = 0
            Assert.Equal("NOMBRE", nombre.Tag)
            Assert.Equal({"PVP"}, lista.Items.Cast(Of String)().ToArray())
            Assert.True(Control(Of Button)(f, "cmdImportar").Visible)
            ' A second click gives the column back.
            Pulsar(f, "cmdProd_Nombre")
            Assert.Equal(rotulo, nombre.Text)
            Assert.Null(nombre.Tag)
            Assert.Equal({"PVP", "NOMBRE"}, lista.Items.Cast(Of String)().ToArray())
            Pulsar(f, "cmdProd_Nombre")
            lista.SelectedIndex = 1
            ' The items table holds a row: the notice asks what to do with it (keep it, numbering on
            ' after it), then the source is opened through a connection text that the source hides,
            ' and the import says so.
            Dim aviso As String = Nothing, mensajes = 0
            Dim reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                           If TypeOf d Is Configuracion.frmAvisoInfoDestino Then
                                               aviso = Control(Of Label)(d, "Label1").Text
                                               Control(Of RadioButton)(d, "optConservar").Checked = True
                                               Control(Of Button)(d, "cmdSalir").PerformClick()
                                           Else
                                               mensajes += 1
                                               d.Close()
                                           End If
                                       Next
                                   End Sub
            reloj.Start()
            Control(Of Button)(f, "cmdImportar").PerformClick()
            reloj.Dispose()
            Assert.Equal("De la tabla: Productos se han migrado 1 registros", aviso)
            Assert.Equal(1, mensajes)
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Productos")))
            Assert.False(Control(Of Label)(f, "lblImportacionFinalizada").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ElValorDeUnCampoUneDosColumnasYCambiaComillasYRecortaElTexto()
        Using f = AbrirImportacion("Productos")
            Dim t As New DataTable()
            t.Columns.Add("EUROS") : t.Columns.Add("CENTIMOS") : t.Columns.Add("NOMBRE")
            Dim fila = t.Rows.Add("12", "50", "O'Brien ""B""")
            Dim valor = Function(mapa As String, largo As Integer, convierte As Boolean) CStr(f.GetType().GetMethod("GetFieldValue", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, New Object() {fila, mapa, largo, convierte}))
            Assert.Equal("12.50", valor("EUROS - CENTIMOS", 10, True))
            Assert.Equal("O.Brie", valor("NOMBRE", 6, True))
            Assert.Equal("O.Brien .B.", valor("NOMBRE", 50, True))
            ' Without conversion a number comes back as read, for the import's prices and stocks.
            Assert.Equal("12", valor("EUROS", 1, False))
            Assert.Equal("12.50", valor("EUROS - CENTIMOS", 1, False))
        End Using
    End Sub
End Class
