''' <summary>The pet record (019), opened by the start and as the till opens it.</summary>
Public Class MascotasPruebas
    Private ReadOnly bd As ConexionBD = Base.Nueva()

    ''' <summary>Opens the record as the till does; the window left open by another test is let go first.</summary>
    Private Function Abrir(codCliente As Long, codMascota As Long) As Form
        Soltar()
        Dim f = Mascotas.frm_Principal.Instance(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), "es", codCliente, codMascota)
        f.Show()
        Return f
    End Function

    Private Shared Sub Soltar()
        GetType(Mascotas.frm_Principal).GetField("_instance", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
    End Sub

    Private Shared Function Control(f As Form, nombre As String) As Control
        Return f.Controls.Find(nombre, True).Single()
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does, through its On… method.</summary>
    Private Shared Sub Evento(c As Control, metodo As String)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A click on the named control.</summary>
    Private Shared Sub Pulsar(f As Form, nombre As String)
        Evento(Control(f, nombre), "OnClick")
    End Sub

    Private Shared Iterator Function Todos(padre As Control) As IEnumerable(Of Control)
        For Each c As Control In padre.Controls
            Yield c
            For Each hijo In Todos(c)
                Yield hijo
            Next
        Next
    End Function

    Private Sub Mascota(codigo As Long, codCliente As Long, nombre As String, Optional foto As String = "")
        bd.GrabacionBD("INSERT INTO Mascotas (Codigo, CodCliente, Nombre, Foto1) VALUES (" & codigo & ", " & codCliente & ", '" & nombre & "', '" & foto & "')")
    End Sub

    Private Function Nombre(codigo As Long) As Object
        Dim t = bd.ConsultaBD_DataTable("SELECT Nombre FROM Mascotas WHERE Codigo = " & codigo)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Private Shared Function Imagen() As String
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "mascota.png")
        Using b As New Bitmap(4, 4)
            b.Save(ruta, Imaging.ImageFormat.Png)
        End Using
        Return ruta
    End Function

    <Fact>
    Public Sub SeAbreDesdeElInicioYSeCierraConSalir()
        Soltar()
        Dim f = TPV.Inicio.AbrirParte("Mascotas")
        f.Show()
        Application.DoEvents()
        Assert.IsType(Of Mascotas.frm_Principal)(f)
        Assert.True(Control(f, "cmdAceptar").Visible)
        Assert.Equal("", Control(f, "txtcodigo").Text)
        Pulsar(f, "ImagenTitulo")
        Assert.Equal("Mascotas", Control(f, "_assemblyLabel").Text)
        CType(Control(f, "cmd_Salir"), Button).PerformClick()
        Assert.True(f.IsDisposed)
        Dim otra = TPV.Inicio.AbrirParte("Mascotas")
        Assert.NotSame(f, otra)
        CType(Control(otra, "cmd_Salir"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub MuestraLaMascotaDelClienteQueLeLlega()
        Dim foto = Imagen()
        Mascota(1, 5, "Toby", foto)
        Mascota(2, 5, "Luna")
        Mascota(3, 6, "Max")
        Using f = Abrir(5, 0)
            Assert.Equal("1", Control(f, "txtcodigo").Text)
            Assert.Equal("Toby", Control(f, "txtnombre").Text)
            Assert.Equal(foto, Control(f, "picFoto").Tag)
            Assert.NotNull(CType(Control(f, "picFoto"), PictureBox).Image)
        End Using
        Using f = Abrir(5, 2)
            Assert.Equal("Luna", Control(f, "txtnombre").Text)
        End Using
        Using f = Abrir(5, 3)
            Assert.Equal("", Control(f, "txtcodigo").Text)
            Assert.Equal("", Control(f, "txtnombre").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GuardaLaMascotaMostradaOUnaQueNoEstaba()
        Mascota(1, 5, "Toby")
        Using f = Abrir(5, 0)
            Control(f, "txtnombre").Text = "Rex"
            CType(Control(f, "chkEstado"), CheckBox).Checked = True
            Pulsar(f, "cmdAceptar")
            Assert.Equal("Rex", Nombre(1))
            Assert.Equal(1, bd.ConsultaBD_DataTable("SELECT * FROM Mascotas WHERE Estado = True").Rows.Count)
        End Using
        Using f = Abrir(7, 0)
            Control(f, "txtcodigo").Text = "9"
            Control(f, "txtnombre").Text = "Kira"
            Pulsar(f, "cmdAceptar")
            Assert.Equal("Kira", Nombre(9))
            Assert.Equal(7L, CLng(bd.ConsultaBD_DataTable("SELECT CodCliente FROM Mascotas WHERE Codigo = 9").Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub NoGuardaNiEliminaSiLosPermisosLoImpiden()
        bd.GrabacionBD("INSERT INTO utlPermisos (Formulario, RestringirModificar) VALUES ('frm_Principal', True)")
        Mascota(1, 5, "Toby")
        Using f = Abrir(5, 0)
            Control(f, "txtnombre").Text = "Rex"
            Pulsar(f, "cmdAceptar")
            Pulsar(f, "cmdEliminar")
            Pulsar(f, "cmdAceptar")
            Assert.Equal("Toby", Nombre(1))
        End Using
    End Sub

    <Fact>
    Public Sub CancelarVuelveALaMascotaGuardadaYDejaElBorrado()
        Mascota(1, 5, "Toby")
        Using f = Abrir(5, 0)
            Control(f, "txtnombre").Text = "Rex"
            Pulsar(f, "cmdEliminar")
            Assert.True(Control(f, "lblMensajeEliminar").Visible)
            Pulsar(f, "cmdCancelar")
            Assert.Equal("Toby", Control(f, "txtnombre").Text)
            Assert.False(Control(f, "lblMensajeEliminar").Visible)
            Pulsar(f, "cmdAceptar")
            Assert.Equal("Toby", Nombre(1))
        End Using
    End Sub

    <Fact>
    Public Sub EliminaLaMascotaMostradaYPasaALaSiguiente()
        Mascota(1, 5, "Toby")
        Mascota(2, 5, "Luna")
        Using f = Abrir(5, 0)
            Pulsar(f, "cmdEliminar")
            Pulsar(f, "cmdAceptar")
            Assert.Null(Nombre(1))
            Assert.Equal("Luna", Control(f, "txtnombre").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LaMascotaNuevaSeGuardaConElCodigoEscrito()
        Mascota(1, 5, "Toby")
        Using f = Abrir(5, 0)
            ' The next code's and the taken code's queries are hidden (ResourceStrings): they read
            ' no rows, so no code is proposed and the code written is taken as free.
            Pulsar(f, "cmdNuevo")
            Assert.Equal("", Control(f, "txtnombre").Text)
            Control(f, "txtcodigo").Text = "4"
            Control(f, "txtnombre").Text = "Rex"
            Pulsar(f, "cmdAceptar")
            Assert.Equal("Rex", Nombre(4))
        End Using
    End Sub

    ''' <summary>
    ''' A new pet under a code held (pet 1 of the same customer, pet 3 of another) and a change under
    ''' another customer's code write over no pet (the taken code's check is hidden, so the table's
    ''' key refuses the row).
    ''' </summary>
    <Fact>
    Public Sub NiLaNuevaNiUnCambioEscribenSobreOtraMascota()
        Mascota(1, 5, "Toby")
        Mascota(3, 6, "Max")
        Using f = Abrir(5, 0)
            For Each codigo In {"1", "3"}
                Pulsar(f, "cmdNuevo")
                Control(f, "txtcodigo").Text = codigo
                Control(f, "txtnombre").Text = "Rex"
                Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(f, "cmdAceptar"))
            Next
            Pulsar(f, "cmdCancelar")
            Control(f, "txtcodigo").Text = "3"
            Control(f, "txtnombre").Text = "Kira"
            Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(f, "cmdAceptar"))
        End Using
        Assert.Equal({"Toby", "Max"}, {Nombre(1), Nombre(3)})
        Assert.Equal(6L, CLng(bd.ConsultaBD_DataTable("SELECT CodCliente FROM Mascotas WHERE Codigo = 3").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ElHistorialSeDetieneEnElNombreOcultoDeSuTabla()
        Using f = Abrir(5, 0)
            Dim e = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(f, "cmdHistorico"))
            Assert.Equal("srcTable", CType(e.InnerException, ArgumentException).ParamName)
        End Using
    End Sub

    <Fact>
    Public Sub CadaRecuadroEligeSuFotoYSeGuarda()
        Dim foto = Imagen()
        Mascota(1, 5, "Toby")
        Using f = Abrir(5, 0)
            ' The file dialog gets the file's path typed in and its Open button pressed.
            Dim reloj As New Timer() With {.Interval = 200}
            AddHandler reloj.Tick, Sub()
                                       For Each dialogo In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f AndAlso TypeOf o.AcceptButton Is Button).ToList()
                                           Dim nombre = Todos(dialogo).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                           If nombre.Text = foto Then dialogo.Close() : Continue For ' not taken: the test fails, it does not hang
                                           nombre.Text = foto
                                           CType(dialogo.AcceptButton, Button).PerformClick()
                                       Next
                                   End Sub
            reloj.Start()
            Pulsar(f, "picFoto_3")
            reloj.Dispose()
            Assert.Equal(foto, Control(f, "picFoto_3").Tag)
            Assert.NotNull(CType(Control(f, "picFoto_3"), PictureBox).Image)
            Pulsar(f, "cmdAceptar")
            Assert.Equal(foto, bd.ConsultaBD_DataTable("SELECT Foto3 FROM Mascotas WHERE Codigo = 1").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub SeTraduceYSeEscalaAlTamañoGuardadoYAlArrastrarlo()
        bd.GrabacionBD("UPDATE UltimaConexion SET Idioma = 'en'")
        bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frm_Principal', 'cmd_Salir', 'en', 'T')")
        bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)")
        Using f = Abrir(5, 0)
            Assert.Equal("T", Control(f, "cmd_Salir").Text)
            Assert.Equal(New Size(1000, 750), f.Size)
            Dim salir = Control(f, "cmd_Salir")
            Dim antes = salir.Width
            Evento(f, "OnResizeBegin")
            f.Size = New Size(500, 375)
            Evento(f, "OnResizeEnd")
            Assert.Equal(New Size(500, 375), f.Size)
            Assert.InRange(salir.Width, antes \ 2 - 2, antes \ 2 + 2)
        End Using
    End Sub
End Class
