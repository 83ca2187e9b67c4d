''' <summary>
''' The packs window (023), opened as the start opens it, on a fresh data file with three services
''' and a pack made of them. Its modal windows are answered from a timer, as a user would.
''' </summary>
Public Class PackServiciosPruebas
    Inherits PruebasDeVentana

    Public Sub New()
        MyBase.New("PackServicios")
        Item(1, "Servicio", "Corte", True)
        Item(2, "Servicio", "Tinte", True)
        Item(3, "Servicio", "Peinado", True)
        Item(10, "Pack", "Pack novia", True)
        For Each s In {1, 2, 3}
            bd.GrabacionBD("INSERT INTO DatosPack (IdServicio, CodigoServicio, Porcentaje, Manual) VALUES (10, " & s & ", 0, False)")
        Next
    End Sub

    Private Sub Item(codigo As Integer, tipo As String, nombre As String, activo As Boolean)
        bd.GrabacionBD("INSERT INTO PackServicios (IdServicio, Tipo, Servicio, Estado, Precio, Impuesto, MostrarEnCaja, Posicion) VALUES (" &
                       codigo & ", '" & tipo & "', '" & nombre & "', " & activo & ", 20, 21, True, 101)")
    End Sub

    Private Shared Function Nombres(f As Form, grid As String, columna As String) As String()
        Return Control(Of DataGridView)(f, grid).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(columna).Value)).ToArray()
    End Function

    ''' <summary>Opens the window on the pack (the last row).</summary>
    Private Function AbrirEnElPack() As Form
        Dim f = Abrir()
        Pulsar(f, "cmdUltimo")
        Return f
    End Function

    <Fact>
    Public Sub ListaLosPacksYLosServiciosDisponibles()
        Item(4, "Subpack", "Lavado", True)
        Dim f = Abrir()
        Assert.Equal({"1", "2", "3", "10", "4"}, Nombres(f, "grid_PackServicios", "IdServicio"))
        Assert.Equal({"Corte", "Tinte", "Peinado", "Pack novia", "Lavado"}, Nombres(f, "grid_PackServicios", "NombreServicio"))
        Assert.Equal({"20", "20", "20", "20", "20"}, Nombres(f, "grid_PackServicios", "Precio"))
        Assert.Equal({"Corte", "Tinte", "Peinado", "Pack novia"}, Nombres(f, "grid_ServiciosDisponibles", "nomDisp"))
        Assert.Equal("Corte", Control(Of TextBox)(f, "txtnombre").Text)
        Base.Lanzar(f, "grid_PackServicios_CellClick", f, New DataGridViewCellEventArgs(0, 3))
        Assert.Equal("Pack novia", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Equal({"Corte", "Tinte", "Peinado"}, Nombres(f, "grid_ServiciosUtilizados", "DataGridViewTextBoxColumn5"))
    End Sub

    <Fact>
    Public Sub PulsarLaCabeceraSinPacksNoFalla()
        bd.GrabacionBD("DELETE FROM PackServicios")
        Dim f = Abrir()
        Base.Lanzar(f, "grid_PackServicios_CellClick", f, New DataGridViewCellEventArgs(0, -1))
        Assert.Equal(0, Control(Of DataGridView)(f, "grid_PackServicios").Rows.Count)
    End Sub

    <Fact>
    Public Sub NavegaPorLosPacks()
        Dim f = AbrirEnElPack()
        Dim nombre = Control(Of TextBox)(f, "txtnombre")
        Assert.Equal("Pack novia", nombre.Text)
        Assert.Equal("10", Control(Of TextBox)(f, "txtcodigo").Text)
        Pulsar(f, "cmdSiguiente")
        Assert.Equal("Pack novia", nombre.Text)
        Pulsar(f, "cmdAnterior")
        Assert.Equal("Peinado", nombre.Text)
        Pulsar(f, "cmdPrimero")
        Assert.Equal("Corte", nombre.Text)
        Pulsar(f, "cmdAnterior")
        Assert.Equal("Corte", nombre.Text)
        Pulsar(f, "cmdSiguiente")
        Assert.Equal("Tinte", nombre.Text)
    End Sub

    <Fact>
    Public Sub UnPackNuevoTomaElCodigoSiguienteYSeGuarda()
        Dim f = AbrirEnElPack()
        Pulsar(f, "cmdNuevo")
        Assert.Equal("11", Control(Of TextBox)(f, "txtcodigo").Text)
        Assert.Equal("", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Equal(0, Control(Of DataGridView)(f, "grid_ServiciosUtilizados").Rows.Count)
        Assert.True(Control(Of Panel)(f, "fm_boton").Visible)
        Control(Of TextBox)(f, "txtnombre").Text = "Pack fiesta"
        Control(Of TextBox)(f, "txtPrecio").Text = "60"
        Pulsar(f, "cmdAceptar")
        Assert.Equal("Pack", Valor("SELECT Tipo FROM PackServicios WHERE IdServicio = 11 AND Servicio = 'Pack fiesta' AND Precio = 60 AND Estado = True"))
        Assert.Equal("Pack fiesta", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Contains("Pack fiesta", Nombres(f, "grid_PackServicios", "NombreServicio"))
    End Sub

    <Fact>
    Public Sub GuardaLosCambiosDelPack()
        Dim f = AbrirEnElPack()
        Control(Of TextBox)(f, "txtnombre").Text = "Pack boda"
        Control(Of TextBox)(f, "txtPrecio").Text = "95"
        CType(Control(Of CheckBox)(f, "chMostrarEnCaja"), CheckBox).Checked = False
        Assert.True(Control(Of Panel)(f, "fm_boton").Visible)
        Pulsar(f, "cmdAceptar")
        Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
        Assert.Equal("Pack boda", Valor("SELECT Servicio FROM PackServicios WHERE IdServicio = 10"))
        Assert.Equal(95.0, CDbl(Valor("SELECT Precio FROM PackServicios WHERE IdServicio = 10")))
        Assert.False(CBool(Valor("SELECT MostrarEnCaja FROM PackServicios WHERE IdServicio = 10")))
        Assert.Equal("Pack boda", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Contains("Pack boda", Nombres(f, "grid_PackServicios", "NombreServicio"))
    End Sub

    <Fact>
    Public Sub ElRepartoDeComisionesSumaCienYSeGuarda()
        Dim f = AbrirEnElPack()
        Pulsar(f, "cmdcomisiones")
        Assert.True(Control(Of Panel)(f, "frReparto").Visible)
        Base.Lanzar(f, "gridReparto_CellClick", f, New DataGridViewCellEventArgs(1, 0))
        Assert.True(Control(Of Panel)(f, "frPorcentaje").Visible)
        Assert.Equal("Corte", Control(Of Label)(f, "lblnomServ").Text)
        Control(Of TextBox)(f, "txtPCent").Text = "40"
        Pulsar(f, "cmdAceptarPcent")
        Assert.Equal({FormatNumber(40, 2), FormatNumber(30, 2), FormatNumber(30, 2)}, Nombres(f, "gridReparto", "columnaImporte"))
        Pulsar(f, "cmdAceptarReparto")
        Assert.False(Control(Of Panel)(f, "frReparto").Visible)
        Dim reparto = bd.ConsultaBD_DataTable("SELECT Porcentaje, Manual FROM DatosPack WHERE IdServicio = 10 ORDER BY CodigoServicio").Rows.Cast(Of DataRow)()
        Assert.Equal({40.0, 30.0, 30.0}, reparto.Select(Function(r) CDbl(r(0))))
        Assert.Equal({True, False, False}, reparto.Select(Function(r) CBool(r(1))))
    End Sub

    <Fact>
    Public Sub EliminaElPackYSusServicios()
        Dim f = AbrirEnElPack()
        Pulsar(f, "cmdEliminar")
        Assert.True(Control(Of Label)(f, "lblMensajeEliminar").Visible)
        Pulsar(f, "cmdAceptar")
        Assert.False(CBool(Valor("SELECT Estado FROM PackServicios WHERE IdServicio = 10")))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM DatosPack WHERE IdServicio = 10")))
        Assert.DoesNotContain("Pack novia", Nombres(f, "grid_ServiciosDisponibles", "T"))
        Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
    End Sub

    <Fact>
    Public Sub CancelarVuelveAlPackGuardado()
        Dim f = AbrirEnElPack()
        Control(Of TextBox)(f, "txtnombre").Text = "Otro"
        Pulsar(f, "cmdCancelar")
        Assert.False(Control(Of Panel)(f, "fm_boton").Visible)
        Assert.Equal("Pack novia", Control(Of TextBox)(f, "txtnombre").Text)
        Assert.Equal("Pack novia", Valor("SELECT Servicio FROM PackServicios WHERE IdServicio = 10"))
    End Sub

    <Fact>
    Public Sub BuscaUnPackYLoMuestra()
        Dim f = Abrir()
        Dialogo.Responder(Sub() Pulsar(f, "cmdBuscar"),
                          Sub(b)
                              Control(Of TextBox)(b, "txtBuscar").Text = "novia"
                              Control(Of Button)(b, "cmdAceptar").PerformClick()
                          End Sub)
        Assert.Equal("Pack novia", Control(Of TextBox)(f, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub RecuperaUnPackEliminado()
        Item(20, "Pack", "Pack fiesta", False)
        Dim f = Abrir()
        Assert.DoesNotContain("Pack fiesta", Nombres(f, "grid_ServiciosDisponibles", "T"))
        Dialogo.Responder(Sub() Pulsar(f, "cmdRecuperar"), Sub(r) Control(Of Button)(r, "cmdAceptar").PerformClick())
        Assert.True(CBool(Valor("SELECT Estado FROM PackServicios WHERE IdServicio = 20")))
        Assert.Contains("Pack fiesta", Nombres(f, "grid_ServiciosDisponibles", "T"))
        Assert.Equal("Pack fiesta", Control(Of TextBox)(f, "txtnombre").Text)
    End Sub

    <Fact>
    Public Sub ElColorYLaFotoDelPackSeGuardan()
        Dim foto = Imagen("pack.jpg")
        Dim f = AbrirEnElPack()
        ' The tile of a section whose colour is stored in the form the picker leaves in picColor.
        Dim fichaDeSeccion = Function() CType(f, PackServicios.frm_Principal).CrearObjetoPanel(Activator.CreateInstance(GetType(PackServicios.frm_Principal).GetNestedType("DatosServicio", Reflection.BindingFlags.NonPublic), {"Sección", CStr(Control(Of PictureBox)(f, "picColor").Tag), "", "", "1"}), 0, 14)
        ' Red, whose ARGB text "-65536" has six characters, is taken as well, and so is a section's
        ' red tile.
        Dialogo.Responder(Sub() Base.Lanzar(f, "lblEjemploColor_Click", f, EventArgs.Empty), Sub(c) Dialogo.ElegirColor(c, Color.Red))
        Assert.Equal(Color.Red.ToArgb().ToString(), Control(Of PictureBox)(f, "picColor").Tag)
        Assert.Equal(Color.Red.ToArgb(), fichaDeSeccion().ColorBoton.ToArgb())
        Dialogo.Responder(Sub() Base.Lanzar(f, "lblEjemploColor_Click", f, EventArgs.Empty), Sub(c) Dialogo.BotonConTexto(c, "OK").PerformClick())
        Assert.Equal(Color.Black.ToArgb().ToString(), Control(Of PictureBox)(f, "picColor").Tag)
        ' A section's colour stored in that same form makes its tile in that colour, opaque.
        Assert.Equal(Color.Black.ToArgb(), fichaDeSeccion().ColorBoton.ToArgb())
        Dialogo.Responder(Sub() Base.Lanzar(f, "PicFoto_Click", f, EventArgs.Empty), Sub(d) Dialogo.ElegirArchivo(d, foto))
        Assert.NotNull(Control(Of PictureBox)(f, "PicFoto").Image)
        Pulsar(f, "cmdAceptar")
        Assert.Equal(Color.Black.ToArgb().ToString(), Valor("SELECT Color FROM PackServicios WHERE IdServicio = 10"))
        Assert.Equal(foto, Valor("SELECT Foto FROM PackServicios WHERE IdServicio = 10"))
    End Sub

    <Fact>
    Public Sub ElFiltroDeServiciosSeDetieneEnSuFormatoOculto()
        Dim f = Abrir()
        Dim mensaje As String = Nothing
        Dialogo.Responder(Sub() Control(Of TextBox)(f, "ct_buscar_n").Text = "Tin",
                          Sub(m)
                              mensaje = Dialogo.TextoMensaje(m)
                              m.Close()
                          End Sub)
        Assert.NotNull(mensaje)
        Assert.Equal(4, Control(Of DataGridView)(f, "grid_ServiciosDisponibles").Rows.Count)
    End Sub

    <Fact>
    Public Sub LaBanderaElZoomYElTitulo()
        Dim f = Abrir()
        Dim ancho = f.Width
        Pulsar(f, "fr_Zoom1")
        Assert.Equal(CInt(ancho * 0.8), f.Width)
        Pulsar(f, "ImagenTitulo")
        Assert.Equal("PackServicios", Control(Of Label)(f, "lblDll").Text)
        Base.Lanzar(f, "Bandera_Click", f, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal)())
        Dim abiertas = Application.OpenForms.Count
        Pulsar(f, "cmdAyudaHtml")
        Assert.Equal(abiertas, Application.OpenForms.Count)
    End Sub
End Class
