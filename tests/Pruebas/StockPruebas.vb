''' <summary>
''' Pruebas de 029 Stock: los menús de stock (clásico y táctil) como los abre el inicio, y lo que
''' abren: las operaciones de stock (frmStockBase), el inventario, el visor de movimientos, la
''' búsqueda de productos, los listados y pedidos, y el aviso de licencia.
''' </summary>
Public Class StockPruebas

    ''' <summary>
    ''' Pulsa y, en la ventana que eso abre de forma modal, hace accion; luego la cierra si sigue
    ''' abierta. Devuelve esa ventana. Un fallo dentro de accion se lanza al volver.
    ''' </summary>
    Private Shared Function ConDialogo(pulsar As Action, Optional accion As Action(Of Form) = Nothing) As Form
        Dim previas = Application.OpenForms.Cast(Of Form)().ToList()
        Dim abierto As Form = Nothing
        Dim fallo As Exception = Nothing
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso Not previas.Contains(x))
                                   If f Is Nothing Then Return
                                   reloj.Stop()
                                   abierto = f
                                   Try
                                       If accion IsNot Nothing Then accion(f)
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                                   If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                               End Sub
        reloj.Start()
        Try
            pulsar()
        Finally
            reloj.Dispose()
        End Try
        If fallo IsNot Nothing Then Throw New Exception("En el diálogo: " & fallo.Message, fallo)
        Return abierto
    End Function

    Private Shared Function Control(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    Private Shared Function Boton(f As Control, nombre As String) As Button
        Return Control(Of Button)(f, nombre)
    End Function

    ''' <summary>Un archivo de datos nuevo con tres artículos (uno sin stock), una sección y un proveedor.</summary>
    Private Shared Function ConArticulos() As ConexionBD
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Secciones (nombreSeccion, OrdenSeccion) VALUES ('Cremas', 1)")
        bd.GrabacionBD("INSERT INTO Proveedores (NOM_USUARIO, TELEFONO) VALUES ('Distribuciones Sur', '900')")
        bd.GrabacionBD("INSERT INTO Articulos (CodArticulo, Descripcion, Stock, StockConsumoInterno, Coste, Precio, PorcentajeIva, CodProveedor, CodSeccion) VALUES ('A1', 'Crema facial', 5, 1, 2, 10, 21, 1, 1)")
        bd.GrabacionBD("INSERT INTO Articulos (CodArticulo, Descripcion, Stock, StockConsumoInterno, Coste, Precio, PorcentajeIva, CodProveedor, CodSeccion) VALUES ('B2', 'Aceite corporal', 3.5, 0, 4, 12, 21, 1, 1)")
        bd.GrabacionBD("INSERT INTO Articulos (CodArticulo, Descripcion, Stock, StockConsumoInterno, Coste, Precio, PorcentajeIva) VALUES ('C3', 'Champú', 0, 0, 1, 5, 21)")
        Return bd
    End Function

    Private Shared Function Abrir(parte As String) As Form
        Dim f = TPV.Inicio.AbrirParte(parte)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Los nombres de la tabla de artículos de frmStockBase, en su orden.</summary>
    Private Shared Function Listados(stock As Form) As String()
        Return Control(Of DataGridView)(stock, "grid_Stock").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nombre").Value)).ToArray()
    End Function

    <Fact>
    Public Sub MenuClasico_SinLicenciaCadaOperacionAvisaYCierraElMenu()
        Base.Nueva()
        For Each nombre In {"cmdRegularizacion", "cmdMovimientos", "cmdPedidos"}
            Dim f = Abrir("Stock")
            Dim aviso = ConDialogo(Sub() Boton(f, nombre).PerformClick())
            Assert.IsType(Of Avisos.frmModCaducado)(aviso)
            Assert.True(f.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub MenuClasico_EntradasSeAbreSinLicenciaYSalirVuelveAtrasAntesDeCerrar()
        Base.Nueva()
        Dim f = Abrir("Stock")
        Dim entradas = Control(Of Panel)(f, "frEntradas")
        Boton(f, "cmdEntrada").PerformClick()
        Assert.True(entradas.Visible)
        Assert.Equal(Control(Of Panel)(f, "fr_menu").Location, entradas.Location)
        Boton(f, "cmd_Salir").PerformClick()
        Assert.False(entradas.Visible)
        Assert.False(f.IsDisposed)
        Boton(f, "cmd_Salir").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub MenuClasico_ListadosYAjustesRegionalesSeAbrenSinLicencia()
        Base.Nueva()
        Using f = Abrir("Stock")
            Boton(f, "cmdListados").PerformClick()
            Dim listados = Application.OpenForms.OfType(Of Listados_Principal.frmPrincipal)().Single()
            Base.Lanzar(f, "Bandera_Click", f, EventArgs.Empty)
            Dim regional = Application.OpenForms.OfType(Of ConfRegional.frm_Principal)().Single()
            Assert.True(listados.Visible AndAlso regional.Visible)
            listados.Close()
            regional.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MenuClasico_ColorYZoomSeGuardanYReducen()
        Dim bd = Base.Nueva()
        Using f = Abrir("Stock")
            Dim antes = f.BackColor
            Dim tamaño = f.Size
            Base.Lanzar(f, "fr_Zoom2_Click", f, EventArgs.Empty)
            Assert.NotEqual(antes, f.BackColor)
            Assert.Equal(1, CInt(bd.ConsultaBD_DataTable("SELECT Indice FROM utlColores WHERE Formulario = 'StockStock.frmPrincipal'").Rows(0)(0)))
            Base.Lanzar(f, "fr_Zoom1_Click", f, EventArgs.Empty)
            Assert.InRange(f.Width, CInt(tamaño.Width * 0.8) - 2, CInt(tamaño.Width * 0.8) + 2)
        End Using
    End Sub

    <Fact>
    Public Sub MenuClasico_AlArrastrarElTamañoSeEscalanLosControles()
        Base.Nueva()
        Using f = Abrir("Stock")
            Dim salir = Boton(f, "cmd_Salir")
            Dim antes = salir.Width
            Base.Lanzar(f, "frmPrincipal_ResizeBegin", f, EventArgs.Empty)
            f.Size = New Size(f.Width \ 2, f.Height \ 2)
            Base.Lanzar(f, "frmPrincipal_ResizeEnd", f, EventArgs.Empty)
            Assert.InRange(salir.Width, antes \ 2 - 2, antes \ 2 + 2)
        End Using
    End Sub

    <Fact>
    Public Sub MenuTactil_LasFichasDeEmpleadosSalenPorNombre()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Empleados (nombre, apellido1, Color_Tactil) VALUES ('Luis', 'Pérez', '')")
        bd.GrabacionBD("INSERT INTO Empleados (nombre, apellido1, Color_Tactil) VALUES ('Ana', 'García', '-16776961')")
        ' Un primer apellido de una letra o ninguno da lo que hay.
        bd.GrabacionBD("INSERT INTO Empleados (nombre, apellido1, Color_Tactil) VALUES ('Pablo', 'P', '')")
        bd.GrabacionBD("INSERT INTO Empleados (nombre, Color_Tactil) VALUES ('Rosa', '')")
        bd.GrabacionBD("INSERT INTO Empleados (nombre, apellido1, Color_Tactil) VALUES ('Teresa', 'Vidal', '')")
        Using f = CType(Abrir("StockTPV"), Stock.frmPrincipalTPV)
            Dim fichas = f.CargarListaEmpleados().Cast(Of PanelTactil.ObjetoPanel)().ToList()
            Assert.Equal({"Ana Ga.", "Luis Pé.", "Pablo P.", "Rosa .", "Teresa Vi."}, fichas.Select(Function(o) o.TextoLabel).ToArray())
            ' Un color guardado de más de 8 caracteres se usa con opacidad 206.
            Assert.Equal(Color.FromArgb(206, Color.Blue).ToArgb(), fichas(0).ColorBoton.ToArgb())
            ' Sin color, la quinta ficha vuelve al primero de los cuatro colores de la paleta.
            Assert.Equal(AppShared.AppState.ColorSettings.ObtenercolorZoom4, fichas(4).ColorBoton)
        End Using
    End Sub

    <Fact>
    Public Sub MenuTactil_ComprobarPreciosTieneLaLicenciaAlReves()
        Base.Nueva()
        Dim f = Abrir("StockTPV")
        Boton(f, "cmdCInterno").PerformClick()
        Assert.True(Control(Of Panel)(f, "frConsInterno").Visible)
        Dim aviso = ConDialogo(Sub() Boton(f, "Button5").PerformClick())
        Assert.IsType(Of Avisos.frmModCaducado)(aviso)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Regularizacion_BuscaPorCodigoYPorFicha()
        Dim bd = ConArticulos()
        bd.GrabacionBD("INSERT INTO Secciones (nombreSeccion, OrdenSeccion) VALUES ('Uñas', 2)")
        bd.GrabacionBD("INSERT INTO Secciones (nombreSeccion, OrdenSeccion) VALUES ('Maquillaje', 3)")
        Using f = Abrir("StockTPV")
            Dim stock = ConDialogo(Sub() Boton(f, "cmdRegularizacion").PerformClick(),
                Sub(d)
                    Assert.Equal("Regularizador", d.Text)
                    Assert.Empty(Listados(d))
                    Control(Of TextBox)(d, "txtCodigo").Text = "A1"
                    Boton(d, "cmdBuscarCodigo").PerformClick()
                    Assert.Equal({"Crema facial"}, Listados(d))
                    Assert.Equal("Distribuciones Sur", Control(Of DataGridView)(d, "grid_Stock").Rows(0).Cells("nomprov").Value)
                    ' Intro en el código busca; Escape lo borra.
                    Control(Of TextBox)(d, "txtCodigo").Text = "B2"
                    Base.Lanzar(d, "OnCodeKeyPress", d, New KeyPressEventArgs(ChrW(Keys.Enter)))
                    Assert.Equal({"Aceite corporal"}, Listados(d))
                    Base.Lanzar(d, "OnCodeKeyPress", d, New KeyPressEventArgs(ChrW(Keys.Escape)))
                    Assert.Equal("", Control(Of TextBox)(d, "txtCodigo").Text)
                    ' Cada ficha de sección sin color guardado lleva color, también la tercera (índice 4).
                    Dim fichas = CType(Campo(Control(Of PanelTactil.PanelTactil)(d, "panelSeccion"), "_ListObj"), List(Of Object)).Cast(Of PanelTactil.ObjetoPanel)().ToList()
                    Assert.Equal({"Todas las secciones", "Cremas", "Uñas", "Maquillaje"}, fichas.Select(Function(o) o.TextoBoton))
                    Assert.DoesNotContain(Color.Empty, fichas.Select(Function(o) o.ColorBoton))
                    ' Las de proveedores toman sus colores igual: el primer proveedor tiene el índice 3.
                    Dim proveedores = CType(Campo(Control(Of PanelTactil.PanelTactil)(d, "panelProveedor"), "_ListObj"), List(Of Object)).Cast(Of PanelTactil.ObjetoPanel)()
                    Assert.Equal({"Resto", "Distribuciones Sur"}, proveedores.Select(Function(o) o.TextoBoton))
                    Assert.DoesNotContain(Color.Empty, proveedores.Select(Function(o) o.ColorBoton))
                    ' La ficha de una sección lista todo: el filtro por sección está oculto.
                    Dim seccion = fichas(1)
                    Assert.Equal("Cremas", seccion.TextoBoton)
                    Base.Lanzar(d, "ShowStockPanelDetail", seccion, seccion)
                    Assert.Equal({"Aceite corporal", "Champú", "Crema facial"}, Listados(d))
                End Sub)
            Assert.IsType(Of Stock.frmStockBase)(stock)
        End Using
    End Sub

    <Fact>
    Public Sub Regularizacion_UnasUnidadesQueNoSonNumeroSeDejan()
        Base.Nueva()
        Using f = Abrir("StockTPV")
            ConDialogo(Sub() Boton(f, "cmdRegularizacion").PerformClick(),
                Sub(d)
                    Dim unidades = Control(Of TextBox)(d, "text_Unidades")
                    unidades.Text = "ab"
                    Assert.Equal("ab", unidades.Text)
                    unidades.Text = "12"
                    Assert.Equal("", unidades.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Inventario_ComenzarloDejaAvisoYCierraLoProgramado()
        Dim bd = ConArticulos()
        bd.GrabacionBD("INSERT INTO GA_ProgramacionInventarioParcial (Estado) VALUES ('En Progreso')")
        bd.GrabacionBD("INSERT INTO GA_ProgramacionInventarioParcial (Estado) VALUES ('Pendiente')")
        bd.GrabacionBD("INSERT INTO OperariosInventario (INVENTARIANDO) VALUES (1)")
        bd.GrabacionBD("INSERT INTO OperariosInventario (INVENTARIANDO) VALUES (0)")
        Using f = Abrir("StockTPV")
            ConDialogo(Sub() Boton(f, "cmdInventario").PerformClick(),
                Sub(d)
                    Dim comenzar = Boton(d, "cmdComenzarInventario")
                    Assert.True(comenzar.Visible)
                    ' Cancelar el aviso no escribe nada.
                    ConDialogo(Sub() comenzar.PerformClick(), Sub(aviso) Boton(aviso, "cmd_Salir").PerformClick())
                    Assert.Equal(0, bd.ConsultaBD_DataTable("SELECT * FROM AVI_Avisos").Rows.Count)
                    Dim visto = ConDialogo(Sub() comenzar.PerformClick(), Sub(aviso) Boton(aviso, "Button1").PerformClick())
                    Assert.IsType(Of Stock.frmAvisoInventario)(visto)
                End Sub)
        End Using
        Dim avisos = bd.ConsultaBD_DataTable("SELECT TAVI_Codigo, AVI_Observaciones FROM AVI_Avisos")
        Assert.Equal(1, avisos.Rows.Count)
        Assert.Equal("Inventario Realizado", avisos.Rows(0)("AVI_Observaciones"))
        Assert.Equal({"Inventariado", "Pendiente"}, bd.ConsultaBD_DataTable("SELECT Estado FROM GA_ProgramacionInventarioParcial ORDER BY IdProgramacion").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(0, bd.ConsultaBD_DataTable("SELECT * FROM OperariosInventario WHERE INVENTARIANDO <> 0").Rows.Count)
    End Sub

    ''' <summary>Abre el visor de movimientos desde el menú táctil, con artículos, y lo cierra al acabar.</summary>
    Private Shared Sub ConMovimientos(accion As Action(Of Form))
        ConArticulos()
        Using f = Abrir("StockTPV")
            Boton(f, "cmdMovimientos").PerformClick()
            Dim mov = Application.OpenForms.OfType(Of Stock.frmMovimientos)().Single()
            Try
                accion(mov)
            Finally
                mov.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Movimientos_LosTiposDeMovimientoYElStockActualSeParanEnValoresOcultos()
        ConMovimientos(
            Sub(mov)
                ' El ancho de la marca de un tipo se divide por un número oculto (0).
                Assert.Throws(Of OverflowException)(Sub() Boton(mov, "cmdTraspasos").PerformClick())
                ' El stock actual compara la etiqueta del producto ("N") con un número oculto.
                Assert.Throws(Of InvalidCastException)(Sub() Boton(mov, "cmdStock").PerformClick())
            End Sub)
    End Sub

    <Fact>
    Public Sub Movimientos_BuscarProductoPoneSuNombreYLimpiarLoQuita()
        ConMovimientos(
            Sub(mov)
                Dim buscar = Boton(mov, "cmdBuscar")
                ' Salir de la búsqueda sin elegir no cambia nada.
                ConDialogo(Sub() buscar.PerformClick(), Sub(d) Boton(d, "cmdCancelar").PerformClick())
                Dim nombre = Control(Of Label)(mov, "lblNomProducto")
                Assert.Equal("", nombre.Text)
                ConDialogo(Sub() buscar.PerformClick(),
                    Sub(d)
                        Control(Of TextBox)(d, "txtBuscar").Text = "aceite"
                        Dim grid = Control(Of DataGridView)(d, "gridLista")
                        Assert.Equal(1, grid.Rows.Count)
                        grid.CurrentCell = grid.Rows(0).Cells("CodArticulo")
                        Boton(d, "cmdAceptar").PerformClick()
                    End Sub)
                Assert.Equal("Aceite corporal", nombre.Text)
                Assert.Equal("B2", nombre.Tag)
                Boton(mov, "cmdLimpiar").PerformClick()
                Assert.Equal("", nombre.Text)
                Assert.Equal("", nombre.Tag)
                Assert.False(Control(Of DataGridView)(mov, "gridStock").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ListadoDeProductos_SeParaEnLaBaseDeInformesOculta()
        ConArticulos()
        Using f = Abrir("StockTPV")
            Assert.Throws(Of IO.FileNotFoundException)(Sub() Boton(f, "Button1").PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub Pedidos_SeAbrenDesdeElMenuTactil()
        Base.Nueva()
        Using f = Abrir("StockTPV")
            Assert.IsType(Of Pedidos.frmPrincipal)(ConDialogo(Sub() Boton(f, "cmdPedidos").PerformClick()))
            Assert.False(f.IsDisposed)
        End Using
    End Sub
End Class
