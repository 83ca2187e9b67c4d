Imports PanelTactil

''' <summary>
''' The services window (028), opened as the start opens it, on a fresh data file with two
''' sections and three services. Its modal windows are answered from a timer, as a user would.
''' </summary>
Public Class ServiciosPruebas
    Inherits PruebasDeVentana

    Public Sub New()
        MyBase.New("Servicios")
        bd.GrabacionBD("INSERT INTO Seccion (Código, Descripción) VALUES (1, 'Corte')")
        bd.GrabacionBD("INSERT INTO Seccion (Código, Descripción) VALUES (2, 'Color')")
        Servicio(10, "Corte caballero", 1, True)
        Servicio(20, "Corte señora", 1, True)
        Servicio(30, "Tinte", 2, True)
    End Sub

    Private Sub Servicio(codigo As Integer, nombre As String, seccion As Integer, activo As Boolean)
        bd.GrabacionBD("INSERT INTO servicios (codigo, nombre, Precio, Impuesto, Duracion, Seccion, MostrarEnCaja, Posicion, Estado) VALUES (" &
                       codigo & ", '" & nombre & "', 12.5, 21, 30, " & seccion & ", True, 101, " & activo & ")")
    End Sub

    Private Shared Function Filas(f As Form) As String()
        Return Control(Of DataGridView)(f, "grid_Servicios").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nombre").Value)).ToArray()
    End Function

    ''' <summary>Presses the button of the touch panel whose caption is texto.</summary>
    Private Shared Sub Tocar(f As Form, panel As String, texto As String)
        Dim boton = ObjetosPanel(Control(Of PanelTactil.PanelTactil)(f, panel)).First(Function(o) o.TextoBoton = texto)
        Base.Lanzar(boton, "Boton_Click", boton, EventArgs.Empty)
    End Sub

    Private Shared Function ObjetosPanel(c As Control) As IEnumerable(Of ObjetoPanel)
        Return c.Controls.OfType(Of ObjetoPanel)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(h) ObjetosPanel(h)))
    End Function

    <Fact>
    Public Sub ListaLosServiciosYLosFiltraPorSeccion()
        Dim f = Abrir()
        Assert.Equal({"Corte caballero", "Corte señora", "Tinte"}, Filas(f))
        Assert.Equal("Corte caballero", Control(Of TextBox)(f, "txtnombre").Text)
        Tocar(f, "panelSecciones", "Color")
        Assert.Equal({"Tinte"}, Filas(f))
        Tocar(f, "panelSecciones", "Todos")
        Assert.Equal(3, Filas(f).Length)
        Tocar(f, "panelSeccionesMto", "Color")
        Assert.Equal("2", Control(Of Label)(f, "lblSeccionSeleccionada").Tag)
    End Sub

    <Fact>
    Public Sub NavegaPorLosServicios()
        Dim f = Abrir()
        Dim nombre = Control(Of TextBox)(f, "txtnombre")
        Pulsar(f, "cmdUltimo")
        Assert.Equal("Tinte", nombre.Text)
        Pulsar(f, "cmdSiguiente")
        Assert.Equal("Tinte", nombre.Text)
        Pulsar(f, "cmdAnterior")
        Assert.Equal("Corte señora", nombre.Text)
        Pulsar(f, "cmdPrimero")
        Assert.Equal("Corte caballero", nombre.Text)
        Pulsar(f, "cmdAnterior")
        Assert.Equal("Corte caballero", nombre.Text)
        Base.Lanzar(f, "OnServicesGridCellClick", f, New DataGridViewCellEventArgs(0, 2))
        Assert.Equal("Tinte", nombre.Text)
        Assert.Equal("30", Control(Of TextBox)(f, "txtcodigo").Text)
    End Sub

    <Fact>
    Public Sub NuevoSeDetieneEnLaColumnaOcultaDelCodigoMaximo()
        Dim f = Abrir()
        Dim e = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Base.Lanzar(f, "OnNewClicked", f, EventArgs.Empty))
        Assert.Contains("LoadCodes", e.InnerException.StackTrace)
        Assert.Equal("", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Equal("sin rango", Control(Of TextBox)(f, "txtPrecio").Text)
    End Sub

    <Fact>
    Public Sub GuardaLosCambiosDelServicio()
        Dim f = Abrir()
        Pulsar(f, "cmdUltimo")
        Control(Of TextBox)(f, "txtnombre").Text = "Tinte y peinado"
        Control(Of TextBox)(f, "txtPrecio").Text = (31.5).ToString()
        Tocar(f, "panelSeccionesMto", "Corte")
        Assert.True(Control(Of Panel)(f, "fm_boton").Visible)
        Pulsar(f, "cmdAceptar")
        Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
        Assert.Equal("Tinte y peinado", Valor("SELECT nombre FROM servicios WHERE codigo = 30"))
        Assert.Equal(31.5, CDbl(Valor("SELECT Precio FROM servicios WHERE codigo = 30")))
        Assert.Equal(1L, CLng(Valor("SELECT Seccion FROM servicios WHERE codigo = 30")))
        Assert.Equal(3L, CLng(Valor("SELECT COUNT(*) FROM servicios")))
        Assert.Equal("Tinte y peinado", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Contains("Tinte y peinado", Filas(f))
    End Sub

    <Fact>
    Public Sub NoGuardaConElCodigoDeOtroServicio()
        Dim f = Abrir()
        Pulsar(f, "cmdUltimo")
        Control(Of TextBox)(f, "txtcodigo").Text = "10"
        Dim mensaje As String = Nothing
        Dialogo.Responder(Sub() Pulsar(f, "cmdAceptar"),
                          Sub(m)
                              mensaje = Dialogo.TextoMensaje(m)
                              m.Close()
                          End Sub)
        Assert.Equal("CODIGO DE SERVICIO ASIGNADO A OTRO PRODUCTO Corte caballero", mensaje)
        Assert.Equal(30L, CLng(Valor("SELECT codigo FROM servicios WHERE nombre = 'Tinte'")))
        Assert.True(Control(Of Panel)(f, "fm_boton").Visible)
    End Sub

    <Fact>
    Public Sub EliminarSeDetieneEnElProcedimientoAlmacenadoQueNoExiste()
        Dim f = Abrir()
        Pulsar(f, "cmdUltimo")
        Pulsar(f, "cmdEliminar")
        Assert.True(Control(Of Label)(f, "lblMensajeEliminar").Visible)
        Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Base.Lanzar(f, "OnSaveClicked", f, EventArgs.Empty))
        Assert.Equal(3L, CLng(Valor("SELECT COUNT(*) FROM servicios WHERE Estado = True")))
    End Sub

    <Fact>
    Public Sub LaDescripcionEsLaDelContadorPedido()
        bd.GrabacionBD("CREATE TABLE RelacServicios (Contador LONG, Identificador TEXT(1), Nombre TEXT(255))")
        bd.GrabacionBD("INSERT INTO RelacServicios (Contador, Identificador, Nombre) VALUES (1, 'S', 'Corte caballero')")
        bd.GrabacionBD("INSERT INTO RelacServicios (Contador, Identificador, Nombre) VALUES (2, 'S', 'Tinte')")
        Dim f = Abrir()
        Assert.Equal("Tinte", f.GetType().GetMethod("GetServiceDescription", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {"2"}))
    End Sub

    <Fact>
    Public Sub CancelarVuelveAlServicioGuardado()
        Dim f = Abrir()
        Control(Of TextBox)(f, "txtnombre").Text = "Otro"
        Pulsar(f, "cmdCancelar")
        Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
        Assert.Equal("Corte caballero", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Equal("Corte caballero", Valor("SELECT nombre FROM servicios WHERE codigo = 10"))
    End Sub

    <Fact>
    Public Sub BuscaUnServicioYLoMuestra()
        Dim f = Abrir()
        Dialogo.Responder(Sub() Pulsar(f, "cmdBuscar"),
                          Sub(b)
                              Control(Of TextBox)(b, "txtBuscar").Text = "señora"
                              Control(Of Button)(b, "cmdAceptar").PerformClick()
                          End Sub)
        Assert.Equal("Corte señora", Control(Of TextBox)(f, "txtnombre").Text)
        Dialogo.Responder(Sub() Pulsar(f, "cmdBuscar"), Sub(b) Control(Of Button)(b, "cmdCancelar").PerformClick())
        Assert.Equal("Corte señora", Control(Of TextBox)(f, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub RecuperaUnServicioEliminado()
        Servicio(40, "Mechas", 2, False)
        Dim f = Abrir()
        Assert.DoesNotContain("Mechas", Filas(f))
        Dialogo.Responder(Sub() Pulsar(f, "cmdRecuperar"), Sub(r) Control(Of Button)(r, "cmdAceptar").PerformClick())
        Assert.True(CBool(Valor("SELECT Estado FROM servicios WHERE codigo = 40")))
        Assert.Contains("Mechas", Filas(f))
        Assert.Equal("Mechas", Control(Of TextBox)(f, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub ElColorYLaImagenDelServicioSeGuardan()
        Dim archivo = Imagen("servicio.jpg")
        Dim f = Abrir()
        Dialogo.Responder(Sub() Base.Lanzar(f, "PickColor"), Sub(c) Dialogo.BotonConTexto(c, "OK").PerformClick())
        Assert.Equal(Color.Black.ToArgb().ToString(), Control(Of PictureBox)(f, "picImagen").Tag)
        Dialogo.Responder(Sub() Base.Lanzar(f, "ObtenerFoto"), Sub(d) Dialogo.ElegirArchivo(d, archivo))
        Assert.NotNull(Control(Of PictureBox)(f, "picImagenTPV").Image)
        Pulsar(f, "cmdAceptar")
        Assert.Equal(Color.Black.ToArgb().ToString(), Valor("SELECT Color FROM servicios WHERE codigo = 10"))
        Assert.Equal(archivo, Valor("SELECT Imagen FROM servicios WHERE codigo = 10"))
        Pulsar(f, "cmdQuitarImagen")
        Assert.Null(Control(Of PictureBox)(f, "picImagenTPV").Image)
        Assert.Equal("", Control(Of PictureBox)(f, "picImagenTPV").Tag)
    End Sub

    <Fact>
    Public Sub LasCajasDeImporteYDuracionSoloAdmitenNumeros()
        Dim f = Abrir()
        Dim tecla = Function(manejador As String, c As Char, caja As String)
                        Dim e As New KeyPressEventArgs(c)
                        Base.Lanzar(f, manejador, Control(Of TextBox)(f, caja), e)
                        Return e.KeyChar
                    End Function
        Assert.Equal("5"c, tecla("FilterNumericKeyPress", "5"c, "txtPrecio"))
        Assert.Equal(Nothing, tecla("FilterNumericKeyPress", "a"c, "txtImpuesto"))
        Assert.Equal("7"c, tecla("FilterDigitsKeyPress", "7"c, "txtDuracion"))
        Assert.Equal(Nothing, tecla("FilterDigitsKeyPress", "."c, "txtDuracion"))
    End Sub

    <Fact>
    Public Sub LaBanderaYElZoom()
        Dim f = Abrir()
        Dim ancho = f.Width
        Pulsar(f, "fr_Zoom1")
        Assert.Equal(CInt(ancho * 0.8), f.Width)
        Base.Lanzar(f, "OnConfigClicked", f, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal)())
        Dim abiertas = Application.OpenForms.Count
        Pulsar(f, "cmd_Ayuda")
        Assert.Equal(abiertas, Application.OpenForms.Count)
    End Sub
End Class

''' <summary>
''' The tests of a part's window as the start opens it (parte), on a fresh data file; every window
''' left open is closed after each test.
''' </summary>
Public MustInherit Class PruebasDeVentana
    Implements IDisposable

    Protected ReadOnly bd As ConexionBD = Base.Nueva()
    Private ReadOnly _parte As String

    Protected Sub New(parte As String)
        _parte = parte
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A window that closed itself while opening may stay listed; disposing it takes it away.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            f.Dispose()
        Next
    End Sub

    Protected Function Valor(sql As String) As Object
        Return bd.ConsultaBD_DataTable(sql).Rows(0)(0)
    End Function

    Protected Function Abrir() As Form
        Dim f = TPV.Inicio.AbrirParte(_parte)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Protected Shared Function Control(Of T As Control)(f As Form, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    Protected Shared Sub Pulsar(f As Form, nombre As String)
        Control(Of Button)(f, nombre).PerformClick()
    End Sub

    ''' <summary>A small image file to pick as a photo.</summary>
    Protected Shared Function Imagen(nombre As String) As String
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), nombre)
        Using b As New Bitmap(8, 8)
            b.Save(ruta, Imaging.ImageFormat.Jpeg)
        End Using
        Return ruta
    End Function
