''' <summary>
''' 007: registering a customer from the till (frmAltaClientesCaja, opened as the start and the till
''' open it), and the customers and history windows that the till and the maintenance menu open.
''' </summary>
Public Class ClientesPruebas
    Private Shared Function Control(Of T)(f As Form, nombre As String) As T
        Return CType(Base.Campo(f, "_" & nombre), T)
    End Function

    ''' <summary>As the till opens it: its connection, disk, processor, sizing, size, language, customer code and name, position.</summary>
    Private Shared Function NuevoAlta(bd As ConexionBD) As Clientes.frmAltaClientesCaja
        Return New Clientes.frmAltaClientesCaja(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), New Size(800, 600), "es", 5, "Ana Pérez", Point.Empty)
    End Function

    <Fact>
    Public Sub ProponeElSiguienteCodigoLibre()
        Dim bd = Base.Nueva()
        Using f = TPV.Inicio.AbrirParte("AltaClientes")
            f.Show()
            Application.DoEvents()
            Assert.Equal("1", Control(Of TextBox)(f, "txtcodigo").Text)
            Assert.Equal(100000L, CLng(Base.Campo(f, "IdCliente")))
        End Using
        bd.GrabacionBD("INSERT INTO EventosClientes (IDHISTORIAL, [Nº comunicación]) VALUES (41, 7)")
        bd.GrabacionBD("INSERT INTO EventosClientes (IDHISTORIAL, [Nº comunicación]) VALUES (12, 3)")
        Using f = NuevoAlta(bd)
            f.Show()
            Assert.Equal("8", Control(Of TextBox)(f, "txtcodigo").Text)
            Assert.Equal(42L, CLng(Base.Campo(f, "IdCliente")))
        End Using
    End Sub

    <Fact>
    Public Sub AceptarAvisaDeCadaCampoObligatorioVacioYConTodosSeDetieneEnLaComprobacionOculta()
        Dim bd = Base.Nueva()
        Using f = NuevoAlta(bd)
            f.Show()
            Dim campos = {"txtcodigo", "txtnombre", "txtapellidos", "txtTlfMovil"}
            For Each vacio In campos.Concat({""})
                For Each c In campos
                    Control(Of TextBox)(f, c).Text = If(c = vacio, "", "1")
                Next
                Dim aviso = Base.PulsarConDialogo(Control(Of Button)(f, "cmdAceptar"), Sub(d) d.Close())
                If vacio = "" Then
                    Assert.Null(aviso)
                Else
                    Assert.EndsWith("MessageBoxForm", aviso.GetType().Name)
                    Assert.Same(Control(Of TextBox)(f, vacio), f.ActiveControl)
                End If
            Next
            Assert.True(f.Visible)
            Assert.Equal(0L, f.Valor)
        End Using
    End Sub

    <Fact>
    Public Sub CancelarCierraElDialogoSinCliente()
        Dim bd = Base.Nueva()
        Using f = NuevoAlta(bd)
            Dim boton As New Button
            Dim resultado As DialogResult
            AddHandler boton.Click, Sub() resultado = f.ShowDialog()
            Dim visto = Base.PulsarConDialogo(boton, Sub(d) Control(Of Button)(d, "cmdCancelar").PerformClick())
            Assert.Same(f, visto)
            Assert.Equal(DialogResult.Cancel, resultado)
            Assert.Equal(0L, f.Valor)
        End Using
    End Sub

    <Fact>
    Public Sub LasFechasElCodigoPostalYLosTelefonosSoloAdmitenCifrasYElFocoNoColorea()
        Dim bd = Base.Nueva()
        Using f = NuevoAlta(bd)
            ' The focus colour goes to a property whose name is hidden: focus leaves the colour as it is.
            Dim nif = Control(Of TextBox)(f, "txtNIF"), color = nif.BackColor
            Base.Lanzar(f, "txtPrecio_GotFocus", nif, EventArgs.Empty)
            Assert.Equal(color, nif.BackColor)
            For Each manejador In {"txtcodigo_KeyPress", "txtTlfFijo_KeyPress", "txtTlfMovil_KeyPress"}
                Dim letra As New KeyPressEventArgs("a"c), cifra As New KeyPressEventArgs("7"c), borrar As New KeyPressEventArgs(ChrW(8))
                For Each tecla In {letra, cifra, borrar}
                    Base.Lanzar(f, manejador, f, tecla)
                Next
                Assert.Equal(ChrW(0), letra.KeyChar)
                Assert.Equal("7"c, cifra.KeyChar)
                Assert.Equal(ChrW(8), borrar.KeyChar)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LaVentanaDeClientesMuestraElClienteQueSePide()
        Dim bd = Base.Nueva()
        For Each c In {1, 2, 3}
            bd.GrabacionBD("INSERT INTO Clientes (Codigo, Nombre, Apellidos) VALUES (" & c & ", 'N" & c & "', 'A" & c & "')")
        Next
        Dim f = CType(TPV.Inicio.AbrirParte("Clientes"), Clientes.frm_Principal)
        Try
            f.Show()
            Dim grid = Control(Of DataGridView)(f, "gridClientes")
            Assert.Equal(3, grid.Rows.Count)
            Assert.Equal(1L, f.CodigoCliente)
            bd.GrabacionBD("INSERT INTO Clientes (Codigo, Nombre, Apellidos) VALUES (4, 'N4', 'A4')")
            Dim tamaño As New Redimensionar(bd._conexion, "", "")
            Assert.Same(f, Clientes.frm_Principal.Instance(bd._conexion, "", "", tamaño, "es", 3))
            Assert.Equal(4, grid.Rows.Count)
            Assert.Equal(3L, f.CodigoCliente)
            Assert.Equal(3L, CLng(grid.CurrentRow.Cells("Codigo").Value))
            Control(Of Button)(f, "cmd_Salir").PerformClick()
            Assert.True(f.IsDisposed)
            Using nueva = Clientes.frm_Principal.Instance(bd._conexion, "", "", tamaño, "es", 9)
                Assert.NotSame(f, nueva)
                Assert.Equal(1L, nueva.CodigoCliente)
            End Using
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ElHistorialDelClienteSeAbreYFiltraPorFechas()
        Dim bd = Base.Nueva()
        Using f As New Clientes.frmHistorial(bd._conexion, "", "", New Redimensionar(bd._conexion, "", ""), "es", "", False, 2, 5)
            f.Show()
            Dim grid = Control(Of DataGridView)(f, "gridHistorial")
            Control(Of Button)(f, "cmdFiltrar").PerformClick()
            Assert.Equal(0, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            Control(Of Button)(f, "cmd_Salir").PerformClick()
            Assert.True(f.IsDisposed)
        End Using
    End Sub
End Class
