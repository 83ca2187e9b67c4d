''' <summary>
''' Pruebas de 006 Caja (la caja): se abre como la abre el inicio, con el selector de empleados;
''' las secciones y artículos de cada apartado; el zoom; la salida; y el cliente de la venta.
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
    Public Sub AbrirLaCaja_MuestraElSelectorDeEmpleados_YCancelarCierraLaCaja()
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("Caja")
        Dim selector As Form = Nothing
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   selector = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                                   If selector IsNot Nothing Then reloj.Stop() : selector.DialogResult = DialogResult.Cancel
                               End Sub
        reloj.Start()
        f.Show()
        For i = 1 To 100
            Application.DoEvents()
            If f.IsDisposed OrElse Not f.Visible Then Exit For
            Threading.Thread.Sleep(20)
        Next
        reloj.Dispose()
        Assert.IsType(Of Caja.frmEmpleados)(selector)
        Assert.True(f.IsDisposed OrElse Not f.Visible)
    End Sub

    <Fact>
    Public Sub Apartado_CargaSusSeccionesDeTPVSecciones_YLosArticulosSeQuedanEnElOrdenOculto()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO TPVSecciones (Codigo, Nombre, ItemFamilia, Orden) VALUES ('X', 'Cortes', 1, 2)")
        bd.GrabacionBD("INSERT INTO TPVSecciones (Codigo, Nombre, ItemFamilia, Orden) VALUES ('Y', 'Tintes', 1, 1)")
        bd.GrabacionBD("INSERT INTO TPVSecciones (Codigo, Nombre, ItemFamilia, Orden) VALUES ('Z', 'Cremas', 0, 1)")
        Dim f = Caja(bd)
        Control(Of Button)(f, "cmdProductos").PerformClick()
        ' La primera sección de productos por su orden queda como actual.
        Assert.Equal("Tintes", Control(Of Label)(f, "lblInfoSeccion").Text)
        Assert.Equal("Y", CStr(Control(Of Label)(f, "lblInfoSeccion").Tag))
        ' Su consulta de artículos termina en un orden oculto: no da filas.
        Assert.Equal(0, Control(Of DataGridView)(f, "gridItems").Rows.Count)
        f.Dispose()
    End Sub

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
        f.Show()
        Control(Of Button)(f, "cmd_Salir").PerformClick()
        Assert.True(f.IsDisposed OrElse Not f.Visible)
    End Sub

    <Fact>
    Public Sub VentaNuevaSinCliente_LimpiaLaPantalla()
        Dim f = Caja(Base.Nueva())
        Base.Lanzar(f, "LimpiarPantalla")
        Assert.Equal(-1, CInt(Control(Of TextBox)(f, "txtnomCliente").Tag))
        Assert.False(Control(Of Button)(f, "cmdTerminarVenta").Visible)
        f.Dispose()
    End Sub
End Class
