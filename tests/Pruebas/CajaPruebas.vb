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
        Dim visto As Form = Nothing
        Dialogo.Responder(Sub() Pulsar(f, boton),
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
        Assert.Equal("frmBuscarClientes", visto.GetType().Name)
        visto = Nothing
        Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Dialogo.Responder(Sub() Base.Lanzar(f, "SearchCustomerOnEnter", Nothing, New KeyPressEventArgs(ChrW(Keys.Enter))), Sub(d)
                                                                                                                                                                                       visto = d : d.Close()
                                                                                                                                                                                   End Sub))
        Assert.Equal("frmBuscarClientes", visto.GetType().Name)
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

    ''' <summary>The dialogs the till opens: employee change, active sales, both discounts, deposit and gift card amount, new customer.</summary>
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
End Class
