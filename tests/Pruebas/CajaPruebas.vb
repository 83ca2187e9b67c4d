''' <summary>
''' Pruebas de 006 Caja (la caja): su carga, el zoom, la salida y la pantalla limpia
''' de una venta nueva.
''' </summary>
Public Class CajaPruebas

    ''' <summary>La caja como la construye la parte, sin mostrarla: su carga ya hecha.</summary>
    Private Shared Function Caja(bd As ConexionBD) As Caja.frm_Caja
        Dim f As New Caja.frm_Caja(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), "ESP")
        Base.Lanzar(f, "HandleFormLoad", f, EventArgs.Empty)
        Return f
    End Function

    Private Shared Function Control(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    <Fact>
    Public Sub Zoom_ReduceLaCajaACuatroQuintos()
        Dim f = Caja(Base.Nueva())
        f.Size = New Size(1000, 700)
        Base.Lanzar(f, "OnZoom1Click", Nothing, EventArgs.Empty)
        Assert.Equal(New Size(800, 560), f.Size)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Salir_CierraLaCaja()
        Dim f = Caja(Base.Nueva())
        Base.Lanzar(f, "ValidarCierreCaja", Nothing, EventArgs.Empty)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub VentaNuevaSinCliente_LimpiaLaPantalla()
        Dim f = Caja(Base.Nueva())
        Base.Lanzar(f, "LimpiarPantalla")
        Assert.Equal(-1, CInt(Control(Of TextBox)(f, "txtnomCliente").Tag))
        Assert.False(Control(Of Button)(f, "cmdTerminarVenta").Visible)
        f.Dispose()
    End Sub

    ''' <summary>The till as the start opens it, loaded (its handle made, so that closing it runs its closing handler).</summary>
    Private Shared Function Abierta() As Caja.frm_Caja
        Base.Nueva()
        Dim f = CType(TPV.Inicio.AbrirParte("Caja"), Caja.frm_Caja)
        Dim h = f.Handle
        Base.Lanzar(f, "HandleFormLoad", f, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>A click on the till's control, as the user's (the till is loaded but not shown).</summary>
    Private Shared Sub Pulsar(f As Form, nombre As String)
        Dim c = Control(Of Control)(f, nombre)
        Try
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Clicks the till's button; the window it opens is recorded and cancelled.</summary>
    Private Shared Function PulsarYCancelar(f As Form, boton As String) As Form
        Return Cancelado(Sub() Pulsar(f, boton))
    End Function

    ''' <summary>Runs accion; the window it opens is recorded and cancelled.</summary>
    Private Shared Function Cancelado(accion As Action) As Form
        Dim visto As Form = Nothing
        Dialogo.Responder(accion,
                          Sub(d)
                              visto = d
                              d.DialogResult = DialogResult.Cancel : d.Close()
                          End Sub)
        Return visto
    End Function

    ''' <summary>Sections: the button pressed is raised (its items load).</summary>
    <Fact>
    Public Sub Secciones_ResaltanElBoton()
        Dim f = Abierta()
        For Each boton In {"cmdProductos", "cmdFamilias", "cmdPack", "cmdServicios"}
            Pulsar(f, boton)
            Assert.Equal(5, Control(Of Button)(f, boton).Top)
        Next
        f.Close()
    End Sub

    ''' <summary>The customer search (button, or Enter in the customer box) opens Buscar.Clientes; its answer is compared with a hidden text, so even a cancel reaches the code split and fails.</summary>
    <Fact>
    Public Sub BuscarCliente_AbreLaBusqueda_YSeParaEnElTextoOculto()
        Dim f = Abierta()
        Dim visto As Form = Nothing
        Assert.Throws(Of InvalidCastException)(Sub() Dialogo.Responder(Sub() Pulsar(f, "cmdBuscar"), Sub(d)
                                                                                                   visto = d : d.Close()
                                                                                               End Sub))
        Assert.Equal("frmBuscarLista", visto.GetType().Name)
        visto = Nothing
        Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Dialogo.Responder(Sub() Base.Lanzar(f, "SearchCustomerOnEnter", Nothing, New KeyPressEventArgs(ChrW(Keys.Enter))), Sub(d)
                                                                                                                                                                                       visto = d : d.Close()
                                                                                                                                                                                   End Sub))
        Assert.Equal("frmBuscarLista", visto.GetType().Name)
        f.Close()
    End Sub

    ''' <summary>With no customer chosen, the customer's windows and consumptions stop at the till's customer tag, which holds no code.</summary>
    <Fact>
    Public Sub VentanasDelCliente_SinClienteSeParan()
        Dim f = Abierta()
        For Each boton In {"cmdConsumoBonos", "cmdConsumoPackSpa", "cmdConsumoPackServ", "cmdClientesDeuda", "cmdVerFichaCliente", "cmdFichaTecnica", "cmdHistorialClinico"}
            Assert.Throws(Of InvalidCastException)(Sub() Pulsar(f, boton))
        Next
        f.Close()
    End Sub

    ''' <summary>The dialogs the till opens: employee change, active sales, both discounts, deposit and gift card amount, new customer, a sale line's edit.</summary>
    <Fact>
    Public Sub Dialogos_SeAbrenYSeCancelan()
        Dim f = Abierta()
        Assert.IsType(Of Caja.frmEmpleados)(PulsarYCancelar(f, "cmd_CambioEmpleado"))
        Assert.IsType(Of Caja.frmVentasActivas)(PulsarYCancelar(f, "cmd_VentasActivas"))
        Assert.Equal("frmDescuento", PulsarYCancelar(f, "cmdDescuentoXPorcentaje").GetType().Name)
        Assert.Equal("frmDescuento", PulsarYCancelar(f, "cmdDescuentoXImporte").GetType().Name)
        Assert.Equal("frmImporteDinDep", PulsarYCancelar(f, "cmdAddNuevoDeposito").GetType().Name)
        Assert.Equal("frmImporteDinDep", PulsarYCancelar(f, "cmdTarjetaRegalo").GetType().Name)
        Assert.IsType(Of Clientes.frmAltaClientesCaja)(PulsarYCancelar(f, "cmdNuevoCliente"))
        Dim lineas = Control(Of DataGridView)(f, "grid_Detalles")
        lineas.Rows.Add()
        Assert.Equal("frmLupa", Cancelado(Sub() Base.Lanzar(f, "OpenDetailLookup", lineas, New DataGridViewCellEventArgs(0, 0))).GetType().Name)
        Assert.False(f.IsDisposed)
        f.Close()
    End Sub

    <Fact>
    Public Sub NuevaVenta_PideEmpleado_CancelarCierraLaCaja()
        Dim f = Abierta()
        Assert.IsType(Of Caja.frmEmpleados)(PulsarYCancelar(f, "cmdNuevaVenta"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub NotaNueva_MuestraLaCajaDeTexto()
        Dim f = Abierta()
        Pulsar(f, "cmdNuevaObservacion")
        Assert.Equal("GUARDAR", Control(Of Button)(f, "cmdNuevaObservacion").Text)
        f.Close()
    End Sub

    ''' <summary>Taps the employee's tile in the open picker, as the picker's hidden list would show it.</summary>
    Private Shared Sub ElegirEmpleado(picker As Form)
        Base.Lanzar(picker, "EmpleadoSeleccionado", picker, Empleado("3", "Ana", "Ruiz"))
    End Sub

    ''' <summary>The employee picker that the till opens when shown (behind its licence date check): the employee picked is the till's, their name shown.</summary>
    <Fact>
    Public Sub Abrir_PideElEmpleado_YMuestraElElegido()
        Dim f = Abierta()
        Dim visto As Form = Nothing
        ConDialogos(Sub() Base.Lanzar(f, "ShowEmployeePicker"), Sub(d)
                                                                    visto = d : ElegirEmpleado(d)
                                                                End Sub)
        Assert.IsType(Of Caja.frmEmpleados)(visto)
        Assert.Equal("Ana Ruiz", Control(Of Label)(f, "lbl_Empleado").Text)
        f.Close()
    End Sub

    ''' <summary>Selling an item with no sale open asks for its employee, then stops at the licence's item limit: no sale is opened.</summary>
    <Fact>
    Public Sub Vender_SinVentaAbierta_SeParaEnElLimiteDeLaLicencia()
        Dim f = Abierta()
        ConDialogos(Sub() Pulsar(f, "cmdNuevaVenta"), AddressOf ElegirEmpleado)
        Dim aviso As Form = Nothing
        ConDialogos(Sub() f.Venta(New App.SalesGlobals.ProductLine("1", "Corte", "", "", "", 10, 21, 0, 0)),
                    AddressOf ElegirEmpleado, Sub(d)
                                                  aviso = d : d.Close()
                                              End Sub)
        Assert.IsType(Of Avisos.frmAvisoLimite)(aviso)
        Assert.Equal(0, Filas(App.SalesGlobals.Database, "SELECT * FROM Cabecera_Venta").Count)
        Assert.Equal(0, Control(Of DataGridView)(f, "grid_Detalles").Rows.Count)
        f.Close()
    End Sub

    ''' <summary>
    ''' Asked for a customer during a sale, a cancelled search stops the sale. (A customer picked stops
    ''' earlier, at the hidden table of the customer's notes.)
    ''' </summary>
    <Fact>
    Public Sub Vender_ElClientePedidoCancelado_ParaLaVenta()
        Dim f = Abierta()
        Dim sigue As Boolean = True
        ConDialogos(Sub() sigue = CBool(GetType(Caja.frm_Caja).GetMethod("PickCustomer", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)),
                    Sub(d) d.Close())
        Assert.False(sigue)
        f.Close()
    End Sub

    ''' <summary>The tops report stops at its hidden query: the grid gets an empty table, and its hidden column is then missing.</summary>
    <Fact>
    Public Sub Tops_SeParanEnSuConsultaOculta()
        Dim f = Abierta()
        Assert.Throws(Of NullReferenceException)(Sub() Pulsar(f, "cmd_TopServicios"))
        Assert.Empty(CType(Control(Of DataGridView)(f, "gridTops").DataSource, DataTable).Rows)
        f.Close()
    End Sub

    ''' <summary>
    ''' With no drawer set up, the drawer does not open and its settings window opens to set it up
    ''' (the settings are read for the shop's code, which is hidden, so a drawer set up is not reached).
    ''' The item searches narrow a list that its hidden order leaves empty.
    ''' </summary>
    <Fact>
    Public Sub Cajon_Y_BusquedaDeArticulos_SeParanEnValoresOcultos()
        Dim f = Abierta()
        Pulsar(f, "cmd_Cajetin")
        Assert.Single(Application.OpenForms.OfType(Of Ticket.frm_ConfCajetin)()).Close()
        Control(Of TextBox)(f, "ct_buscar_n").Text = "Cor"
        Control(Of TextBox)(f, "ct_buscar_c").Text = "1"
        Base.Lanzar(f, "SearchItemsByCode", Nothing, New KeyPressEventArgs(ChrW(Keys.Enter)))
        Assert.Equal(0, Control(Of DataGridView)(f, "gridItems").Rows.Count)
        f.Close()
    End Sub

    ''' <summary>The colour button moves the till to the next colour scheme and rebuilds its panels in it.</summary>
    <Fact>
    Public Sub Color_PasaAlSiguienteEsquema()
        Dim f = Abierta()
        Dim antes = f.BackColor
        Pulsar(f, "fr_Zoom2")
        Assert.NotEqual(antes, f.BackColor)
        f.Close()
    End Sub

    ''' <summary>The budget prints (to the PDF printer) and the screen is cleared for the next sale.</summary>
    <Fact>
    Public Sub Presupuesto_SeImprime_YLimpiaLaPantalla()
        Dim f = Abierta()
        Assert.NotNull(TicketPruebas.Pdf(Sub() Pulsar(f, "cmdGenPresupuesto")))
        Assert.Equal(-1, CInt(Control(Of TextBox)(f, "txtnomCliente").Tag))
        f.Close()
    End Sub

    ''' <summary>The view label switches the items between the touch tiles and the classic list; regional settings open from the flag.</summary>
    <Fact>
    Public Sub Vista_Y_ConfiguracionRegional()
        Dim f = Abierta()
        Dim antes = Control(Of Control)(f, "lbl_Vista").Text
        Pulsar(f, "lbl_Vista")
        Assert.NotEqual(antes, Control(Of Control)(f, "lbl_Vista").Text)
        Pulsar(f, "Bandera")
        Dim conf = Application.OpenForms.OfType(Of ConfRegional.frm_Principal)().Single()
        conf.Close()
        f.Close()
    End Sub

    ' --- El cobro, las devoluciones, las opciones de la caja y sus diálogos ---

    ''' <summary>
    ''' Una venta abierta: su fila entre las activas y su cabecera provisional (la que la venta escribe
    ''' con su SQL oculto), con su total y su cliente.
    ''' </summary>
    Private Shared Sub VentaAbierta(bd As ConexionBD, numVenta As Long, total As Double, Optional cliente As Long = 0)
        bd.GrabacionBD("INSERT INTO Venta (CODIGO_VENTA, Estado, ID_ESTADO) VALUES (" & numVenta & ", 'Abierta', 1)")
        bd.GrabacionBD("INSERT INTO Facturas_Cabecera_Temp (IdVentaFactura, Num_Factura, Total, Nombre, IdCliente, usuario, VentaEndeudada, Caja_Despues_Medianoche, Centro_Coste) VALUES (" &
                       numVenta & ", " & numVenta & ", " & total & ", 'Ana', " & cliente & ", 'CAJERA', 'N', 'N', 0)")
    End Sub

    ''' <summary>
    ''' La ventana de cobro de la venta 7, como la abre la caja (el inicio prepara su estado con la
    ''' caja), mostrada.
    ''' </summary>
    Private Shared Function Cobro(total As Double, Optional cliente As Object = Nothing) As Caja.frmCobrar_Estetica
        CajaAbierta()
        App.SalesGlobals.DefaultRate = 7
        App.SalesGlobals.MinimumAmount = 0
        Dim f As New Caja.frmCobrar_Estetica(Point.Empty, New Size(1024, 700), total, cliente, True, Date.Today, Nothing)
        f.Show()
        Return f
    End Function

    ''' <summary>El estado de la caja abierta, como el inicio lo prepara para sus ventanas.</summary>
    Private Shared Sub CajaAbierta()
        TPV.Inicio.AbrirParte("Cobrar").Dispose()
    End Sub

    ''' <summary>Pulsa el botón táctil de texto dado que haya en c.</summary>
    Private Shared Sub PulsarBoton(c As Control, texto As String)
        Dim boton = Todos(c).OfType(Of PanelTactil.ObjetoPanel)().First(Function(o) o.TextoBoton = texto)
        Base.Lanzar(boton, "Boton_Click", boton, EventArgs.Empty)
    End Sub

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    Private Shared Function Filas(bd As ConexionBD, sql As String) As DataRowCollection
        Return bd.ConsultaBD_DataTable(sql).Rows
    End Function

    ''' <summary>
    ''' A card chosen with less than the total handed over offers no finishing (nothing handed over
    ''' pays the total); a key typed in a split box leaves the handed-over box as it was.
    ''' </summary>
    <Fact>
    Public Sub Cobrar_ConTarjetaYEntregaCorta_NoOfreceTerminar()
        Base.Nueva()
        Dim f = Cobro(30)
        Dim entrega = Control(Of TextBox)(f, "txtEntrega")
        entrega.Text = "10"
        PulsarBoton(f, "TARJETA")
        Assert.False(Control(Of Button)(f, "cmdTerminarVenta").Visible)
        entrega.SelectAll()
        Base.Lanzar(f, "OnDeliveryKeyPress", Control(Of TextBox)(f, "txtMixtoTarjeta"), New KeyPressEventArgs("5"c))
        Assert.Equal("10", entrega.Text)
        f.Dispose()
    End Sub

    ''' <summary>A gift card smaller than the total lowers it, and its button goes, so no second card overwrites it.</summary>
    <Fact>
    Public Sub TarjetaRegalo_MenorQueElTotal_BajaElTotalYSuBotonSeVa()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO TarjetasRegalo (NumFactura, IMPORTE_BASE, saldo) VALUES (200, 10, 10)")
        Dim f = Cobro(30)
        ConDialogos(Sub() Control(Of Button)(f, "cmdPagoTarjetaRegalo").PerformClick(),
                    Sub(d)
                        CType(d, Caja.frmSelTarjetaRegalo).txtTarjeta.Text = "200"
                        CType(d, Caja.frmSelTarjetaRegalo).cmdAceptar.PerformClick()
                    End Sub)
        Assert.Equal("20", Control(Of TextBox)(f, "txtTotal").Text)
        Assert.False(Control(Of Button)(f, "cmdPagoTarjetaRegalo").Visible)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Cobrar_EnEfectivoConCambio_EscribeLaFacturaYCierraLaVenta()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        Dim f = Cobro(30)
        PulsarBoton(f, "EFECTIVO")
        Control(Of TextBox)(f, "txtMixtoEfectivo").Text = "50"
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal({30.0, 50.0, 20.0}, {f.Total, f.Entrega, f.Devolucion})
        Assert.Equal("EFECTIVO", f.FormaPago)
        Dim factura = Filas(bd, "SELECT Num_Factura, Total, FORMA_PAGO, CantidadEntregada, CantidadDevuelta, Cierre FROM Facturas_Cabecera").Cast(Of DataRow).Single()
        Assert.Equal({"1", "30", "EFECTIVO", "50", "20", "N"}, factura.ItemArray.Select(Function(v) CStr(v)))
        Assert.Equal(0, Filas(bd, "SELECT * FROM Venta").Count)
        Assert.Equal(1L, CLng(Filas(bd, "SELECT NumVentaAnterior FROM ventatempcerrada WHERE NumVentaTemporal = 7")(0)(0)))
    End Sub

    <Fact>
    Public Sub Cobrar_EfectivoYTarjeta_EsUnPagoMixtoConSusDosPagos()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        Dim f = Cobro(30)
        Control(Of TextBox)(f, "txtMixtoEfectivo").Text = "10"
        Assert.Equal(20.0, CDbl(Control(Of TextBox)(f, "txtMixtoTarjeta").Text))
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal("MIXTO", f.FormaPago)
        Assert.Equal({"EFECTIVO 10", "TARJETA 20"}, Filas(bd, "SELECT FORMA_PAGO, Importe FROM Facturas_Pagos ORDER BY FORMA_PAGO").Cast(Of DataRow).Select(Function(r) r(0) & " " & CDbl(r(1))))
    End Sub

    <Fact>
    Public Sub Cobrar_ConTarjetaSinEntrega_PagaElTotal()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        Dim f = Cobro(30)
        PulsarBoton(f, "TARJETA")
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal({30.0, 30.0, 0.0}, {f.Total, f.Entrega, f.Devolucion})
        Assert.Equal("TARJETA", CStr(Filas(bd, "SELECT FORMA_PAGO FROM Facturas_Cabecera")(0)(0)))
    End Sub

    ''' <summary>
    ''' Runs accion, answering each modal window that opens (also one opened from another) with the
    ''' next of respuestas, in turn.
    ''' </summary>
    Private Shared Sub ConDialogos(accion As Action, ParamArray respuestas() As Action(Of Form))
        Dim vistos As New List(Of Form)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim d = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso Not vistos.Contains(x))
                                   If d IsNot Nothing AndAlso vistos.Count < respuestas.Length Then
                                       vistos.Add(d)
                                       Dim respuesta = respuestas(vistos.Count - 1)
                                       d.BeginInvoke(Sub() respuesta(d))
                                   End If
                               End Sub
        reloj.Start()
        accion()
        reloj.Dispose()
    End Sub

    ''' <summary>Un cliente de la caja, como lo guarda su ficha (código 12, Ana Ruiz), con su depósito.</summary>
    Private Shared Function Cliente(bd As ConexionBD, deposito As Double) As Object
        bd.GrabacionBD("INSERT INTO Clientes (Codigo, Nombre, prikod, nOMAPEL1, nOMAPEL2, codigo_provincia, HOjaAbierta, DINERO_DEPOSITO, Email) VALUES (12, 'Ana', 12, 'Ana', 'Ruiz', '28', False, " & deposito & ", 'ana@example.com')")
        Return New App.SalesGlobals.CommissionEntry(bd._conexion, bd, 12, "Ana", "Ruiz", "28", False, deposito, 0)
    End Function

    <Fact>
    Public Sub Cobrar_DejandoDeuda_CierraLaVentaEndeudada()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30, 12)
        Dim f = Cobro(30, Cliente(bd, 0))
        PulsarBoton(f, "TARJETA")
        Control(Of TextBox)(f, "txtEntrega").Text = "10"
        Dim importe As String = ""
        ConDialogos(Sub() Control(Of Button)(f, "cmdDeuda").PerformClick(),
                    Sub(d)
                        importe = CType(d, Caja.frmInfoDeuda).lblImporte.Text
                        CType(d, Caja.frmInfoDeuda).cmdAceptar.PerformClick()
                    End Sub)
        Assert.Equal("20", importe)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim factura = Filas(bd, "SELECT CantidadEntregada, Cierre FROM Facturas_Cabecera")(0)
        Assert.Equal({10.0, "S"}, {CDbl(factura(0)), factura(1)})
    End Sub

    <Fact>
    Public Sub Cobrar_ConElDeposito_PagaConEl_OBajaElTotalSiNoAlcanza()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30, 12)
        Dim f = Cobro(30, Cliente(bd, 50))
        Control(Of Button)(f, "cmdAceptarDinDep").PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(20.0, CDbl(Filas(bd, "SELECT DINERO_DEPOSITO FROM Clientes WHERE Codigo = 12")(0)(0)))

        Dim poco = Cobro(30, New App.SalesGlobals.CommissionEntry(bd._conexion, bd, 12, "Ana", "Ruiz", "28", False, 20, 0))
        Control(Of Button)(poco, "cmdAceptarDinDep").PerformClick()
        Assert.Equal("10", Control(Of TextBox)(poco, "txtTotal").Text)
        Assert.False(Control(Of Panel)(poco, "frInfoDinDep").Visible)
        Assert.Equal(DialogResult.None, poco.DialogResult)
        poco.Dispose()
    End Sub

    ''' <summary>Aplica el vale numero en la ventana de cobro.</summary>
    Private Shared Sub AplicarVale(f As Form, numero As String)
        Control(Of Button)(f, "cmdapliVale").PerformClick()
        Control(Of TextBox)(f, "txtnumVale").Text = numero
        Control(Of Button)(f, "cmdAplicaVale").PerformClick()
    End Sub

    <Fact>
    Public Sub Vale_QueCubreElTotal_CierraLaVentaYSeQuedaConLoQueSobra()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 25)
        bd.GrabacionBD("INSERT INTO Vales (NumFactura, IMPORTE_BASE, hasta, min_prox_compra, USADO) VALUES (100, 40, #2099-01-01#, 20, False)")
        Dim f = Cobro(25)
        AplicarVale(f, "100")
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(25.0, CDbl(Filas(bd, "SELECT Pago_Vale_Descuento FROM Facturas_Cabecera")(0)(0)))
        Dim vale = Filas(bd, "SELECT IMPORTE_BASE, NumFacturaAplicado, USADO FROM Vales")(0)
        Assert.Equal({15.0, 1.0, 0.0}, vale.ItemArray.Select(Function(v) CDbl(v)))
    End Sub

    <Fact>
    Public Sub Vale_CaducadoOPorDebajoDelMinimo_NoSeAplica()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Vales (NumFactura, IMPORTE_BASE, hasta, min_prox_compra) VALUES (100, 10, #2000-01-01#, 0)")
        bd.GrabacionBD("INSERT INTO Vales (NumFactura, IMPORTE_BASE, hasta, min_prox_compra) VALUES (101, 10, #2099-01-01#, 50)")
        Dim f = Cobro(30)
        For Each numero In {"100", "101"}
            AplicarVale(f, numero)
            Assert.True(Control(Of Panel)(f, "frNoExisteVale").Visible)
            Assert.False(Control(Of Panel)(f, "Panel3").Visible)
            Assert.Equal("30", Control(Of TextBox)(f, "txtTotal").Text)
        Next
        f.Dispose()
    End Sub

    ''' <summary>
    ''' A voucher smaller than the total lowers it and is spent when the sale is paid; entered again,
    ''' it shows the invoice it was spent on (whose date the payment wrote as quoted text), its
    ''' employee and date.
    ''' </summary>
    <Fact>
    Public Sub Vale_GastadoEnUnCobro_MuestraDondeSeGasto()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        bd.GrabacionBD("INSERT INTO Vales (NumFactura, IMPORTE_BASE, hasta, min_prox_compra, USADO) VALUES (104, 10, #2099-01-01#, 0, False)")
        Dim f = Cobro(30)
        AplicarVale(f, "104")
        Assert.Equal("20", Control(Of TextBox)(f, "txtTotal").Text)
        PulsarBoton(f, "TARJETA")
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal({0.0, 1.0}, Filas(bd, "SELECT IMPORTE_BASE, NumFacturaAplicado FROM Vales")(0).ItemArray.Select(Function(v) CDbl(v)))
        Dim otro = Cobro(30)
        AplicarVale(otro, "104")
        Assert.True(Control(Of Panel)(otro, "Panel3").Visible)
        Assert.Equal({"1", "CAJERA"}, {Control(Of Label)(otro, "lblFactura").Text, Control(Of Label)(otro, "lblEmpleado").Text})
        Assert.StartsWith(Date.Today.ToShortDateString(), Control(Of Label)(otro, "lblFecha").Text)
        Assert.Equal("30", Control(Of TextBox)(otro, "txtTotal").Text)
        otro.Dispose()
    End Sub

    <Fact>
    Public Sub TarjetaRegalo_QueCubreElTotal_PagaYGuardaSuSaldoYSuMovimiento()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        bd.GrabacionBD("INSERT INTO TarjetasRegalo (NumFactura, IMPORTE_BASE, saldo) VALUES (200, 50, 50)")
        Dim f = Cobro(30)
        Dim noValida As Boolean
        ConDialogos(Sub() Control(Of Button)(f, "cmdPagoTarjetaRegalo").PerformClick(),
                    Sub(d)
                        Dim tarjeta = CType(d, Caja.frmSelTarjetaRegalo)
                        tarjeta.txtTarjeta.Text = "999"
                        tarjeta.cmdAceptar.PerformClick()
                        noValida = tarjeta.lblNoValida.Visible
                        tarjeta.txtTarjeta.Text = "200"
                        tarjeta.cmdAceptar.PerformClick()
                    End Sub)
        Assert.True(noValida)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal({20.0, 1.0}, Filas(bd, "SELECT saldo, NumFacturaAplicado FROM TarjetasRegalo")(0).ItemArray.Select(Function(v) CDbl(v)))
        Dim movimiento = Filas(bd, "SELECT importe, importe_disponible_actu, num_factura FROM Tarjetas_regalo_movim_historico")(0)
        Assert.Equal({30.0, 20.0, 1.0}, movimiento.ItemArray.Select(Function(v) CDbl(v)))
        Assert.Equal(30.0, CDbl(Filas(bd, "SELECT Pago_Tarjeta_Regalo FROM Facturas_Cabecera")(0)(0)))
    End Sub

    ''' <summary>A gift card's spend with cents is logged, also where decimals are written with a comma.</summary>
    <Fact>
    Public Sub TarjetaRegalo_ConCentimosYComaDecimal_GuardaSuMovimiento()
        Dim bd = Base.Nueva()
        Dim f = Cobro(30)
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            f.GraboinformacionVentaenTarjetaRegalo(200, 1, 12.5, 50.25, Date.Today)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Dim movimiento = Filas(bd, "SELECT importe_disponible_anterior, importe, importe_disponible_actu FROM Tarjetas_regalo_movim_historico")(0)
        Assert.Equal({50.25, 12.5, 37.75}, movimiento.ItemArray.Select(Function(v) CDbl(v)))
        f.Dispose()
    End Sub

    ''' <summary>The invoice customer is picked with the customer search, and the invoice written is theirs.</summary>
    <Fact>
    Public Sub Factura_AlClienteElegidoConElBuscador()
        Dim bd = Base.Nueva()
        Cliente(bd, 0)
        VentaAbierta(bd, 7, 30)
        Dim f = Cobro(30)
        ConDialogos(Sub() Control(Of CheckBox)(f, "chkFactura").Checked = True,
                    Sub(d) Control(Of Button)(d, "cmdBuscarCliente").PerformClick(),
                    Sub(d) Control(Of Button)(d, "cmdAceptar").PerformClick())
        Assert.True(Control(Of CheckBox)(f, "chkFactura").Checked)
        Assert.Equal("Facturar Ana Ruiz", Control(Of Label)(f, "lblNomCliente").Text)
        PulsarBoton(f, "TARJETA")
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal(12L, CLng(Filas(bd, "SELECT IdCliente FROM Facturas_Cabecera")(0)(0)))
    End Sub

    <Fact>
    Public Sub Cobrar_UnaVentaYaCerradaYReabierta_GuardaSuNumeroDeFactura()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        bd.GrabacionBD("INSERT INTO ventatempcerrada (NumVentaTemporal, NumVentaAnterior) VALUES (7, 40)")
        Dim f = Cobro(30)
        PulsarBoton(f, "TARJETA")
        Control(Of Button)(f, "cmdTerminarVenta").PerformClick()
        Assert.Equal(40L, CLng(Filas(bd, "SELECT Num_Factura FROM Facturas_Cabecera")(0)(0)))
        Assert.Equal(1, Filas(bd, "SELECT * FROM ventatempcerrada").Count)
    End Sub

    <Fact>
    Public Sub Cobrar_ConTicket_LoImprime()
        Dim bd = Base.Nueva()
        VentaAbierta(bd, 7, 30)
        Dim f = Cobro(30)
        Control(Of CheckBox)(f, "chkImprimirTicket").Checked = True
        PulsarBoton(f, "TARJETA")
        Assert.NotNull(TicketPruebas.Pdf(Sub() Control(Of Button)(f, "cmdTerminarVenta").PerformClick()))
    End Sub

    ''' <summary>
    ''' Las opciones de la caja, como las abre el inicio, mostradas: su carga guarda el orden de los
    ''' artículos y avisa (con un texto oculto) de que cambió; el aviso se cierra.
    ''' </summary>
    Private Shared Function Opciones() As Caja.frmOpcionesCaja
        Dim f = CType(TPV.Inicio.AbrirParte("OpcionesCaja"), Caja.frmOpcionesCaja)
        ConDialogos(Sub() f.Show(), Sub(d) d.Close())
        Return f
    End Function

    <Fact>
    Public Sub Opciones_ElOrdenYLosAjustes_SeGuardan()
        Dim bd = Base.Nueva()
        Dim f = Opciones()
        Assert.Equal("Posicion", CStr(Filas(bd, "SELECT OrdenItems FROM CajaConfig")(0)(0)))
        ConDialogos(Sub() Control(Of RadioButton)(f, "optNombre").Checked = True, Sub(d) d.Close())
        Assert.Equal("Nombre", CStr(Filas(bd, "SELECT OrdenItems FROM CajaConfig")(0)(0)))
        Control(Of CheckBox)(f, "chkDefecto").Checked = True
        Assert.True(App.SalesGlobals.ShowPrices)
        ' The gift card's expiry slider: step 11 is 60 days, kept in Configuracion; CajaConfig is left as it was.
        Control(Of TrackBar)(f, "slCadTarjetaRegalo").Value = 11
        Base.Lanzar(f, "slCadTarjetaRegalo_Scroll", Nothing, EventArgs.Empty)
        Assert.Equal(60, CInt(Filas(bd, "SELECT CadTarjetaRegalo FROM Configuracion")(0)(0)))
        Assert.True(IsDBNull(Filas(bd, "SELECT MBNombreCompletos FROM CajaConfig")(0)(0)))
        f.Dispose()
    End Sub

    Private Shared Sub Clave(d As Form, texto As String)
        CType(d, Caja.frmPedirClave).txtClave.Text = texto
        CType(d, Caja.frmPedirClave).cmdAceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub Opciones_GastosYCajaInicial_PidenLaClaveDeUnEmpleado()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellido1, clave) VALUES (3, 'Ana', 'Ruiz', '1234')")
        Dim f = Opciones()
        ConDialogos(Sub() Control(Of Button)(f, "cmdGastos").PerformClick(), Sub(d) Clave(d, "1234"))
        Dim gasto = Application.OpenForms.OfType(Of Caja.frmGastos)().Single()
        gasto.txtMotivo.Text = "Toallas"
        gasto.txtImporte.Text = "15"
        gasto.cmdAceptar.PerformClick()
        Assert.Equal({"Toallas", "15", "3"}, Filas(bd, "SELECT motivo, importe, empleado FROM gastos")(0).ItemArray.Select(Function(v) CStr(v)))
        Dim abierta As Boolean
        ConDialogos(Sub() Control(Of Button)(f, "cmdCajaInicial").PerformClick(),
                    Sub(d)
                        Clave(d, "9999")
                        abierta = d.DialogResult = DialogResult.None
                        d.Close()
                    End Sub)
        Assert.True(abierta)
        Assert.Empty(Application.OpenForms.OfType(Of Caja.frmCajaInicial)())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Opciones_Devolucion_EligeUnaVentaCerradaDeLaLista()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Cobradas (numero, importe, cod_emple, fpago, SEriefac, codcliente) VALUES ('5', '30', '3', 'EFECTIVO', '', '0')")
        bd.GrabacionBD("INSERT INTO facvenci (NFACTURA, Fecha, Vencida) VALUES ('5', #2026-03-02#, False)")
        Dim f = Opciones()
        Dim listadas As Integer
        ConDialogos(Sub() Control(Of Button)(f, "cmdDevolucion").PerformClick(),
                    Sub(d)
                        listadas = Control(Of DataGridView)(d, "grid_ventas").Rows.Count
                        Base.Lanzar(d, "grid_ventas_CellClick", d, New DataGridViewCellEventArgs(0, 0))
                        Control(Of Button)(d, "cmdAceptar").PerformClick()
                    End Sub)
        Assert.Equal(1, listadas)
        Assert.Equal({"Devolucion", "5"}, {f.Accion, CStr(f.VentaModificar)})
        Assert.Equal(DialogResult.OK, f.DialogResult)
    End Sub

    ''' <summary>
    ''' Returning a closed sale of another day asks for the password: one that no employee has leaves
    ''' the password window open with its message; an employee's returns the sale.
    ''' </summary>
    <Fact>
    Public Sub Opciones_DevolucionDeOtroDia_SoloConLaClaveDeUnEmpleado()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellido1, clave) VALUES (3, 'Ana', 'Ruiz', '1234')")
        bd.GrabacionBD("INSERT INTO Cobradas (numero, importe, cod_emple, fpago, SEriefac, codcliente) VALUES ('6', '30', '3', 'EFECTIVO', '', '0')")
        bd.GrabacionBD("INSERT INTO Facturas_Cabecera (Num_Factura, Fecha_Inicio) VALUES (6, #2026-01-10#)")
        Dim f = Opciones()
        Dim abierta, aviso As Boolean
        ConDialogos(Sub() Control(Of Button)(f, "cmdDevolucion").PerformClick(),
                    Sub(d)
                        Control(Of TextBox)(d, "txtNumFactura").Text = "6"
                        Control(Of Button)(d, "cmdAceptar").PerformClick()
                    End Sub,
                    Sub(d)
                        Clave(d, "0000")
                        abierta = d.DialogResult = DialogResult.None
                        aviso = Control(Of Label)(d, "lblClave").Visible
                        Clave(d, "1234")
                    End Sub)
        Assert.True(abierta)
        Assert.True(aviso)
        Assert.Equal({"Devolucion", "6"}, {f.Accion, CStr(f.VentaModificar)})
    End Sub

    <Fact>
    Public Sub Opciones_ModificarOBorrarUnaVentaCerrada_SeParanEnLaLicencia()
        Base.Nueva()
        Dim f = Opciones()
        For Each boton In {"cmdModificacion", "cmdBorrar"}
            Dim aviso As Form = Nothing
            ConDialogos(Sub() Control(Of Button)(f, boton).PerformClick(),
                        Sub(d)
                            aviso = d
                            d.Close()
                        End Sub)
            Assert.IsType(Of Avisos.frmModCaducado)(aviso)
        Next
        f.Dispose()
    End Sub

    ''' <summary>Un botón de empleado como los que la caja muestra.</summary>
    Private Shared Function Empleado(codigo As String, nombre As String, apellido As String) As PanelTactil.ObjetoPanel
        Return App.SalesGlobals.BuildPanelObject(New App.SalesGlobals.EmployeeEntry(codigo, nombre, apellido, "", "", "", "", 0), nombre, "", Color.Empty, Color.Empty, Color.Empty, Color.Black)
    End Function

    <Fact>
    Public Sub Notas_DeHoy_SeAñadenCambianYBorran()
        Dim bd = Base.Nueva()
        Dim f = CType(TPV.Inicio.AbrirParte("ObservacionesCaja"), Caja.frmObservacionesCaja)
        App.SalesGlobals.PanelItems = New List(Of Object) From {Empleado("3", "Ana", "Ruiz")}
        f.Show()
        Control(Of Button)(f, "cmdNueva").PerformClick()
        PulsarBoton(f, "Ana")
        Control(Of TextBox)(f, "txtNuevaObs").Text = "Falta champú"
        Control(Of Button)(f, "Button1").PerformClick()
        Dim notas = Control(Of DataGridView)(f, "lbObservaciones")
        Assert.Equal(1, notas.Rows.Count)
        Base.Lanzar(f, "lbObservaciones_CellClick", notas, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("Falta champú", Control(Of TextBox)(f, "txtModObservacion").Text)
        Control(Of TextBox)(f, "txtModObservacion").Text = "Champú pedido"
        Control(Of Button)(f, "cmdAceptarMod").PerformClick()
        Assert.Equal("Champú pedido", CStr(Filas(bd, "SELECT Observaciones FROM Observaciones WHERE IdTrabajador = -1")(0)(0)))
        Base.Lanzar(f, "lbObservaciones_CellClick", notas, New DataGridViewCellEventArgs(0, 0))
        Control(Of TextBox)(f, "txtModObservacion").Text = ""
        Control(Of Button)(f, "cmdAceptarMod").PerformClick()
        Assert.Equal(0, Filas(bd, "SELECT * FROM Observaciones").Count)
        Assert.Equal(0, notas.Rows.Count)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub VentasActivas_MarcaLasCobradas_YDevuelveLaElegida()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Venta (CODIGO_VENTA, IDENTIFICADOR_NOMBRE_CLIENTE, OPERADOR_1, ID_ESTADO) VALUES (7, 'Ana', 'Luis', 1)")
        bd.GrabacionBD("INSERT INTO Venta (CODIGO_VENTA, IDENTIFICADOR_NOMBRE_CLIENTE, OPERADOR_1, ID_ESTADO) VALUES (8, 'Eva', 'Luis', 1)")
        bd.GrabacionBD("INSERT INTO Venta (CODIGO_VENTA, IDENTIFICADOR_NOMBRE_CLIENTE, OPERADOR_1, ID_ESTADO) VALUES (9, 'Rosa', 'Luis', 2)")
        bd.GrabacionBD("INSERT INTO ventatempcerrada (NumVentaTemporal, NumVentaAnterior) VALUES (8, 3)")
        Dim f = CType(TPV.Inicio.AbrirParte("VentasActivas"), Caja.frmVentasActivas)
        f.Show()
        Dim botones = Todos(f).OfType(Of PanelTactil.ObjetoPanel)().Select(Function(b) b.TextoBoton).ToList()
        Assert.Equal({"7 Ana Luis" & vbLf, "[COBRADA]8 Eva Luis" & vbLf}, botones)
        PulsarBoton(f, botones(0))
        Assert.Equal(7L, f.Valor)
        Assert.Equal(DialogResult.OK, f.DialogResult)
    End Sub

    <Fact>
    Public Sub Empleados_VariosParaUnaVenta_YElColorDeSusBotones()
        Dim bd = Base.Nueva()
        CajaAbierta()
        Dim f As New Caja.frmEmpleados(Point.Empty, New Size(1024, 700), True)
        GetType(Caja.frmEmpleados).GetField("PanelesTactiles", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New List(Of Object) From {Empleado("3", "Ana", "Ruiz"), Empleado("4", "Luis", "Gil")})
        f.Show()
        Control(Of PanelTactil.PanelTactil)(f, "panelEmpleados").ColorActivado = Not App.SalesGlobals.UseBarcode
        Assert.Equal(CStr(App.SalesGlobals.UseBarcode), CStr(Filas(bd, "SELECT Activado FROM Caja")(0)(0)))
        PulsarBoton(f, "Ana")
        PulsarBoton(f, "Luis")
        Control(Of Button)(f, "cmdContinuar").PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal({"Ana", "Luis"}, f.Valor.Cast(Of App.SalesGlobals.EmployeeEntry)().Select(Function(e) e.Name))
    End Sub

    <Fact>
    Public Sub Catalogo_FotoDeLaBusquedaWeb_SeGuardaYSeBorra()
        Base.Nueva()
        Dim carpeta = IO.Path.Combine(Application.StartupPath, "imagenes")
        If IO.Directory.Exists(carpeta) Then IO.Directory.Delete(carpeta, True)
        Dim web = IO.Path.Combine(IO.Path.GetTempPath(), "busqueda_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(web)
        Using foto As New Bitmap(4, 4)
            foto.Save(IO.Path.Combine(web, "corte_largo.png"))
            foto.Save(IO.Path.Combine(web, "tinte.png"))
            For i = 1 To 10
                foto.Save(IO.Path.Combine(web, "peinado_" & i.ToString("00") & ".png"))
            Next
        End Using
        Using servicio = BusquedaImagenes.ServidorImagenes.Iniciar(Configuration.ConfigurationManager.AppSettings("BusquedaImagenes"), web)
            Dim f = CType(TPV.Inicio.AbrirParte("CatalogoPeinados"), Caja.frmCatalogoPeinados)
            f.Show()
            Control(Of Button)(f, "cmdNuevo").PerformClick()
            Control(Of TextBox)(f, "txtBusqueda").Text = "corte"
            Base.Lanzar(f, "cmdGoogle_Click", Nothing, EventArgs.Empty)
            Dim encontradas = Control(Of PanelTactil.PanelTactil)(f, "PanelImagenes")
            Assert.Equal(1, Todos(encontradas).OfType(Of PanelTactil.ObjetoPanel)().Count())
            PulsarBoton(encontradas, "")
            Control(Of Button)(f, "cmdGuardarFoto").PerformClick()
            Assert.Equal({"corte_largo.png"}, IO.Directory.GetFiles(carpeta).Select(Function(r) IO.Path.GetFileName(r)))
            Dim fotos = Control(Of PanelTactil.PanelTactil)(f, "panelFotos")
            ' Cancelling the deletion keeps the photo's tile; accepting it deletes the file.
            PulsarBoton(fotos, "")
            Control(Of Button)(f, "cmdCancelar").PerformClick()
            Assert.Single(Todos(fotos).OfType(Of PanelTactil.ObjetoPanel)())
            PulsarBoton(fotos, "")
            Control(Of Button)(f, "cmdAceptar").PerformClick()
            Assert.Empty(IO.Directory.GetFiles(carpeta))
            ' The next results are the next page of 8: of ten pictures found, the last two.
            Control(Of TextBox)(f, "txtBusqueda").Text = "peinado"
            Base.Lanzar(f, "cmdBuscarGoogle_Click", Nothing, EventArgs.Empty)
            Base.Lanzar(f, "cmdBuscarImagenes_Click", Nothing, EventArgs.Empty)
            Dim pagina = CType(GetType(Caja.frmCatalogoPeinados).GetProperty("resultadosImg", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), IList(Of Google.API.Search.IImageResult))
            Assert.Equal({"peinado_09.png", "peinado_10.png"}, pagina.Select(Function(r) IO.Path.GetFileName(r.Url)))
            f.Dispose()
        End Using
        IO.Directory.Delete(web, True)
    End Sub

    <Fact>
    Public Sub AbonoVenta_SeAbre_YCancelarDejaLaCajaSinAbono()
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("AbonoVenta")
        App.SalesGlobals.MinimumAmount = 5
        f.Show()
        Control(Of Button)(f, "cmdCancelar").PerformClick()
        Assert.Equal(0L, App.SalesGlobals.MinimumAmount)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub AnularVentaProvisional_ConFechasDiaPrimero_GuardaLaFechaDeHoy()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO fac (num, Serie, Nombre, CodClinica, Telefono, Identificador, Eliminado, Error) VALUES (5, 'B', 'Ana', 1, '600', 1, False, False)")
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Call New Caja.Venta(bd).AnularCabecera_Factura_Temp(bd, "", 5)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Dim anuladas = Filas(bd, "SELECT FechaVenta, FechaTicket FROM fac WHERE Serie = 'A'").Cast(Of DataRow)
        Assert.Equal(2, anuladas.Count)
        Assert.All(anuladas, Sub(r) Assert.Equal({Date.Today, Date.Today}, {CDate(r(0)).Date, CDate(r(1)).Date}))
    End Sub

    <Fact>
    Public Sub BotonTactil_ConSuColorDeLetra_YSuEtiquetaConElSuyo()
        Dim boton = App.SalesGlobals.BuildPanelObject("1", "Corte", "", Color.Empty, Color.Blue, Color.Empty, Color.Red)
        Assert.Equal({Color.Red, Color.Blue}, {boton.ColorLetraBoton, boton.ColorLetraLabel})
    End Sub
End Class
