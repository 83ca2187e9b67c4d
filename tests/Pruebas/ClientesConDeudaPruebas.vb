Imports ClientesConDeuda

''' <summary>
''' 008: the customers with debt, opened by the start or as the till opens it (Instance with its
''' connection, user code and name, sizing, language and the sale's customer). Its dialogs
''' (payment, employee picker, questions, message) are answered from a timer, as a user would.
''' </summary>
Public Class ClientesConDeudaPruebas

    ''' <summary>Answers each modal window the first time it shows, by its type's name (others are closed).</summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Vistas As New List(Of Form)
        Private ReadOnly _acciones As New Dictionary(Of String, Action(Of Form))
        Private WithEvents _reloj As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(tipo As String, accion As Action(Of Form))
            _acciones(tipo) = accion
        End Sub

        Public Sub Al(tipo As String, accion As Action(Of Form))
            _acciones(tipo) = accion
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles _reloj.Tick
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not Vistas.Contains(x)).ToList()
                Vistas.Add(f)
                If _acciones.ContainsKey(f.GetType().Name) Then _acciones(f.GetType().Name)(f) Else f.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _reloj.Dispose()
        End Sub
    End Class

    Private Shared Function C(Of T)(f As Form, nombre As String) As T
        Return CType(Base.Campo(f, "_" & nombre), T)
    End Function

    Private Shared Function Boton(f As Form, nombre As String) As Button
        Return f.Controls.Find(nombre, True).OfType(Of Button)().FirstOrDefault()
    End Function

    Private Shared Function Valor(bd As ConexionBD, sql As String) As Object
        Using r = bd.ConsultaBD(sql)
            Return If(r.Read(), r(0), Nothing)
        End Using
    End Function

    Private Shared Function Importe(x As Double) As String
        Return FormatNumber(x, 2, TriState.False, TriState.False, TriState.False)
    End Function

    ''' <summary>
    ''' A fresh data file with customers 1 ANA (owes 50, paid 20 and 5), 2 BEA (owes 30, seller 4,
    ''' paid 1) and 5 CARMEN (owes 10, paid 10), each debt filed under the customer's code; seller
    ''' 3 MARTA and 4 PEPE (on leave). Then the window as the start opens it, shown; closed after.
    ''' </summary>
    Private Shared Sub Probar(prueba As Action(Of ConexionBD, frmClientesConDeuda))
        Dim bd = Base.Nueva()
        For Each d In {"1, 'ANA', 50, 3, 20, 5", "2, 'BEA', 30, 4, 1", "5, 'CARMEN', 10, 3, 10"}
            Dim v = d.Split(","c)
            bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (" & v(0) & "," & v(1) & ", 'Ruiz')")
            bd.GrabacionBD("INSERT INTO Deudas (id_cliente, serieFactura, factura, producto, fecha, importe, totaldeuda, vendedor) VALUES (" & v(0) & ", '', " & v(0) & ", 'TINTE', #2024-03-01#," & v(2) & "," & v(2) & "," & v(3) & ")")
            bd.GrabacionBD("INSERT INTO T_MotivosDeuda (id_deuda, producto, motivo, fecha) VALUES (" & v(0) & ", 'TINTE', 'SIN CAMBIO " & v(0) & "', #2024-03-01#)")
            For Each p In v.Skip(4)
                bd.GrabacionBD("INSERT INTO pagos (id_cliente, fecha, totalPago, codempleado) VALUES (" & v(0) & ", #2024-03-02#," & p & "," & v(3) & ")")
            Next
        Next
        bd.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellidos, baja) VALUES (3, 'MARTA', 'GIL', False)")
        bd.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellidos, baja) VALUES (4, 'PEPE', 'SOL', True)")
        Dim f = CType(TPV.Inicio.AbrirParte("ClientesConDeuda"), frmClientesConDeuda)
        Try
            f.Show()
            Application.DoEvents()
            prueba(bd, f)
        Finally
            If Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    ''' <summary>The list's rows: customer code and what is pending.</summary>
    Private Shared Function Filas(f As frmClientesConDeuda) As String()
        Return C(Of DataGridView)(f, "grid_Deudas").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("codigo").Value & "=" & CDbl(r.Cells("codDeuda").Value))).ToArray()
    End Function

    ''' <summary>Clicks the customer's row in the list (on its number).</summary>
    Private Shared Sub Elegir(f As frmClientesConDeuda, codigo As Long)
        Dim grid = C(Of DataGridView)(f, "grid_Deudas")
        Dim fila = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("codigo").Value) = codigo).Index
        Base.Lanzar(f, "grid_Deudas_CellClick", grid, New DataGridViewCellEventArgs(C(Of DataGridViewColumn)(f, "Numero").Index, fila))
    End Sub

    Private Shared Sub PulsarPago(f As frmClientesConDeuda, columna As String, fila As Integer)
        Base.Lanzar(f, "gridPagos_CellClick", C(Of DataGridView)(f, "gridPagos"), New DataGridViewCellEventArgs(C(Of DataGridViewColumn)(f, columna).Index, fila))
    End Sub

    ''' <summary>Picks MARTA (3) in the employee picker, which does not offer PEPE (on leave).</summary>
    Private Shared Sub ElegirMarta(d As Form)
        Assert.Null(Boton(d, "cmdEmpleado4"))
        Boton(d, "cmdEmpleado3").PerformClick()
    End Sub

    ''' <summary>Answers a question box (Mono's MessageBoxForm) Yes or No, as its button would.</summary>
    Private Shared Sub Responder(f As Form, si As Boolean)
        Base.Lanzar(f, If(si, "YesClick", "NoClick"), f, EventArgs.Empty)
    End Sub

    ''' <summary>Modify (or delete) with that new amount, answering the dialogs.</summary>
    Private Shared Sub AceptarImporte(f As frmClientesConDeuda, boton As String, nuevo As String, d As Dialogos)
        Using d
            C(Of Button)(f, boton).PerformClick()
            If nuevo IsNot Nothing Then C(Of TextBox)(f, "txtImporteNuevo").Text = nuevo
            C(Of Button)(f, "cmdAceptarImporte").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ListaLosClientesConAlgoPendienteYFiltraPorNombre()
        Probar(Sub(bd, f)
                   Assert.True(f.Visible)
                   Assert.Equal({"1=25", "2=29"}, Filas(f))
                   C(Of TextBox)(f, "ct_buscar_n").Text = "bea"
                   Assert.Equal({"2=29"}, Filas(f))
                   C(Of Button)(f, "cmdVerTodos").PerformClick()
                   Assert.Equal({"1=25", "2=29"}, Filas(f))
                   f.Close()
                   ' From the till with a sale's customer: only that customer, in a window made anew.
                   Dim g = frmClientesConDeuda.Instance(bd._conexion, "7", "LUIS", New Redimensionar(bd._conexion, "", ""), "es", 2)
                   g.Show()
                   Assert.NotSame(f, g)
                   Assert.Equal({"2=29"}, Filas(g))
                   g.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub UnClienteMuestraLoPendienteSusMotivosYLosPagosDeSuVendedor()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Assert.True(C(Of Panel)(f, "frPagos").Visible)
                   Assert.Equal(Importe(25), C(Of TextBox)(f, "txtPendientePago").Text)
                   Assert.Equal({"ANA Ruiz"}, C(Of DataGridView)(f, "grid_Deudas").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("nombres").Value)))
                   Assert.Equal({"SIN CAMBIO 1"}, C(Of DataGridView)(f, "grid_Motivos").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("motivo").Value)))
                   ' The payments taken by the debt's seller (3): ANA's and CARMEN's.
                   Assert.Equal({20.0, 5.0, 10.0}, C(Of DataGridView)(f, "gridPagos").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells("pagado").Value)))
                   Assert.Equal(50.0, CDbl(C(Of TextBox)(f, "txtImporte").Text))
                   Assert.Equal(25.0, CDbl(C(Of TextBox)(f, "txtPagado").Text))
                   Assert.Equal(25.0, CDbl(C(Of TextBox)(f, "txtImporteNuevo").Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub ElCobroApuntaElPagoDelClienteConSuVendedor()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Dim propuesto As String = Nothing
                   Using New Dialogos("frmCobro", Sub(c)
                                                      propuesto = c.Controls("txtImporte").Text
                                                      c.Controls("txtImporte").Text = "12.5"
                                                      Boton(c, "cmdAceptar").PerformClick()
                                                  End Sub)
                       C(Of Button)(f, "cmdCobro").PerformClick()
                   End Using
                   Assert.Equal(25.0, CDbl(propuesto))
                   Assert.Equal(3L, CLng(Valor(bd, "SELECT Count(*) FROM pagos WHERE id_cliente = 1 AND codempleado = 3")))
                   ' The list reloads with the customer chosen as its customer (ConsultarDeudas' filter).
                   Assert.Equal({"1=12.5"}, Filas(f))
                   Assert.False(C(Of Panel)(f, "frPagos").Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModificarElImporteLoCambiaOApuntaElRestoComoPagoConIncidencia()
        Probar(Sub(bd, f)
                   ' Below what is pending: the debt's amount changes, with an incident of the employee chosen.
                   Elegir(f, 1)
                   AceptarImporte(f, "cmdModificarDeuda", "20", New Dialogos("frmEmpleados", AddressOf ElegirMarta))
                   Assert.Equal(20.0, CDbl(Valor(bd, "SELECT importe FROM Deudas WHERE id_cliente = 1")))
                   Assert.Equal("3 COBRO_PAGO_DEUDA", CStr(Valor(bd, "SELECT CodEmpleado & ' ' & Urgencia FROM Incidencias WHERE Tipo = 'Deudas'")))
                   Assert.False(C(Of Panel)(f, "frModificarImporte").Visible)
                   ' At or above it, after a Yes: the rest (pending less the new amount) goes in as a payment.
                   Elegir(f, 1)
                   Dim d As New Dialogos("MessageBoxForm", Sub(m) Responder(m, True))
                   d.Al("frmEmpleados", AddressOf ElegirMarta)
                   AceptarImporte(f, "cmdModificarDeuda", "25", d)
                   Assert.Equal(1L, CLng(Valor(bd, "SELECT Count(*) FROM pagos WHERE id_cliente = 1 AND totalPago = 0 AND codempleado = 3 AND fecha = #" & Today.ToString("yyyy-MM-dd") & "#")))
                   Assert.Equal(1L, CLng(Valor(bd, "SELECT Count(*) FROM Incidencias WHERE Tipo = 'pagos'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SinEmpleadoONegandoLaPreguntaNadaCambia()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Dim d As New Dialogos("MessageBoxForm", Sub(m) Responder(m, False))
                   AceptarImporte(f, "cmdModificarDeuda", "60", d)
                   Assert.Equal({"MessageBoxForm"}, d.Vistas.Select(Function(v) v.GetType().Name))
                   AceptarImporte(f, "cmdEliminarDeuda", Nothing, New Dialogos("frmEmpleados", Sub(e) Boton(e, "cmdSalir").PerformClick()))
                   Assert.True(C(Of Panel)(f, "frModificarImporte").Visible)
                   Assert.Equal(3L, CLng(Valor(bd, "SELECT Count(*) FROM Deudas")))
                   Assert.Equal(4L, CLng(Valor(bd, "SELECT Count(*) FROM pagos")))
                   Assert.Equal(0L, CLng(Valor(bd, "SELECT Count(*) FROM Incidencias")))
               End Sub)
    End Sub

    <Fact>
    Public Sub EliminarLaDeudaLaBorraConIncidencia()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   AceptarImporte(f, "cmdEliminarDeuda", Nothing, New Dialogos("frmEmpleados", AddressOf ElegirMarta))
                   Assert.Equal(0L, CLng(Valor(bd, "SELECT Count(*) FROM Deudas WHERE id_cliente = 1")))
                   Assert.Equal(2L, CLng(Valor(bd, "SELECT Count(*) FROM Deudas")))
                   Assert.Equal("3 ELIMINAR_PAGO_DEUDA", CStr(Valor(bd, "SELECT CodEmpleado & ' ' & Urgencia FROM Incidencias WHERE Tipo = 'Deudas'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub UnPagoSeModificaYSeEliminaConIncidencia()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Using New Dialogos("frmModificarDetallePago", Sub(m)
                                                                     m.Controls("txtImporte").Text = "15"
                                                                     Boton(m, "cmdAceptar").PerformClick()
                                                                 End Sub)
                       PulsarPago(f, "Modificar", 0)
                   End Using
                   Assert.Equal(Importe(30), C(Of TextBox)(f, "txtPendientePago").Text)
                   Using New Dialogos("frmEmpleados", AddressOf ElegirMarta)
                       PulsarPago(f, "Eliminar", 1)
                   End Using
                   Assert.Equal(Importe(35), C(Of TextBox)(f, "txtPendientePago").Text)
                   Assert.Equal(15.0, CDbl(Valor(bd, "SELECT Sum(totalPago) FROM pagos WHERE id_cliente = 1")))
                   Assert.Equal("3 ELIMINAR_PAGO_DEUDA", CStr(Valor(bd, "SELECT CodEmpleado & ' ' & Urgencia FROM Incidencias WHERE Tipo = 'pagos'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub QuitarElEmpleadoDeUnPagoPideOtro()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Dim d As New Dialogos("frmEmpleados", Sub(e) e.Close())
                   Using d
                       PulsarPago(f, "empleadoPago", 0)
                   End Using
                   Assert.Equal({"frmEmpleados"}, d.Vistas.Select(Function(v) v.GetType().Name))
               End Sub)
    End Sub

    <Fact>
    Public Sub EnviarAbreElMensajeDeLaDeuda()
        Probar(Sub(bd, f)
                   Dim texto As String = Nothing
                   Using New Dialogos("frmMensaje", Sub(m)
                                                        texto = m.Controls("txtMensaje").Text
                                                        m.Close()
                                                    End Sub)
                       Base.Lanzar(f, "grid_Deudas_CellClick", C(Of DataGridView)(f, "grid_Deudas"), New DataGridViewCellEventArgs(C(Of DataGridViewColumn)(f, "Enviar").Index, 0))
                   End Using
                   Assert.StartsWith("ANA Ruiz, ", texto)
                   Assert.EndsWith(" 25", texto)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReimprimirSacaElReciboDelPago()
        Probar(Sub(bd, f)
                   Elegir(f, 1)
                   Dim carpeta = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
                   IO.Directory.CreateDirectory(carpeta)
                   Dim antes = IO.Directory.GetFiles(carpeta, "*.pdf")
                   PulsarPago(f, "Reimprimir", 0)
                   Dim nuevo As String = Nothing
                   For i = 1 To 300
                       nuevo = IO.Directory.GetFiles(carpeta, "*.pdf").Except(antes).FirstOrDefault()
                       If nuevo IsNot Nothing Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   Assert.NotNull(nuevo)
               End Sub)
    End Sub

    <Fact>
    Public Sub ElZoomReduceLaVentanaYPasaAlSiguienteColor()
        Probar(Sub(bd, f)
                   ' The zoom buttons sit in a panel that the (hidden) layout hides: their handlers run as a click would.
                   Dim hijo = C(Of Panel)(f, "frHijo"), ancho = hijo.Width
                   Base.Lanzar(f, "fr_Zoom1_Click", f, EventArgs.Empty)
                   Assert.Equal(CInt(ancho * 0.8), hijo.Width)
                   Base.Lanzar(f, "fr_Zoom2_Click", f, EventArgs.Empty)
                   Assert.Equal(1L, CLng(Valor(bd, "SELECT Indice FROM utlColores")))
               End Sub)
    End Sub
End Class
