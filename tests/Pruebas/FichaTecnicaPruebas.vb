Imports FichaTecnica

''' <summary>
''' 011: a customer's technical sheet, opened as the till opens it (frmPrincipal.Instance with the
''' customer and the employee). Without a licence it shows the expired notice and closes; the jobs
''' behind that gate are tried from where the gate lets the sheet go on: its Load, then the
''' opening of the customer's sheet.
''' </summary>
Public Class FichaTecnicaPruebas

    ''' <summary>The window that shows the sheet's content in the tests.</summary>
    Private Shared _ventana As Form

    ''' <summary>A fresh data file with customer 5 and employee Luis (caller number 7).</summary>
    Private Shared Function Datos() As ConexionBD
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO Clientes (Codigo, Nombre) VALUES (5, 'Ana')")
        bd.GrabacionBD("INSERT INTO empleados (nombre, apellido1, codigo, n_llamador) VALUES ('Luis', 'Pérez', 3, 7)")
        Return bd
    End Function

    ''' <summary>
    ''' The sheet of customer 5 by employee 3, behind the licence gate: loaded and opened for the
    ''' customer. Showing the sheet runs its gate, so its content is shown in a window of the test.
    ''' </summary>
    Private Shared Function Ficha(bd As ConexionBD, Optional disco As String = "D1", Optional proc As String = "P1") As frmPrincipal
        Dim f = frmPrincipal.Instance(bd._conexion, disco, proc, New Redimensionar(bd._conexion, disco, proc), "es", 5, 3)
        Dim h = f.Handle
        Base.Lanzar(f, "frmPrincipal_Load", f, EventArgs.Empty)
        Base.Lanzar(f, "cmdCaracteristicas_Click_1", f.Controls.Find("cmdCaracteristicas", True).Single(), Nothing)
        _ventana = New Form With {.ClientSize = f.ClientSize}
        _ventana.Controls.Add(f.Controls.Find("fr_cabecera", True).Single())
        _ventana.Show()
        Return f
    End Function

    ''' <summary>Leaves the sheet through its exit button.</summary>
    Private Shared Sub Cerrar()
        Pulsar("cmd_Salir")
        _ventana.Dispose()
    End Sub

    ''' <summary>Runs prueba on the sheet of customer 5 (see Ficha), then leaves it through its exit button.</summary>
    Private Shared Sub ConFicha(bd As ConexionBD, prueba As Action(Of frmPrincipal), Optional disco As String = "D1", Optional proc As String = "P1")
        Dim f = Ficha(bd, disco, proc)
        Try
            prueba(f)
        Finally
            Cerrar()
        End Try
    End Sub

    Private Shared Function Control(Of T As Control)(nombre As String, Optional ventana As Form = Nothing) As T
        Return CType(If(ventana, _ventana).Controls.Find(nombre, True).Single(), T)
    End Function

    Private Shared Sub Pulsar(nombre As String)
        Base.Lanzar(Control(Of Control)(nombre), "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Celdas(grid As DataGridView, columna As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(columna).Value)).ToArray()
    End Function

    Private Shared Function Valores(bd As ConexionBD, sql As String) As String()
        Return bd.ConsultaBD_DataTable(sql).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
    End Function

    ''' <summary>Acts on the window that pulsar opens modally, then closes it if still open.</summary>
    Private Shared Function ConDialogo(pulsar As Action, Optional accion As Action(Of Form) = Nothing) As Form
        Dim abierto As Form = Nothing
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                                   If d Is Nothing Then Return
                                   reloj.Stop()
                                   abierto = d
                                   If accion IsNot Nothing Then accion(d)
                                   If Not d.IsDisposed AndAlso d.Visible Then d.Close()
                               End Sub
        reloj.Start()
        pulsar()
        reloj.Dispose()
        Return abierto
    End Function

    <Fact>
    Public Sub SinLicenciaLaFichaAvisaYSeCierra()
        Base.Nueva()
        Dim f = TPV.Inicio.AbrirParte("FichaTecnica")
        Assert.IsType(Of Avisos.frmModCaducado)(ConDialogo(Sub() f.Show()))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Caracteristicas_SeAñadenConLasOpcionesVigentesYSeBorranAlPulsarlas()
        Dim bd = Datos()
        bd.GrabacionBD("INSERT INTO TC_TexturaColor (Textura, Eliminado) VALUES ('Fina', False)")
        bd.GrabacionBD("INSERT INTO TC_TexturaColor (Textura, Eliminado) VALUES ('Gruesa', True)")
        ConFicha(bd, Sub(f)
            Assert.Equal("Ana ", Control(Of Label)("lblNomCliente").Text)
            Dim textura = Control(Of ComboBox)("cbTextura")
            Assert.Equal({"Fina"}, textura.Items.Cast(Of String)().ToArray())
            For Each t In {"Fina", "Rizada"}
                textura.Text = t
                Control(Of ComboBox)("cbColor").Text = "Caoba"
                Pulsar("cmdAceptarCaracteristicas")
            Next
            Dim grid = Control(Of DataGridView)("gridCaracteristicas")
            Assert.Equal({"Fina", "Rizada"}, Celdas(grid, "Textura"))
            Assert.Equal("", textura.Text)
            Base.Lanzar(f, "gridCaracteristicas_CellClick", grid, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"Rizada"}, Celdas(grid, "Textura"))
            Assert.Equal({"Rizada|Caoba|5"}, Valores(bd, "SELECT Textura || '|' || Color || '|' || ID_Cliente FROM TC_Caracteristica"))
        End Sub)
    End Sub

    <Fact>
    Public Sub TrabajosDeColor_ElProductoSeBuscaSeGuardanSeEligenYSeBorranUnoAUno()
        Dim bd = Datos()
        bd.GrabacionBD("INSERT INTO Articulos (CodArticulo, Descripcion) VALUES ('T7', 'Tinte caoba')")
        ConFicha(bd, Sub(f)
            Pulsar("cmdTrabajosColor")
            Assert.True(Control(Of Panel)("frTrabajosColor").Visible)
            Assert.False(Control(Of Panel)("frCaracteristicas").Visible)
            ConDialogo(Sub() Pulsar("Button1"), Sub(d) Control(Of Button)("cmdAceptar", d).PerformClick())
            Assert.Equal("Tinte caoba", Control(Of TextBox)("txtProducto").Text)
            Control(Of TextBox)("txtRaiz").Text = "20 g"
            Pulsar("cmdAceptarColor")
            Control(Of TextBox)("txtProducto").Text = "Matiz"
            Pulsar("cmdAceptarColor")
            Dim grid = Control(Of DataGridView)("gridColor")
            Assert.Equal({"Matiz", "Tinte caoba"}, Celdas(grid, "PRODUCTO_Col"))
            Base.Lanzar(f, "DatosCamposColor", grid, New DataGridViewCellEventArgs(0, 1))
            Assert.Equal("20 g", Control(Of TextBox)("txtRaiz").Text)
            Pulsar("cmdEliminarColor")
            Assert.Equal({"Matiz"}, Celdas(grid, "PRODUCTO_Col"))
            Assert.Equal({"Matiz|5|3"}, Valores(bd, "SELECT PRODUCTO || '|' || FICHAS_TECNICAS || '|' || CodigoEmpleado FROM Col"))
        End Sub)
    End Sub

    <Fact>
    Public Sub Moldeados_GuardarSeDetieneEnSuInsercionYLosGuardadosSeMuestranYSeBorran()
        Dim bd = Datos()
        ConFicha(bd, Sub(f)
            Pulsar("cmdTrabajosMoldeados")
            Pulsar("cmdZonaP")
            ' While typing only the chosen zone stays.
            Control(Of TextBox)("txtTipoMolde").Text = "Rulo 3"
            Assert.True(Control(Of Button)("cmdZonaP").Visible)
            Assert.False(Control(Of Button)("cmdZonaMF").Visible)
            ' The given insert joins the typed texts unquoted into its values: it stops there, nothing is kept.
            Assert.ThrowsAny(Of Exception)(Sub() Pulsar("cmdAceptarMoldeados"))
            Assert.Empty(Valores(bd, "SELECT CODIGO FROM MOLDEADOS"))
            ' A molding on record is listed (TABLA_MOLDEADOS), chosen and deleted.
            bd.GrabacionBD("INSERT INTO MOLDEADOS VALUES (4, 5, 3, 'Rulo 3', '', True, '', '', 0, 'Sin secador', '01/03/2024')")
            Pulsar("cmdTrabajosMoldeados")
            Dim grid = Control(Of DataGridView)("gridMoldeados")
            Assert.Equal("PUNTA|Rulo 3|Si|Sin secador", String.Join("|", {1, 2, 4, 7}.Select(Function(i) CStr(grid.Rows(0).Cells(i).Value))))
            Base.Lanzar(f, "gridMoldeados_CellClick", grid, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("Rulo 3", Control(Of TextBox)("txtTipoMolde").Text)
            Pulsar("cmdEliminar")
            Assert.Equal(0, grid.Rows.Count)
            Assert.Empty(Valores(bd, "SELECT CODIGO FROM MOLDEADOS"))
        End Sub)
    End Sub

    <Fact>
    Public Sub Observaciones_LaNuevaLaFirmaUnEmpleadoSeListaYSeModifica()
        Dim bd = Datos()
        ConFicha(bd, Sub(f)
            Pulsar("cmdObservaciones")
            Pulsar("cmdNuevaObservacion")
            Dim texto = Control(Of TextBox)("txtObservaciones")
            Assert.True(texto.Visible)
            texto.Text = New String("a"c, 500)
            Dim firma = ConDialogo(Sub() Pulsar("cmdNuevaObservacion"),
                Sub(d)
                    Dim luis = CType(Base.Campo(d, "_objPanel_Empleado"), PanelTactil.ObjetoPanel)
                    Base.Lanzar(d, "objPanelLista_ClickBoton", luis, luis)
                End Sub)
            Assert.IsType(Of frmEmpleados)(firma)
            Assert.False(texto.Visible)
            Assert.Equal({"5|7|1|1"}, Valores(bd, "SELECT CodigoCliente || '|' || CodigoEmpleado || '|' || Zona || '|' || NumeroObservacion FROM tbl_ObservacionesTrabajos"))
            Dim lista = Control(Of DataGridView)("lb_Observaciones")
            Assert.StartsWith("Técnico: Luis: aaa", CStr(lista.Rows(0).Cells(4).Value))
            lista.CurrentCell = lista.Rows(0).Cells(4)
            Pulsar("cmdModificarObservacion")
            Assert.True(Control(Of Panel)("frModObsCaja").Visible)
            Assert.Equal(New String("a"c, 500), Control(Of TextBox)("txtobs").Text)
            Control(Of TextBox)("txtobs").Text = "Corte recto"
            Pulsar("cmdAceptarMod")
            Assert.False(Control(Of Panel)("frModObsCaja").Visible)
            Assert.Equal("Técnico: Luis: Corte recto", CStr(lista.Rows(0).Cells(4).Value))
        End Sub)
    End Sub

    <Fact>
    Public Sub Observaciones_LosEmpleadosSinColorTomanLosCuatroColoresEnCiclo()
        Dim bd = Datos()
        For Each apellido In {"Alba", "Bravo", "Cano", "Díaz"}
            bd.GrabacionBD("INSERT INTO empleados (nombre, apellido1) VALUES ('Eva', '" & apellido & "')")
        Next
        Dim botones As PanelTactil.ObjetoPanel() = Nothing
        ConFicha(bd, Sub(f)
            Pulsar("cmdObservaciones")
            Pulsar("cmdNuevaObservacion")
            Control(Of TextBox)("txtObservaciones").Text = "Corte"
            ConDialogo(Sub() Pulsar("cmdNuevaObservacion"),
                Sub(d) botones = CType(Base.Campo(Base.Campo(d, "_panelEmpleados"), "_ListObj"), List(Of Object)).Cast(Of PanelTactil.ObjetoPanel)().ToArray())
        End Sub)
        ' Luis Pérez es el quinto por apellido: repite el color del primero.
        Assert.Equal(5, botones.Length)
        Assert.NotEqual(Color.Empty, botones(4).ColorBoton)
        Assert.Equal(botones(0).ColorBoton, botones(4).ColorBoton)
    End Sub

    <Fact>
    Public Sub Observaciones_SeGuardanEnTrozosDe500YNumeradasPorCliente()
        Dim bd = Datos()
        ConFicha(bd, Sub(f)
            f.GuardarObservacion("7", New String("b"c, 1120), "5", Date.Today)
            f.GuardarObservacion("7", New String("c"c, 600), "5", Date.Today)
            ' A day-first regional setting: the 5th of March stays the 5th of March.
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            f.GuardarObservacion("7", "corta", "5", New Date(2024, 3, 5))
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            f.GuardarObservacion("7", New String("d"c, 510), "5", Date.Today)
            f.GuardarObservacion("7", New String("e"c, 1400), "5", Date.Today)
        End Sub)
        Assert.Equal({"2024-03-05"}, Valores(bd, "SELECT substr(Fecha, 1, 10) FROM tbl_ObservacionesTrabajos WHERE NumeroObservacion = 3"))
        Assert.Equal({"1 1 500", "1 2 500", "1 3 120", "2 1 500", "2 2 100", "3 1 5", "4 1 500", "4 2 10", "5 1 500", "5 2 500", "5 3 400"}, Valores(bd, "SELECT NumeroObservacion || ' ' || Zona || ' ' || LENGTH(observaciones) FROM tbl_ObservacionesTrabajos ORDER BY NumeroObservacion, Zona"))
    End Sub

    <Fact>
    Public Sub Imprimir_LaFichaSaleEnLaImpresoraOSinSerieAvisa()
        Dim bd = Datos()
        Dim carpeta = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(carpeta)
        Dim antes = IO.Directory.GetFiles(carpeta, "*.pdf")
        ConFicha(bd, Sub(f)
            Pulsar("cmdTrabajosColor")
            Pulsar("bt_imprimir")
        End Sub)
        Assert.True(Enumerable.Range(0, 300).Any(Function(i)
                                                     If IO.Directory.GetFiles(carpeta, "*.pdf").Except(antes).Any() Then Return True
                                                     Threading.Thread.Sleep(100)
                                                     Return False
                                                 End Function))
        ' With no machine identity the sheet has no serial: the printer notice shows instead.
        ConFicha(bd, Sub(f)
            Pulsar("bt_imprimir")
            Application.OpenForms.OfType(Of Ticket.frmAvisoImpresora)().Single().Close()
        End Sub, "", "")
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegionalYSalirCierraLaFicha()
        Dim bd = Datos()
        Dim f = Ficha(bd)
        Pulsar("Bandera")
        Application.OpenForms.OfType(Of ConfRegional.frm_Principal)().Single().Close()
        Cerrar()
        Assert.True(f.IsDisposed)
        Dim otra = Ficha(bd)
        Assert.NotSame(f, otra)
        Cerrar()
    End Sub
End Class
