''' <summary>The support request and testimonial windows of 002, opened as the start opens them.</summary>
Public Class AsistenciaPruebas
    Private Shared Function Control(Of T As Control)(f As Form, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    <Fact>
    Public Sub LaSolicitudPideTipoMensajeLargoYCorreoValido()
        Base.Nueva()
        Using f = CType(TPV.Inicio.AbrirParte("Asistencia"), Asistencia.frmPrincipal)
            f.Show()
            Application.DoEvents()
            Control(Of Button)(f, "Button1").PerformClick()
            Assert.True(Control(Of Panel)(f, "Panel2").Visible)
            Control(Of TextBox)(f, "txtConsulta").Text = "No imprime"
            Control(Of Button)(f, "Button2").PerformClick()
            Assert.False(Control(Of Panel)(f, "Panel3").Visible)
            Control(Of TextBox)(f, "txtConsulta").Text = "No imprime el ticket"
            Control(Of Button)(f, "Button2").PerformClick()
            Assert.True(Control(Of Panel)(f, "Panel3").Visible)
            Control(Of TextBox)(f, "txtEmail").Text = "ana@salon"
            Control(Of Button)(f, "cmdEnviar").PerformClick()
            Assert.True(Control(Of Label)(f, "lblEmailNoValido").Visible)
            Control(Of TextBox)(f, "txtEmail").Text = "ana.ruiz@salon.es"
            Assert.False(Control(Of Label)(f, "lblEmailNoValido").Visible)
            Dim archivo = IO.Path.Combine(Application.StartupPath, "ana.ruiz.txt")
            f.CrearArchivo("antes")
            f.CrearArchivo("ana.ruiz@salon.es" & vbNewLine & "TPV" & vbNewLine)
            Assert.Equal("ana.ruiz@salon.es" & vbNewLine & "TPV" & vbNewLine, IO.File.ReadAllText(archivo))
            IO.File.Delete(archivo)
        End Using
    End Sub

    ''' <summary>
    ''' The connection check pings the host of the setting ServidorConectividad (this machine); the
    ''' request then stops at the provinces query, whose SQL Server three-part name is no SQL here.
    ''' </summary>
    <Fact>
    Public Sub LaSolicitudPasaLaComprobacionDeConexionYSeParaEnLaConsultaDeSqlServer()
        Base.Nueva()
        Using dialogos As New Dialogos()
            Using f = TPV.Inicio.AbrirParte("Asistencia")
                f.Show()
                Application.DoEvents()
                Control(Of RadioButton)(f, "optAveria").Checked = True
                Control(Of Button)(f, "Button1").PerformClick()
                Control(Of TextBox)(f, "txtConsulta").Text = "No imprime el ticket"
                Control(Of Button)(f, "Button2").PerformClick()
                Control(Of TextBox)(f, "txtEmail").Text = "ana.ruiz@salon.es"
                Dim fallo = Record.Exception(Sub() Control(Of Button)(f, "cmdEnviar").PerformClick())
                Assert.Contains("syntax error", fallo.Message)
                Assert.Empty(dialogos.Mensajes)
                Assert.True(Control(Of Panel)(f, "Panel4").Visible)
                Assert.Equal(10, Control(Of ProgressBar)(f, "progreso").Value)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The request's standalone constructor reads the disk from administracion (which the schema
    ''' lacks, so the test makes it), then asks for the data file: cancelling gives up the window.
    ''' </summary>
    <Fact>
    Public Sub LaSolicitudSueltaSinBaseElegidaNoSeConstruye()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("CREATE TABLE administracion (DISCO_ASIG TEXT(50), PROCESADOR TEXT(50))")
        Dim creada As Form = Nothing
        Assert.Throws(Of OperationCanceledException)(
            Sub() Dialogo.Responder(Sub() creada = New Asistencia.frmPrincipal(), Sub(d) CType(d.CancelButton, Button).PerformClick()))
        Assert.Null(creada)
    End Sub

    <Fact>
    Public Sub ElTestimonioSeColoreaRechazaElVacioYSeParaEnElTextoOculto()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('Asistencia.Asistencia.frmTestimonio', 5)")
        Using smtp As New ServidorCorreo(), dialogos As New Dialogos()
            Using f = TPV.Inicio.AbrirParte("Testimonio")
                f.Show()
                Application.DoEvents()
                Assert.Equal(New Colorear(bd._conexion, "", "", "Asistencia.Asistencia.frmTestimonio").ObtenerColorPadre(), f.BackColor)
                Control(Of Button)(f, "cmdEnviar").PerformClick()
                Assert.Equal({""}, dialogos.Mensajes)
                Control(Of TextBox)(f, "txtConsulta").Text = "Muy contentos"
                Assert.Throws(Of ArgumentException)(Sub() Control(Of Button)(f, "cmdEnviar").PerformClick())
                Assert.Equal(2, Control(Of ProgressBar)(f, "progreso").Value)
            End Using
            Assert.Empty(smtp.Correos())
        End Using
    End Sub

    <Fact>
    Public Sub AmbasVentanasMuestranElNombreDelEnsamblado()
        Base.Nueva()
        For Each parte In {"Asistencia", "Testimonio"}
            Using f = TPV.Inicio.AbrirParte(parte)
                f.Show()
                Control(Of Button)(f, "ImagenTitulo").PerformClick()
                Assert.True(Control(Of Label)(f, "lblDll").Visible)
                Assert.Equal("Asistencia", Control(Of Label)(f, "lblDll").Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub SalirCierraYLaSiguienteInstanciaEsNueva()
        Dim bd = Base.Nueva()
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Dim p = Asistencia.frmPrincipal.Instance(bd._conexion, "", "", tamaño, "ESP")
        Assert.Same(p, Asistencia.frmPrincipal.Instance(bd._conexion, "", "", tamaño, "ESP"))
        p.Show()
        Control(Of Button)(p, "cmd_Salir").PerformClick()
        Assert.True(p.IsDisposed)
        Assert.NotSame(p, Asistencia.frmPrincipal.Instance(bd._conexion, "", "", tamaño, "ESP"))
        Dim t = Asistencia.frmTestimonio.Instance(bd._conexion, "", "", tamaño, "ESP")
        t.Show()
        Control(Of Button)(t, "cmd_Salir").PerformClick()
        Assert.True(t.IsDisposed)
        Assert.NotSame(t, Asistencia.frmTestimonio.Instance(bd._conexion, "", "", tamaño, "ESP"))
    End Sub

    <Fact>
    Public Sub CerrarConElAspaTambienDaUnaInstanciaNueva()
        Dim bd = Base.Nueva()
        Dim tamaño As New Redimensionar(bd._conexion, "", "")
        Dim p = Asistencia.frmPrincipal.Instance(bd._conexion, "", "", tamaño, "ESP")
        p.Show()
        p.Close()
        Using q = Asistencia.frmPrincipal.Instance(bd._conexion, "", "", tamaño, "ESP")
            Assert.False(q.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub LaSolicitudSeEscalaAlTamañoGuardadoYAlArrastrarla()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)")
        Using f = TPV.Inicio.AbrirParte("Asistencia")
            Assert.Equal(New Size(1000, 750), f.Size)
            Dim salir = Control(Of Button)(f, "cmd_Salir")
            Dim antes = salir.Width
            Base.Lanzar(f, "frmPrincipal_ResizeBegin", f, EventArgs.Empty)
            f.Size = New Size(500, 375)
            Base.Lanzar(f, "frmPrincipal_ResizeEnd", f, EventArgs.Empty)
            Assert.Equal(New Size(500, 375), f.Size)
            Assert.InRange(salir.Width, antes \ 2 - 2, antes \ 2 + 2)
        End Using
    End Sub
End Class
