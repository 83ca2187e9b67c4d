''' <summary>
''' The maintenance menu (024), opened as the start opens it, or through its Instance on a copy of
''' the data file whose name is the shop type's, as the menu reads the type from the file's name.
''' Its layout numbers are hidden (all 0), so its buttons are pressed through their handlers.
''' </summary>
Public Class PrincipalMantenimientoPruebas
    Inherits PruebasDeVentana

    Public Sub New()
        MyBase.New("Mantenimiento")
    End Sub

    ''' <summary>The menu on a copy of the data file named tipo.mdb.</summary>
    Private Function AbrirComo(tipo As String) As Form
        Dim ruta = IO.Path.Combine(Application.StartupPath, tipo & ".mdb")
        IO.File.Copy(ConexionBD.RutaBaseDatos(), ruta, True)
        Dim cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(ruta))
        cn.Open()
        Dim f = PrincipalMantenimiento.frm_PrincipalTPV.Instance(cn, "", "", New Redimensionar(cn, "", ""), "es")
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub AbreElMenuConSuEsquemaDeColor()
        Dim f = Abrir()
        Assert.Equal("TPV", Control(Of Label)(f, "Label1").Text)
        Dim padre = New Colorear(bd._conexion, "", "", "PrincipalMantenimiento.Formularios.PrincipalMantenimiento.frm_PrincipalTPV").ObtenerColorPadre()
        Assert.Equal(padre, f.BackColor)
        Assert.Equal(padre, Control(Of Label)(f, "lblTitulo").ForeColor)
        ' The connection the menu opens when it is given none (the no-argument constructor's) is
        ' the data file beside the program.
        Base.Lanzar(f, "OpenConnection")
        Assert.Equal(ConnectionState.Open, CType(Base.Campo(f, "_dbConnection"), OleDbConnection).State)
        Assert.Equal("TPV", CType(f, PrincipalMantenimiento.frm_PrincipalTPV).obtenerNombreBD())
        ' With no data file there, the failure to open reaches the caller.
        Dim ruta = IO.Path.Combine(Application.StartupPath, "TPV.mdb")
        IO.File.Move(ruta, ruta & ".aparte")
        Try
            Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Base.Lanzar(f, "OpenConnection"))
        Finally
            IO.File.Move(ruta & ".aparte", ruta)
        End Try
    End Sub

    <Fact>
    Public Sub LosBotonesSegunElTipoDeTienda()
        Dim f = AbrirComo("PeluqueriaLibreria")
        Assert.Equal("PeluqueriaLibreria", Control(Of Label)(f, "Label1").Text)
        Assert.Equal("Servicios", Control(Of Button)(f, "btTalleres").Text)
        For Each boton In {"btTalleres", "btAutores", "btArreglos", "btGeneros", "btEditoriales", "btLenguas"}
            Assert.False(Control(Of Button)(f, boton).Visible, boton)
        Next
        Assert.True(Control(Of Button)(f, "btServicios").Visible)
    End Sub

    <Fact>
    Public Sub CadaBotonAbreSuCatalogo()
        Dim f = Abrir()
        Dim catalogos As New Dictionary(Of String, Type) From {
            {"OpenClientes", GetType(Clientes.frm_Principal)}, {"OpenEmpleados", GetType(Empleados.frm_Principal)},
            {"OpenProductsForm", GetType(Productos.frm_Principal)}, {"OpenSuppliersForm", GetType(Proveedores.frm_Principal)},
            {"OpenSectionsForm", GetType(Secciones.frm_Principal)}, {"OpenPaymentMethodsForm", GetType(FormasPago.frm_Principal)},
            {"btTallas_Click", GetType(Tallas.frm_Principal)}, {"OpenColores", GetType(Colores.frm_Principal)},
            {"OpenArreglos", GetType(Arreglos.frm_Principal)}, {"OpenMarcas", GetType(Marcas.frm_Principal)},
            {"OpenTalleres", GetType(Talleres.frm_Principal)}, {"OpenServicios", GetType(Servicios.frm_Principal)},
            {"OpenPackSpa", GetType(PackSPA.frm_Principal)}, {"OpenPackServicios", GetType(PackServicios.frm_Principal)},
            {"OpenTemporadas", GetType(Temporadas.frm_Principal)}, {"OpenGenero", GetType(Genero.frmPrincipal)},
            {"OpenAutor", GetType(Autor.frmPrincipal)}, {"OpenEditorial", GetType(Editorial.frmPrincipal)},
            {"OpenLengua", GetType(Lengua.frmPrincipal)}, {"OpenRazas", GetType(Razas.frm_Principal)}}
        For Each c In catalogos
            Base.Lanzar(f, c.Key, f, EventArgs.Empty)
            Application.DoEvents()
            Assert.True(Application.OpenForms.Cast(Of Form)().Any(Function(v) v.GetType() Is c.Value AndAlso v.Visible), c.Key)
        Next
        ' A second press brings the same window to the front.
        Base.Lanzar(f, "OpenServicios", f, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of Servicios.frm_Principal)())
    End Sub

    <Fact>
    Public Sub LosProductosSegunElTipoDeTienda()
        Dim f = AbrirComo("Panaderia")
        Base.Lanzar(f, "OpenProductsForm", f, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of Productos.frm_PrincipalPanaderia)())
        f.Close()
        f = AbrirComo("Textil")
        ' The textile window stops at its own hidden values (025) and hides again.
        Base.Lanzar(f, "OpenProductsForm", f, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of Productos.frm_PrincipalTextil)())
    End Sub

    <Fact>
    Public Sub SalirCierraElMenuYLaSiguienteVezSeAbreOtro()
        Dim f = Abrir()
        Base.Lanzar(f, "CloseForm", f, EventArgs.Empty)
        Assert.True(f.IsDisposed OrElse Not f.Visible)
        Dim otra = Abrir()
        Assert.NotSame(f, otra)
    End Sub
End Class