End Class

''' <summary>Answers the modal window that an action opens, from a timer, as a user would.</summary>
Friend Module Dialogo
    Public Sub Responder(accion As Action, conDialogo As Action(Of Form))
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim abierto = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                   If abierto IsNot Nothing Then reloj.Stop() : conDialogo(abierto)
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Dispose()
        End Try
    End Sub

    ''' <summary>The button of a window (at any depth) whose caption is texto.</summary>
    Public Function BotonConTexto(f As Control, texto As String) As Button
        Return f.Controls.OfType(Of Button)().Concat(f.Controls.Cast(Of Control)().Select(Function(c) BotonConTexto(c, texto))).FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text = texto)
    End Function

    ''' <summary>Picks the file ruta in an open-file dialog.</summary>
    Public Sub ElegirArchivo(d As Form, ruta As String)
        d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
        CType(d.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>Picks the tile of the colour color in a colour dialog and accepts it.</summary>
    Public Sub ElegirColor(d As Form, color As Color)
        Dim baldosas = d.Controls.Cast(Of Control)().Single(Function(c) c.GetType().Name = "BaseColorControl").Controls.Cast(Of Control)().Where(Function(c) c.GetType().Name = "SmallColorControl")
        Dim campo = baldosas.First().GetType().GetField("internalcolor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Base.Lanzar(baldosas.First(Function(c) CType(campo.GetValue(c), Color).ToArgb() = color.ToArgb()), "OnClick", EventArgs.Empty)
        BotonConTexto(d, "OK").PerformClick()
    End Sub

    ''' <summary>The text of a message box.</summary>
    Public Function TextoMensaje(f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
    End Function
End Module
