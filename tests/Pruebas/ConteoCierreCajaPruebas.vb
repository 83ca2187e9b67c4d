Imports PanelTactil

''' <summary>
''' Pruebas de 010 ConteoCierreCaja: la pantalla de caja como la abre el inicio, el recuento, los
''' valores de monedas, el cierre con la selección de empleado (y el listado de caja de 022), la
''' caja inicial, la configuración regional y el cambio de tamaño.
''' </summary>
Public Class ConteoCierreCajaPruebas

    ''' <summary>Datos nuevos (también el archivo de informes) con la empresa 1 "Salón Ana".</summary>
    Private Shared Function Datos() As ConexionBD
        Dim informes = IO.Path.Combine(Application.StartupPath, "Datos", "Informes.mdb")
        If IO.File.Exists(informes) Then IO.File.Delete(informes)
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO empresa (Cgemp, nom_empr) VALUES (1, 'Salón Ana')")
        Return bd
    End Function

    Private Shared Function Abrir() As ConteoCierreCaja.frmPrincipal
        Dim frm = CType(TPV.Inicio.AbrirParte("ConteoCierreCaja"), ConteoCierreCaja.frmPrincipal)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Control(Of T As Windows.Forms.Control)(frm As Form, nombre As String) As T
        Return CType(frm.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Escalar(bd As ConexionBD, sql As String) As Object
        Return New OleDbCommand(sql, bd._conexion).ExecuteScalar()
    End Function

    ''' <summary>Cada vez que se abre un formulario modal (diálogo o mensaje), lo atiende accion.</summary>
    Private Shared Function AlAbrirse(accion As Action(Of Form)) As Timer
        Dim conocidos = Application.OpenForms.Cast(Of Form).ToList()
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Except(conocidos).ToList()
                                       If f.Visible Then
                                           conocidos.Add(f)
                                           accion(f)
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Return reloj
    End Function

    ''' <summary>Una factura de hoy de la empresa 1 con sus dos formas de pago y sus importes.</summary>
    Private Shared Sub Factura(bd As ConexionBD, forma1 As Integer, forma2 As Integer, importe1 As Double, importe2 As Double)
        Dim cmd As New OleDbCommand("INSERT INTO Facturas (ctrend_codigoPrimeraForma, ctrend_codigoSegundaForma, fact_totalPrimeraForma, fact_totalSegundaForma, emp_cod, fact_fecha, con_datos) VALUES (?, ?, ?, ?, 1, ?, 'N')", bd._conexion)
        For Each v In New Object() {forma1, forma2, importe1, importe2, Date.Today}
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    <Fact>
    Public Sub LaPantallaMuestraEmpresaTiposDePagoCajaInicialTarjetasYFacturacion()
        Dim bd = Datos()
        bd.GrabacionBD("UPDATE Configuracion SET conf_decim = 3")
        For Each tipo In {"5", "10", "20"}
            bd.GrabacionBD("INSERT INTO configuracion_tarjeta_efectivo (ctrend_formaPago) VALUES ('" & tipo & "')")
        Next
        Dim cmd As New OleDbCommand("INSERT INTO configuracionCajaInicial (caja_fecha, caja_cod, emp_cod, caja_precio) VALUES (?, 10, 1, 100)", bd._conexion)
        cmd.Parameters.Add(New OleDbParameter("", Date.Today))
        cmd.ExecuteNonQuery()
        ' Tarjeta (6 y 6) suma su primera forma; efectivo (1 y otra) suma a la facturación.
        Factura(bd, 6, 6, 30, 20)
        Factura(bd, 1, 5, 40, 10)
        Using frm = Abrir()
            Assert.Equal("Salón Ana", Control(Of Label)(frm, "Label1").Text)
            Assert.Equal({5.0, 10.0, 20.0}, {2, 3, 4}.Select(Function(i) CDbl(Control(Of TextBox)(frm, "txtTipoPago" & i).Tag)))
            Assert.Empty(frm.Controls.Find("txtTipoPago5", True))
            Assert.Equal("100.000", Control(Of TextBox)(frm, "ct_inicial").Text)
            Assert.Equal("30.000", Control(Of TextBox)(frm, "ct_tarjeta").Text)
            Assert.Equal("40.000", Control(Of TextBox)(frm, "txtFactTotal").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SinTiposDePagoNiCajaInicialHayDieciseisCajasYSinDatos()
        Datos()
        Using frm = Abrir()
            Assert.Equal(16.0, CDbl(Control(Of TextBox)(frm, "txtTipoPago17").Tag))
            Assert.Equal("Sin datos", Control(Of TextBox)(frm, "ct_inicial").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElRecuentoMultiplicaCantidadesPorValoresYSumaLasTarjetas()
        Factura(Datos(), 6, 6, 30, 20)
        Using frm = Abrir()
            Control(Of TextBox)(frm, "txtTipoPago6").Text = "3"
            Control(Of TextBox)(frm, "txtTipoPago11").Text = "2"
            Assert.Equal("35.00", Control(Of TextBox)(frm, "txt_total").Text)
            Assert.Equal("35.00", Control(Of TextBox)(frm, "ct_recuento").Text)
            Assert.Equal("65.00", Control(Of TextBox)(frm, "txtInicialEfectivo").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LosValoresDeMonedasSeGuardanYSeBorran()
        Dim bd = Datos()
        Using frm = Abrir()
            Base.Lanzar(frm, "Button2_mouseclick", Nothing, EventArgs.Empty)
            Assert.True(Control(Of Panel)(frm, "Panel2").Visible)
            Control(Of TextBox)(frm, "txtNumMonedas").Text = "4"
            Control(Of TextBox)(frm, "txtValor2").Text = "0.5"
            Control(Of TextBox)(frm, "txtValor3").Text = "2"
            Assert.Empty(frm.Controls.Find("txtValor4", True))
            Base.Lanzar(frm, "Button4_Click", Nothing, EventArgs.Empty)
            Dim valores = bd.ConsultaBD_DataTable("SELECT Valor, Subida_Bajada FROM CajaVentasTemp ORDER BY Valor")
            Assert.Equal({0.5, 2.0}, valores.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Valor"))))
            Assert.All(valores.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(2, CInt(r("Subida_Bajada"))))
            Base.Lanzar(frm, "cmdCancelar_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, CInt(Escalar(bd, "SELECT COUNT(*) FROM CajaVentasTemp")))
        End Using
    End Sub

    ''' <summary>Elige en el diálogo de empleados el de la lista con ese nombre y escribe la contraseña.</summary>
    Private Shared Sub Identificarse(dlg As Form, nombre As String, clave As String)
        Dim panel = Control(Of PanelTactil.PanelTactil)(dlg, "panelEmpleados")
        Dim boton = BuscarObjeto(panel, nombre)
        Base.Lanzar(dlg, "BotonPanelTactil_Empleado", boton, boton)
        Control(Of TextBox)(dlg, "txtPW").Text = clave
        Base.Lanzar(dlg, "cmd_Aceptar_Click", Nothing, EventArgs.Empty)
    End Sub

    Private Shared Function BuscarObjeto(padre As Windows.Forms.Control, nombre As String) As ObjetoPanel
        For Each c As Windows.Forms.Control In padre.Controls
            Dim o = TryCast(c, ObjetoPanel)
            If o IsNot Nothing AndAlso o.TextoLabel.StartsWith(nombre) Then Return o
            o = BuscarObjeto(c, nombre)
            If o IsNot Nothing Then Return o
        Next
        Return Nothing
    End Function

    Private Shared Sub Empleados(bd As ConexionBD)
        bd.GrabacionBD("INSERT INTO empleados (idempleado, nombre, apellidos, clave) VALUES (7, 'Eva', 'Caja', '1234')")
        bd.GrabacionBD("INSERT INTO empleados (idempleado, nombre, apellidos, clave) VALUES (8, 'Luis', 'Sala', '')")
    End Sub

    <Fact>
    Public Sub CerrarLaCajaGuardaElCierreSusMonedasQuienYElListadoDeCaja()
        Dim bd = Datos()
        Empleados(bd)
        Dim cmd As New OleDbCommand("INSERT INTO configuracionCajaInicial (caja_fecha, caja_cod, emp_cod, caja_precio, caja_Empleado, con_datos) VALUES (?, 10, 1, 100, 7, 'N')", bd._conexion)
        cmd.Parameters.Add(New OleDbParameter("", Date.Today))
        cmd.ExecuteNonQuery()
        cmd = New OleDbCommand("INSERT INTO CajaVentasTemp (emp_cod, cjd_Valor2, cjd_Cantidad, fact_fecha, con_datos) VALUES (1, 5, 3, ?, 'N')", bd._conexion)
        cmd.Parameters.Add(New OleDbParameter("", Date.Today))
        cmd.ExecuteNonQuery()
        ' Una devolución del cierre 1 y el turno 1 con su fondo, para el listado.
        cmd = New OleDbCommand("INSERT INTO Tickets ([Forma Pago], Fechaastic, IdCierre, prefijo, idticket, cantidad, Propina, Cuota) VALUES ('EFECTIVO', ?, 1, '', 12, 30, 0, 0)", bd._conexion)
        cmd.Parameters.Add(New OleDbParameter("", Date.Today))
        cmd.ExecuteNonQuery()
        bd.GrabacionBD("INSERT INTO Turnos_Mov (Turno, Horaaper, fondocaja) VALUES (1, '09:00', 50)")
        Using frm = Abrir()
            Control(Of TextBox)(frm, "txtTipoPago6").Text = "3"
            Using AlAbrirse(Sub(dlg) Identificarse(dlg, "Eva", "1234"))
                Base.Lanzar(frm, "cmdCalcularHoy_Click", Nothing, EventArgs.Empty)
            End Using
        End Using
        Dim cierre = bd.ConsultaBD_DataTable("SELECT cjd_codigo, cjd_total, cjd_empleado, cjd_empresa FROM caja_diaria").Rows
        Assert.Equal(1, cierre.Count)
        Assert.Equal({1.0, 15.0, 7.0}, {CDbl(cierre(0)("cjd_codigo")), CDbl(cierre(0)("cjd_total")), CDbl(cierre(0)("cjd_empleado"))})
        Assert.Equal("Salón Ana", cierre(0)("cjd_empresa"))
        Dim monedas = bd.ConsultaBD_DataTable("SELECT valor, cantidadTotal FROM MonedasCierreCaja WHERE codApunte = 1 AND emp_cod = 1 ORDER BY valor").Rows
        Assert.Equal({2.0, 100.0, 5.0, 3.0}, {monedas(0)("valor"), monedas(0)("cantidadTotal"), monedas(1)("valor"), monedas(1)("cantidadTotal")}.Select(Function(v) CDbl(v)))
        Assert.Equal(7, CInt(Escalar(bd, "SELECT caja_Empleado FROM Quien_cierreCaja WHERE codApunte = 1")))

        Using cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(IO.Path.Combine(Application.StartupPath, "Datos", "Informes.mdb")))
            cn.Open()
            Dim listado = New ConexionBD(cn).ConsultaBD_DataTable("SELECT Ticket, Cantidad, Importe, Titulo, FondoInicial, HoraApertura FROM Listado_Caja").Rows
            Assert.Equal(1, listado.Count)
            Assert.Equal({"DEVOLUCION", "12", "-30", "50", "09:00"}, {listado(0)("Ticket"), listado(0)("Cantidad"), listado(0)("Importe"), listado(0)("FondoInicial"), listado(0)("HoraApertura")}.Select(Function(v) CStr(v)))
            Assert.Equal("Salón Ana Desde " & Date.Today.ToShortDateString() & " hasta " & Date.Today.ToShortDateString(), listado(0)("Titulo"))
        End Using
    End Sub

    <Fact>
    Public Sub ConContraseñaErroneaNoSeCierraYAlCuartoIntentoSeCancela()
        Dim bd = Datos()
        Empleados(bd)
        Dim intentos = 0
        Using frm = Abrir()
            ' Los intentos van fuera del reloj, que no vuelve a saltar mientras atiende: así cierra cada aviso.
            Using AlAbrirse(Sub(f)
                                If TypeOf f Is ConteoCierreCaja.frmSelEmpleado Then
                                    f.BeginInvoke(New Action(Sub()
                                                                 For i = 1 To 4
                                                                     Identificarse(f, "Eva", "mala")
                                                                 Next
                                                             End Sub))
                                Else
                                    intentos += 1
                                    f.Close()
                                End If
                            End Sub)
                Base.Lanzar(frm, "cmdCalcularHoy_Click", Nothing, EventArgs.Empty)
            End Using
        End Using
        Assert.Equal(3, intentos)
        Assert.Equal(0, CInt(Escalar(bd, "SELECT COUNT(*) FROM caja_diaria")))
    End Sub

    <Fact>
    Public Sub UnEmpleadoSinContraseñaEntraSinEscribirla()
        Dim bd = Datos()
        Empleados(bd)
        Using dlg As New ConteoCierreCaja.frmSelEmpleado(bd._conexion, "1", "", New Redimensionar(bd._conexion, "1", ""), "es")
            dlg.Show()
            Application.DoEvents()
            Dim luis = BuscarObjeto(dlg, "Luis")
            Base.Lanzar(dlg, "BotonPanelTactil_Empleado", luis, luis)
            Assert.False(Control(Of TextBox)(dlg, "txtPW").Visible)
            Base.Lanzar(dlg, "cmd_Aceptar_Click", Nothing, EventArgs.Empty)
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(8L, dlg.codEmpleadoSel)
        End Using
    End Sub

    <Fact>
    Public Sub UnEmpleadoConContraseñaLaEscribeEnSuCasillaSobreLaLista()
        Dim bd = Datos()
        Empleados(bd)
        bd.GrabacionBD("UPDATE empleados SET color = 255 WHERE idempleado = 7")
        Using dlg As New ConteoCierreCaja.frmSelEmpleado(bd._conexion, "1", "", New Redimensionar(bd._conexion, "1", ""), "es")
            dlg.Show()
            Application.DoEvents()
            Dim eva = BuscarObjeto(dlg, "Eva")
            ' Su botón tiene el color guardado, opaco.
            Assert.Equal(Color.FromArgb(255, 0, 0, 255), eva.ColorBoton)
            Base.Lanzar(dlg, "BotonPanelTactil_Empleado", eva, eva)
            Dim pw = Control(Of TextBox)(dlg, "txtPW")
            ' Nothing of the list lies over the box and its label, and the box takes what is typed.
            For Each c In {pw, Control(Of Label)(dlg, "Label1")}
                Assert.Same(c, c.Parent.GetChildAtPoint(New Point(c.Left + c.Width \ 2, c.Top + c.Height \ 2)))
            Next
            Assert.Same(pw, dlg.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub LaCajaInicialDevuelveElImporteYSinImporteAvisa()
        Dim bd = Base.Nueva()
        Dim avisos = 0
        Using dlg = CType(TPV.Inicio.AbrirParte("CajaInicial"), ConteoCierreCaja.frmCajaInicial)
            dlg.Show()
            Using AlAbrirse(Sub(f)
                                avisos += 1
                                f.Close()
                            End Sub)
                Base.Lanzar(dlg, "cmd_Aceptar_Click", Nothing, EventArgs.Empty)
                ' Un importe que no es número también avisa.
                dlg.Controls.Find("txtCajaInicial", True)(0).Text = "."
                Base.Lanzar(dlg, "cmd_Aceptar_Click", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal(2, avisos)
            Assert.Equal(DialogResult.None, dlg.DialogResult)
            dlg.Controls.Find("txtCajaInicial", True)(0).Text = "125.5"
            Base.Lanzar(dlg, "txtCajaInicial_KeyPress", Nothing, New KeyPressEventArgs(ChrW(Keys.Enter)))
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(125.5, CDbl(Base.Campo(dlg, "caja_inicial")))
        End Using
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        Datos()
        Using frm = Abrir()
            Base.Lanzar(frm, "Bandera_Click", Nothing, EventArgs.Empty)
            Dim regional = Assert.Single(Application.OpenForms.OfType(Of ConfRegional.frm_Principal)())
            Assert.True(regional.Visible)
            regional.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AlCambiarDeTamañoLosControlesSeEscalan()
        Datos()
        Using frm = Abrir()
            Dim panel = Control(Of Panel)(frm, "Panel3")
            Dim ancho = panel.Width
            Base.Lanzar(frm, "frmPrincipal_ResizeBegin", Nothing, EventArgs.Empty)
            Dim anterior = frm.Width
            frm.Width = anterior * 6 \ 5
            Base.Lanzar(frm, "frmPrincipal_ResizeEnd", Nothing, EventArgs.Empty)
            Assert.Equal(CInt(ancho * frm.Width / anterior), panel.Width)
        End Using
    End Sub
End Class
