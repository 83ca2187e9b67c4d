Imports PanelTactil
Imports Utilidades

''' <summary>
''' Pruebas de 004 Bonos: los dos menús de bonos como los abre el inicio, el mostrador de bonos
''' (frm_AltaBono) que abren, y lo que este abre: la venta (frm_VenderBono), la devolución
''' (frm_DevolucionBono) y la eliminación (frm_EliminacionBono). Los diálogos modales se contestan
''' desde un temporizador, como los contestaría el usuario.
''' </summary>
Public Class BonosPruebas
    Implements IDisposable

    ''' <summary>Contesta cada ventana modal que se abre: la acción de su tipo, o la cierra; los mensajes con Sí.</summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Vistas As New List(Of Form)
        Public Fallo As Exception
        Private ReadOnly _acciones As New Dictionary(Of String, Action(Of Form))
        Private WithEvents _reloj As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub Al(tipo As String, accion As Action(Of Form))
            _acciones(tipo) = accion
        End Sub

        Private Sub Tick(sender As Object, e As EventArgs) Handles _reloj.Tick
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not Vistas.Contains(x)).ToList()
                Vistas.Add(f)
                Dim tipo = f.GetType().Name
                Try
                    If tipo = "MessageBoxForm" Then
                        f.DialogResult = DialogResult.Yes
                    ElseIf _acciones.ContainsKey(tipo) Then
                        _acciones(tipo)(f)
                    End If
                Catch ex As Exception
                    Fallo = ex
                End Try
                If Not f.IsDisposed AndAlso f.Visible Then f.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _reloj.Dispose()
        End Sub
    End Class

    Private Shared Function Abrir(parte As String) As Form
        Dim f = TPV.Inicio.AbrirParte(parte)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Control(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    ''' <summary>Un control del mostrador, cuyos nombres de diseño están ocultos: por su campo.</summary>
    Private Shared Function Campo(Of T)(f As Object, nombre As String) As T
        Return CType(f.GetType().GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(f), T)
    End Function

    Private Shared Sub PulsarBaldosa(panel As Control, indice As Integer)
        Baldosas(panel).ElementAt(indice).Controls.OfType(Of Button)().Single().PerformClick()
    End Sub

    Private Shared Function Baldosas(c As Control) As IEnumerable(Of ObjetoPanel)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) If(TypeOf h Is ObjetoPanel, {CType(h, ObjetoPanel)}, Baldosas(h)))
    End Function

    ''' <summary>
    ''' Un archivo de datos con bonos de servicio (10 en uso y vigente, 11 caducado, 12 aún no
    ''' empezado), uno de ventas (13), la clienta 3, un servicio visible y otro no, el pack 1, una
    ''' empleada de venta y un empleado de devoluciones.
    ''' </summary>
    Private Shared Function ConBonos() As ConexionBD
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO TiposBonos ([Código], tipo, Precio) VALUES (1, 'Bono Servicio', 50)")
        bd.GrabacionBD("INSERT INTO TiposBonos ([Código], tipo, Precio, [Nombre Servicio]) VALUES (2, 'Bono Ventas', 30, 'Tinte')")
        bd.GrabacionBD("INSERT INTO TiposServicios ([Código], NombreServicio, Mostrar, Orden) VALUES (7, 'Masaje', 'Si', 1)")
        bd.GrabacionBD("INSERT INTO TiposServicios ([Código], NombreServicio, Mostrar, Orden) VALUES (8, 'Interno', 'No', 2)")
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (3, 'Ana', 'Ruiz')")
        For Each b In {"10, #2024-01-01#, #2099-01-01#, 1", "11, #2020-01-01#, #2021-01-01#, 1", "12, #2099-01-01#, #2100-01-01#, 1", "13, #2024-01-01#, #2099-01-01#, 2"}
            Dim v = b.Split(","c)
            bd.GrabacionBD("INSERT INTO Bonos ([Código], Cliente, [Fecha de compra], [Fecha inicio uso], [Fecha Lím. Uso], Cantidad, Servicio, [Tipo Bono]) VALUES (" & v(0) & ", 3, " & v(1) & "," & v(1) & "," & v(2) & ", 5, 7, " & v(3) & ")")
        Next
        bd.GrabacionBD("INSERT INTO BonosUtilizados (Bono) VALUES (10)")
        bd.GrabacionBD("INSERT INTO PACK (codigo, nombre, importe_servicio, Precio) VALUES (1, 'Pack relax', 40, 21)")
        bd.GrabacionBD("INSERT INTO servicios (codigo, nombre, Estado) VALUES (1, 'Pack relax', True)")
        bd.GrabacionBD("INSERT INTO GBEMPL (EMPEMP, COEMP, CHST0, NOMBRE) VALUES (1, 1, 'A', 'Eva')")
        bd.GrabacionBD("INSERT INTO empleados (nombre, activo, EmpleadoID, NIF) VALUES ('Luis', True, 4, '1X')")
        bd.GrabacionBD("INSERT INTO bono_medio (id_bono_medio, estado) VALUES (10, '0')")
        Return bd
    End Function

    ''' <summary>El mostrador que abre el botón de servicios del menú clásico.</summary>
    Private Shared Function Mostrador() As Bonos.frm_AltaBono
        Dim menu = Abrir("Bonos")
        Control(Of Button)(menu, "cmdServicios").PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of Bonos.frm_AltaBono)().Single()
    End Function

    Private Shared Function Codigos(grid As DataGridView) As Integer()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("Código").Value)).OrderBy(Function(c) c).ToArray()
    End Function

    ''' <summary>
    ''' Pone en el panel la última baldosa que crearía el bucle de la ventana (cuyas filas salen de
    ''' textos ocultos), cableada como él: en su campo WithEvents y con AddHandler a su método.
    ''' </summary>
    Private Shared Sub UltimaBaldosa(f As Form, campo As String, metodo As String, panel As String, clase As String, ParamArray datos() As Object)
        Dim oculto = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim baldosa As New ObjetoPanel With {.Valor = Activator.CreateInstance(f.GetType().GetNestedType(clase, Reflection.BindingFlags.NonPublic), datos)}
        f.GetType().GetProperty(campo, oculto).SetValue(f, baldosa)
        AddHandler baldosa.ClickBoton, CType([Delegate].CreateDelegate(GetType(ObjetoPanel.ClickBotonEventHandler), f, metodo), ObjetoPanel.ClickBotonEventHandler)
        CType(f.GetType().GetProperty(panel, oculto).GetValue(f), PanelTactil.PanelTactil).MostrarLista(New List(Of Object) From {baldosa})
    End Sub

    ''' <summary>Cierra lo que cada prueba deja abierto.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub MenuClasico_AbreElMostradorEnElModoDeCadaBoton()
        ConBonos()
        Dim menu = Abrir("Bonos")
        Control(Of Button)(menu, "cmdServicios").PerformClick()
        Dim mostrador = Application.OpenForms.OfType(Of Bonos.frm_AltaBono)().Single()
        Assert.Equal("PACK", Base.Campo(mostrador, "_accessMode"))
        mostrador.Close()
        Control(Of Button)(menu, "cmdPack").PerformClick()
        Assert.Equal("SERVICIOS", Base.Campo(Application.OpenForms.OfType(Of Bonos.frm_AltaBono)().Single(), "_accessMode"))
    End Sub

    <Fact>
    Public Sub MenuTactil_AbreElMostradorYEscondeElPackEnEstaEdicion()
        ConBonos()
        Dim tactil = Abrir("BonosTPV")
        Assert.False(Control(Of Button)(tactil, "cmdPack").Visible)
        Control(Of Button)(tactil, "cmdServicios").PerformClick()
        Dim otro = Application.OpenForms.OfType(Of Bonos.frm_AltaBono)().Single()
        Assert.Equal("PACK", Base.Campo(otro, "_accessMode"))
    End Sub

    <Fact>
    Public Sub Mostrador_ListaLosBonosActivosCaducadosEHistoricoOculto()
        Dim bd = ConBonos()
        Dim m = Mostrador()
        Dim grid = Campo(Of DataGridView)(m, "gridBonos")
        ' Activos: de servicio, empezados y sin caducar (el de ventas no es de este modo).
        Assert.Equal({10}, Codigos(grid))
        Assert.Equal(10, CInt(grid.Rows(0).Cells("Uso").Value))
        Campo(Of Button)(m, "cmdCaducados").PerformClick()
        Assert.Equal({11, 12}, Codigos(grid))
        ' La consulta del histórico está oculta: no da filas.
        Campo(Of Button)(m, "cmdHistorico").PerformClick()
        Assert.Empty(Codigos(grid))
        Campo(Of Button)(m, "cmdBonosActivos").PerformClick()
        Assert.Equal({10}, Codigos(grid))
        ' En el modo de ventas, los caducados son los de ventas con su límite pasado (14), no el vigente (13).
        bd.GrabacionBD("INSERT INTO Bonos ([Código], Cliente, [Fecha de compra], [Fecha inicio uso], [Fecha Lím. Uso], Cantidad, Servicio, [Tipo Bono]) VALUES (14, 3, #2020-01-01#, #2020-01-01#, #2021-01-01#, 5, 7, 2)")
        Using ventas As New Bonos.frm_AltaBono("ventas")
            ventas.Show()
            Campo(Of Button)(ventas, "cmdCaducados").PerformClick()
            Assert.Equal({11, 12, 14}, Codigos(Campo(Of DataGridView)(ventas, "gridBonos")))
        End Using
    End Sub

    <Fact>
    Public Sub Mostrador_LaBaldosaDeTodosListaLosServiciosVisiblesYSeParaEnSuTextoOculto()
        ConBonos()
        Dim m = Mostrador()
        Dim servicios = Campo(Of DataGridView)(m, "gridServicios")
        ' Las secciones salen de una consulta oculta: solo está la baldosa de todos los servicios.
        Assert.Single(Baldosas(Campo(Of Control)(m, "panelSecciones")))
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() PulsarBaldosa(Campo(Of Control)(m, "panelSecciones"), 0))
        Assert.IsType(Of IndexOutOfRangeException)(ex)
        Assert.Equal("Todos los servicios", Campo(Of Label)(m, "lblNomSeccion").Text)
        Assert.Equal({"Masaje"}, servicios.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("NombreServicio").Value)).ToArray())
    End Sub

    <Fact>
    Public Sub Mostrador_BuscaClienteYServicioYAbreLaVentaConAmbos()
        ConBonos()
        Dim m = Mostrador()
        Dim venta As Bonos.frm_VenderBono = Nothing
        Using d As New Dialogos()
            d.Al("frmBuscarLista", Sub(f)
                                          Dim g = Control(Of DataGridView)(f, "gridLista")
                                          g.CurrentCell = g.Rows(0).Cells(0)
                                          Control(Of Button)(f, "cmdAceptar").PerformClick()
                                      End Sub)
            d.Al("frmBuscarLista", Sub(f)
                                       Dim g = Control(Of DataGridView)(f, "gridLista")
                                       g.CurrentCell = g.Rows(0).Cells(0)
                                       Control(Of Button)(f, "cmdAceptar").PerformClick()
                                   End Sub)
            d.Al("frm_VenderBono", Sub(f) venta = CType(f, Bonos.frm_VenderBono))
            Campo(Of Button)(m, "cmdBuscarClientes").PerformClick()
            ' La clienta no tiene el código con el que la busca el mostrador (Código): público general.
            Assert.Equal("Público general", Campo(Of TextBox)(m, "txtnombre").Text)
            Assert.Equal("3", CStr(Campo(Of TextBox)(m, "txtnombre").Tag))
            Campo(Of Button)(m, "cmdBuscarServicios").PerformClick()
            Assert.Null(d.Fallo)
        End Using
        Assert.Equal("Pack relax", Control(Of TextBox)(venta, "txtServicio").Text)
        Assert.Equal("Público general", Control(Of TextBox)(venta, "txtCliente").Text)
        Assert.Equal(3L, CLng(Control(Of TextBox)(venta, "txtCliente").Tag))
    End Sub

    <Fact>
    Public Sub Mostrador_LaUltimaBaldosaDeServicioAbreLaVentaUnaSolaVez()
        ConBonos()
        Dim m = Mostrador()
        ' La clienta 3, como la deja su búsqueda.
        Campo(Of TextBox)(m, "txtnombre").Tag = "3"
        UltimaBaldosa(m, "objpanel_Serv", "OnServicioClicked", "panelServicios", "BonoInfo", "1", "Pack relax", "", "", "No")
        Using d As New Dialogos()
            PulsarBaldosa(Campo(Of Control)(m, "panelServicios"), 0)
            Assert.Single(d.Vistas.OfType(Of Bonos.frm_VenderBono)())
        End Using
    End Sub

    <Fact>
    Public Sub Venta_PagoCortoDaDeudaMixtoSeRepartePorElPrecioYLaEmpleadaSeAnota()
        ConBonos()
        Mostrador()
        Using v As New Bonos.frm_VenderBono("PACK", 1, 3, "Ana")
            v.Show()
            Application.DoEvents()
            Dim precio = Control(Of TextBox)(v, "txtPrecio")
            precio.Text = "50"
            Control(Of TextBox)(v, "txtEntrega").Text = "30"
            Assert.Equal(-20.0, CDbl(Control(Of TextBox)(v, "txtCambio").Text))
            Assert.True(Control(Of Button)(v, "cmdDeuda").Visible)
            Control(Of TextBox)(v, "txtEntrega").Text = "60"
            Assert.False(Control(Of Button)(v, "cmdDeuda").Visible)

            Control(Of TextBox)(v, "txtMixtoTarjeta").Text = "30"
            Assert.Equal(20.0, CDbl(Control(Of TextBox)(v, "txtMixtoEfectivo").Text))
            Control(Of TextBox)(v, "txtMixtoEfectivo").Text = "70"
            Assert.Equal(0.0, CDbl(Control(Of TextBox)(v, "txtMixtoTarjeta").Text))
            Assert.Equal(20.0, CDbl(Control(Of TextBox)(v, "txtMixtoCambio").Text))

            ' Aceptar solo abre el panel de empleados; elegir una en una venta nueva la anota.
            Control(Of Button)(v, "cmdAceptar").PerformClick()
            Assert.True(Control(Of Panel)(v, "frEmpleados").Visible)
            PulsarBaldosa(Control(Of Control)(v, "panelEmpleados"), 0)
            Assert.Equal("Eva A", Control(Of Label)(v, "lblNomEmpleado").Text)
            Assert.False(Control(Of Panel)(v, "frEmpleados").Visible)

            ' El aviso de deuda parpadea con su temporizador.
            Dim aviso = Control(Of Panel)(v, "frBonoDeuda")
            Dim reloj = CType(v.GetType().GetProperty("tmrResalto", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(v), Timer)
            Dim tic = Sub() GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(reloj, {EventArgs.Empty})
            tic()
            Dim primero = aviso.BackColor
            tic()
            Assert.NotEqual(primero, aviso.BackColor)

            ' La deuda de una venta nueva se calcula con el descuento, que en ella nunca se
            ' calcula: su Tag sigue siendo el del diseño ("DE").
            Control(Of TextBox)(v, "txtEntrega").Text = "30"
            Assert.Throws(Of InvalidCastException)(Sub() Control(Of Button)(v, "cmdDeuda").PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub Venta_NuevaNoSeGuardaYNadaSeImprime()
        Dim bd = ConBonos()
        Mostrador()
        Dim pdf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim antes = If(IO.Directory.Exists(pdf), IO.Directory.GetFiles(pdf).Length, 0)
        Using v As New Bonos.frm_VenderBono("PACK", 1, 3, "Ana")
            v.Show()
            Application.DoEvents()
            Control(Of TextBox)(v, "txtPrecio").Text = "50"
            Control(Of CheckBox)(v, "chkImprimir").Checked = True
            ' El único botón que guarda es el de cambios, y el descuento de una venta nueva nunca
            ' se calcula (solo tras cargar una venta ya hecha): su Tag sigue siendo "DE".
            Assert.Throws(Of InvalidCastException)(Sub() Control(Of Button)(v, "cmdAceptarCambios").PerformClick())
            Assert.Equal(DialogResult.None, v.DialogResult)
        End Using
        Assert.Equal(antes, If(IO.Directory.Exists(pdf), IO.Directory.GetFiles(pdf).Length, 0))
    End Sub

    <Fact>
    Public Sub Mostrador_AbreEnLaVistaGuardadaYEliminarSinCeldaActualNoHaceNada()
        ConBonos().GrabacionBD("UPDATE Configuraciones SET VisualizacionProductos = 1")
        Dim m = Mostrador()
        Assert.True(m.frLista.Visible)
        Assert.False(m.frTactil.Visible)
        ' El histórico sale vacío: sin celda actual, eliminar no abre nada.
        Campo(Of Button)(m, "cmdHistorico").PerformClick()
        m.cmdEliminar.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Bonos.frm_EliminacionBono)())
    End Sub

    <Fact>
    Public Sub Mostrador_ElegirUnBonoMuestraSusBotonesYModificarloSeParaEnConsultasOcultas()
        ConBonos()
        Dim m = Mostrador()
        Dim grid = Campo(Of DataGridView)(m, "gridBonos")
        grid.CurrentCell = grid.Rows(0).Cells("Uso")
        ' Los consumos se leen de numBonoAsignado, columna que la lista de activos no trae.
        Dim ex = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Base.Lanzar(m, "OnGridBonosRowSelected", grid, New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 0)))
        Assert.Contains("numBonoAsignado", ex.InnerException.Message)
        For Each b In {"cmdModificarBono", "cmdProgramarCitas", "cmdEliminar", "cmdDevolucion"}
            Assert.True(Campo(Of Button)(m, b).Visible)
        Next
        ' La venta hecha se abre con su consulta, cuyas piezas están ocultas.
        Assert.ThrowsAny(Of Exception)(Sub() Campo(Of Button)(m, "cmdModificarBono").PerformClick())
        ' Las citas se programan para los titulares que da una consulta oculta: ninguno, no se abre.
        Campo(Of Button)(m, "cmdProgramarCitas").PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Agenda.frm_ProgramarCitas)())
        ' Eliminar lee el código de la columna "Codigo", cuyo nombre de diseño está oculto.
        Assert.Throws(Of ArgumentException)(Sub() Campo(Of Button)(m, "cmdEliminar").PerformClick())
    End Sub

    <Fact>
    Public Sub Devolucion_AlElegirEmpleadoSeParaEnLasSesionesQueCargaUnaConsultaOculta()
        Dim bd = ConBonos()
        Dim m = Mostrador()
        Dim grid = Campo(Of DataGridView)(m, "gridBonos")
        grid.CurrentCell = grid.Rows(0).Cells("Uso")
        Using d As New Dialogos()
            d.Al("frm_DevolucionBono", Sub(f)
                                           Control(Of Button)(f, "cmdAceptar").PerformClick()
                                           Assert.True(Control(Of Panel)(f, "frEmpleados").Visible)
                                           PulsarBaldosa(Control(Of Control)(f, "panelEmpleados"), 0)
                                       End Sub)
            Campo(Of Button)(m, "cmdDevolucion").PerformClick()
            ' Las sesiones compradas y usadas las pone la línea del bono, cuya consulta está oculta.
            Assert.IsType(Of InvalidCastException)(d.Fallo)
            Assert.Contains("GuardarDetalleAbono", d.Fallo.StackTrace)
        End Using
        Assert.Equal(1, bd.ConsultaBD_DataTable("SELECT * FROM bono_medio WHERE id_bono_medio = 10").Rows.Count)
    End Sub

    <Fact>
    Public Sub Eliminacion_AceptarMuestraEmpleadosQueUnaConsultaOcultaDejaVaciosYLaUltimaBaldosaSeCableaUnaVez()
        ConBonos()
        Mostrador()
        Using f As New Bonos.frm_EliminacionBono("PACK", 10)
            f.Show()
            Application.DoEvents()
            Control(Of Button)(f, "cmdAceptar").PerformClick()
            Assert.True(Control(Of Panel)(f, "frEmpleados").Visible)
            Assert.Empty(Baldosas(Control(Of Control)(f, "panelEmpleados")))
            UltimaBaldosa(f, "objPanel_Empleado", "BotonEmpleadoTactil_ClickBoton", "panelEmpleados", "EmployeeData", "4", "Luis", "", "", "", "", "")
            ' Una segunda vuelta repetiría el borrado ya hecho y un cierre que ya no hace nada: se
            ' cuentan los manejadores que la pulsación ejecuta.
            Dim baldosa = Baldosas(Control(Of Control)(f, "panelEmpleados")).Single()
            Dim manejadores = CType(GetType(ObjetoPanel).GetField("ClickBotonEvent", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(baldosa), [Delegate])
            Assert.Single(manejadores.GetInvocationList())
            PulsarBaldosa(Control(Of Control)(f, "panelEmpleados"), 0)
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub MenuClasico_ElIdiomaElegidoSeGuardaEnVersionSiSeConfirma()
        Dim bd = ConBonos()
        bd.GrabacionBD("UPDATE Version SET Idioma = 'es'")
        Dim menu = Abrir("Bonos")
        Dim marco = Control(Of Panel)(menu, "Frame4")
        Dim lista = Control(Of ListBox)(menu, "lbIdiomas")
        Base.Lanzar(menu, "fr_Zoom3_Click", menu, EventArgs.Empty)
        Assert.Equal(lista.Bottom, marco.Height)
        Using d As New Dialogos()
            lista.SelectedIndex = 1
            Assert.Single(d.Vistas)
        End Using
        Assert.Equal("", CStr(bd.ConsultaBD_DataTable("SELECT Idioma FROM Version").Rows(0)(0)))
        Assert.True(marco.Height < lista.Top)
    End Sub

    <Fact>
    Public Sub MenuClasico_ZoomColorTecladoAjustesRegionalesYListados()
        Dim bd = ConBonos()
        Dim menu = Abrir("Bonos")
        Dim ancho = menu.Width
        Base.Lanzar(menu, "fr_Zoom1_Click", menu, EventArgs.Empty)
        Assert.InRange(menu.Width, CInt(ancho * 0.8) - 2, CInt(ancho * 0.8) + 2)
        Dim color = menu.BackColor
        Base.Lanzar(menu, "fr_Zoom2_Click", menu, EventArgs.Empty)
        Assert.NotEqual(color, menu.BackColor)
        Assert.Equal(1, CInt(bd.ConsultaBD_DataTable("SELECT Indice FROM utlColores WHERE Formulario = 'BonosBonos.frm_Principal'").Rows(0)(0)))

        ' El teclado en pantalla (TECLADO.exe) espera a que se cierre: aquí lo cierra la prueba.
        Dim inicio = Date.Now
        Dim visto As Boolean = False
        Dim cierre = Threading.Tasks.Task.Run(Sub()
                                                  While (Date.Now - inicio).TotalSeconds < 30 AndAlso Not visto
                                                      For Each p In Process.GetProcessesByName("xvkbd").Where(Function(x) x.StartTime >= inicio.AddSeconds(-1))
                                                          visto = True
                                                          p.Kill()
                                                      Next
                                                      Threading.Thread.Sleep(100)
                                                  End While
                                              End Sub)
        Base.Lanzar(menu, "fr_Zoom4_Click", menu, EventArgs.Empty)
        cierre.Wait()
        Assert.True(visto)

        Base.Lanzar(menu, "PictureBox2_Click", menu, EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal)())
        Control(Of Button)(menu, "cmdListados").PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of Listados_Principal.frmPrincipal)())
    End Sub
End Class
