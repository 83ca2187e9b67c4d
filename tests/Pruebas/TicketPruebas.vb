Imports System.Threading.Tasks
Imports Ticket

''' <summary>
''' 012: tickets, receipts, sheets, slips, invoices and budgets printed on the default printer
''' (cups-pdf: each printout becomes a PDF under $HOME/PDF), the cash drawer on a pseudo-terminal
''' from socat, the printer and drawer settings, the reprint chooser and the layout designer.
''' </summary>
Public Class TicketPruebas

    Private Shared Sub Vender(bd As ConexionBD, numero As Long, fraccion As String, ParamArray descripciones() As String)
        For Each d In descripciones
            bd.GrabacionBD("INSERT INTO SERIES_VENTAS (SERIE_VENTAS, NUMERO_VENTAS, FRACCION, CANTIDAD, DESCRIPCION, SUBTOTAL, CAL_IVA, TOTAL_VENTAS) VALUES ('A" & numero & "', " & numero & ", '" & fraccion & "', 2, '" & d & "', 10, 2.1, 12.1)")
        Next
    End Sub

    ''' <summary>Runs imprimir and waits for the new PDF (Mono gives the jobs no title).</summary>
    Friend Shared Function Pdf(imprimir As Action) As String
        Dim carpeta = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(carpeta)
        Dim antes = IO.Directory.GetFiles(carpeta, "*.pdf")
        imprimir()
        For i = 1 To 300
            Dim nuevo = IO.Directory.GetFiles(carpeta, "*.pdf").Except(antes).FirstOrDefault()
            If nuevo IsNot Nothing Then Return nuevo
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ElTicketDeUnaVentaSaleConSusLineasYTotales()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO ticket_datos (denominacion, direccion) VALUES ('PELUQUERIA ANA', 'CALLE MAYOR 1')")
        Vender(bd, 7, "PARTE TICKET", "CORTE", "TINTE")
        Vender(bd, 7, "PARTE FACTURA", "OTRA")
        Dim ticket As New Imprimir(bd, "", 2)
        Assert.NotNull(Pdf(Sub() ticket.ImprimirTicket("EFECTIVO", 0, 7, "30.00", "5.80", "GRACIAS", "es", False, False)))
        Dim texto = CStr(Base.Campo(ticket, "_texto"))
        Assert.Contains("PELUQUERIA ANA", texto)
        Assert.Contains("2 TINTE", texto)
        Assert.DoesNotContain("OTRA", texto)
        Assert.Matches("TOTAL +" & Text.RegularExpressions.Regex.Escape(FormatNumber(24.2, 2)), texto)
        Assert.Contains("GRACIAS", texto)
    End Sub

    <Fact>
    Public Sub ElCobroDeUnaDeudaYLaFichaTecnicaSeImprimen()
        Dim bd = Base.Nueva()
        Dim ticket As New Imprimir(bd._conexion, "", 2)
        ' As 008's reprint passes them: a payment of 30 (its row's "pagado") on a balance of 50.
        Assert.NotNull(Pdf(Sub() ticket.ImprimirTicketCobroDeuda("ANA", "", 1, 0, "-50", "30.00", "50.00", "LUIS", "\")))
        Dim recibo = CStr(Base.Campo(ticket, "_texto"))
        Assert.Matches("PENDIENTE +50.00", recibo)
        Assert.Matches("PAGADO +30.00", recibo)
        Assert.Matches("RESTO +-50", recibo)
        Assert.NotNull(Pdf(Sub() ticket.ImprimirFichaTecnica("S-1", 3, 1500, "MARIA", "EQUIPO 2")))
        Assert.Matches("CLICS +1500", CStr(Base.Campo(ticket, "_texto")))
    End Sub

    <Fact>
    Public Sub LaTarjetaRegaloSeImprimeOSeQuedaSinImprimirEnModoExterno()
        Dim bd = Base.Nueva()
        Dim ticket As New Imprimir(bd, "", 2)
        Assert.NotNull(Pdf(Sub() ticket.ImprimirTarjetaRegalo("PDF", 30, 123, "", "")))
        Assert.Contains("TARJETA REGALO", CStr(Base.Campo(ticket, "_texto")))
        ' In the external mode only printers named "microsoft" print the card.
        bd.GrabacionBD("UPDATE Impresoras SET ModoImpresion = 1 WHERE Documento = 'TICKET'")
        Dim otro As New Imprimir(bd, "", 2)
        otro.ImprimirTarjetaRegalo("PDF", 30, 124, "", "")
        Assert.Equal("", CStr(Base.Campo(otro, "_texto")))
    End Sub

    <Fact>
    Public Sub LaTarjetaRegaloConSecuenciaDeCorteNoLlevaLineasDeMas()
        Dim ticket As New Imprimir(Base.Nueva(), "", 2)
        Assert.NotNull(Pdf(Sub() ticket.ImprimirTarjetaRegalo("PDF", 30, 125, "27/105", "")))
        Assert.DoesNotContain("hola mundo", CStr(Base.Campo(ticket, "_texto")))
    End Sub

    <Fact>
    Public Sub LaFacturaYElPresupuestoSalenPorLaImpresoraDeFacturas()
        Dim bd = Base.Nueva()
        Vender(bd, 8, "PARTE FACTURA", "CORTE")
        Vender(bd, 9, "PARTE PRESUPUESTO", "PEINADO")
        Dim factura As New ImprimirFactura(bd._conexion, bd._conexion, Point.Empty, Size.Empty, Nothing, Nothing, "")
        Assert.NotNull(Pdf(Sub() factura.CrearFactura(8)))
        Assert.NotNull(Pdf(Sub() factura.CrearPresupuesto(9)))
    End Sub

    <Fact>
    Public Sub LaVentanaDeImpresorasGuardaElAnchoConElQueSaleElTicket()
        Dim bd = Base.Nueva()
        Vender(bd, 5, "PARTE TICKET", "UN SERVICIO CON UN NOMBRE MUY LARGO QUE NO CABE EN UNA LINEA")
        Using f = TPV.Inicio.AbrirParte("Impresoras")
            f.Show()
            Dim datos = CType(CType(f.Controls.Find("grid_Impresoras", True).Single(), DataGridView).DataSource, DataTable)
            datos.Select("Documento = 'TICKET'")(0)("NumCaracteres") = 24
            CType(f.Controls.Find("cmdGuardar", True).Single(), Button).PerformClick()
        End Using
        Assert.Equal(24, CInt(bd.ConsultaBD_DataTable("SELECT NumCaracteres FROM Impresoras WHERE Documento = 'TICKET'").Rows(0)(0)))
        Dim ticket As New Imprimir(bd, "", 2)
        ticket.ImprimirTicket("", 0, 5, "", "", "", "", False, False)
        Dim lineas = CStr(Base.Campo(ticket, "_texto")).Split({Environment.NewLine}, StringSplitOptions.None)
        Assert.All(lineas, Sub(l) Assert.InRange(l.Length, 0, 24))
        Assert.Contains(lineas, Function(l) l.StartsWith("2 UN SERVICIO"))
    End Sub

    <Fact>
    Public Sub ElCajonSeAbreEnSuPuertoConLaSecuenciaGuardada()
        Dim bd = Base.Nueva()
        ' socat makes a pair of pseudo-terminals: the drawer's port and the end that reads it.
        Dim socat = Process.Start(New ProcessStartInfo("socat", "-d -d pty,raw,echo=0 pty,raw,echo=0") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        Try
            Dim puertos = Enumerable.Range(0, 2).Select(Function(i) socat.StandardError.ReadLine().Split(" "c).Last()).ToArray()
            Using f = TPV.Inicio.AbrirParte("ConfCajetin"), lector = New IO.FileStream(puertos(1), IO.FileMode.Open, IO.FileAccess.Read)
                f.Show()
                f.Controls.Find("cbDispositivo", True).Single().Text = puertos(0)
                f.Controls.Find("txtSecuencia", True).Single().Text = "27/112/0/25/250"
                CType(f.Controls.Find("cmdGuardar", True).Single(), Button).PerformClick()
                CType(f.Controls.Find("cmdProbar", True).Single(), Button).PerformClick()
                Dim leidos(4) As Byte
                Dim lectura = Task.Run(Sub()
                                           Dim n = 0
                                           While n < 5
                                               n += lector.Read(leidos, n, 5 - n)
                                           End While
                                       End Sub)
                Assert.True(lectura.Wait(10000))
                Assert.Equal(New Byte() {27, 112, 0, 25, 250}, leidos)
            End Using
            Dim fila = bd.ConsultaBD_DataTable("SELECT Dispositivo, CajetinPaginas FROM Configuracion").Rows(0)
            Assert.Equal(puertos(0), fila("Dispositivo"))
            Assert.Equal("/27/112/0/25/250", fila("CajetinPaginas"))
        Finally
            socat.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ElCajonSinPuertoSeAbrePorLaImpresora()
        Base.Nueva()
        Assert.NotNull(Pdf(Sub() Call New CajonMonedas().Abrir("", "", "27", "112", "0", "25", "250")))
    End Sub

    <Fact>
    Public Sub LaReimpresionListaLasLineasDelTipoDeDocumento()
        Dim bd = Base.Nueva()
        Vender(bd, 1, "PARTE TICKET", "CORTE", "TINTE")
        Vender(bd, 2, "PARTE FACTURA", "OTRA")
        bd.GrabacionBD("UPDATE SERIES_VENTAS SET TOTAL_VENTAS = 0 WHERE DESCRIPCION = 'TINTE'")
        bd.GrabacionBD("UPDATE ConfiguracionUsuario SET VerDll = True")
        Using f = TPV.Inicio.AbrirParte("Reimpresion")
            f.Show()
            Application.DoEvents()
            Dim grid = CType(f.Controls.Find("grid_ventas", True).Single(), DataGridView)
            Assert.Equal({"CORTE", "TINTE"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("cdescripcion").Value)))
            Assert.Equal("VOID", grid.Rows(1).Cells("ctotal").Value)
            Assert.False(f.Controls.Find("optFacturaA5", True).Single().Visible)
            Assert.True(CType(f.Controls.Find("optTicket", True).Single(), RadioButton).Checked)
            Assert.Equal("Ticket", f.Controls.Find("lblDll", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElConsumoDeBonosFiltraLasReservasConLaConsultaConfigurada()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("CREATE TABLE Hist_cab (estado TEXT(20), HistCabTipoDoc TEXT(20), situacion TEXT(5))")
        bd.GrabacionBD("INSERT INTO Hist_cab VALUES ('cobrado', 'BONO', 'X')")
        bd.GrabacionBD("INSERT INTO Hist_cab VALUES ('reserva', 'BONO', 'N')")
        Vender(bd, 1, "PARTE TICKET", "CORTE")
        ' The query is cut at blanks, tokens 6 and 9, 13 … 49 are replaced and the rest joined with
        ' nothing between them: here the tokens after the filter fall in a comment.
        Dim consulta = "SELECT(situacion)AS[status]FROM[Hist_cab]      6 <>''-- " & String.Join(" ", Enumerable.Repeat("x", 43))
        bd.GrabacionBD("UPDATE ConfiguracionUsuario SET TickConsumoBonosConsul = '" & consulta.Replace("'", "''") & "'")
        Using f = TPV.Inicio.AbrirParte("Reimpresion")
            f.Show()
            CType(f.Controls.Find("cmdConsumoBonos", True).Single(), Button).PerformClick()
            Dim grid = CType(f.Controls.Find("grid_ventas", True).Single(), DataGridView)
            Assert.Equal({"S"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("status").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub ElDiseñadorEscribeElDiseñoPredefinidoYLoMuestra()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO ticket_datos (descripcion, denominacion, direccion, identificador) VALUES ('SALON D''ANA', 'PELUQUERIA ANA', 'CALLE MAYOR 1', 'B123')")
        Using f = TPV.Inicio.AbrirParte("DiseñoTicket")
            f.Show()
            Application.DoEvents()
            Assert.Equal(15, bd.ConsultaBD_DataTable("SELECT * FROM tDiseñoTicket").Rows.Count)
            Assert.Equal("SALON D ANA", f.Controls.Find("ct_datos_0", True).Single().Text)
            Assert.Equal("PELUQUERIA ANA CALLE MAYOR 1", f.Controls.Find("ct_datos_2", True).Single().Text)
            Assert.Equal("<DatosCliente>", f.Controls.Find("lbl_datos_3", True).Single().Text)
            Assert.Contains("$Cant.", f.Controls.Find("ct_datos_5", True).Single().Text)
            Dim lineas = f.Controls.Find("lblNumLineas", True).Single()
            Assert.Equal("15", lineas.Text)
            CType(f.Controls.Find("cmdMenos", True).Single(), Button).PerformClick()
            Assert.Equal("14", lineas.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTicketRegaloYElDiseñoOnOffSeAbren()
        Base.Nueva()
        For Each parte In {"TicketRegalo", "DisTicketOnOff"}
            Using f = TPV.Inicio.AbrirParte(parte)
                f.Show()
                Application.DoEvents()
                Assert.True(f.Visible)
            End Using
        Next
    End Sub
End Class
