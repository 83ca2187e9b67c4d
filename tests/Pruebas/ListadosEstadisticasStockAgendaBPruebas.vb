''' <summary>
''' Pruebas de 013: los listados de estadísticas, citas y bonos como los abre el inicio (el nombre
''' del listado y sus valores). Cada uno llena la tabla informes del archivo de informes y abre la
''' ventana del informe de 029 (o el aviso de que no hay datos) tras la espera, que se cierra como
''' la cierra el usuario.
''' </summary>
Public Class ListadosEstadisticasStockAgendaBPruebas
    Private ReadOnly bd As ConexionBD = Nueva()

    ''' <summary>Un archivo de datos nuevo, con la cabecera de la empresa, y el archivo de informes que el inicio rehace.</summary>
    Friend Shared Function Nueva() As ConexionBD
        Dim datos = Base.Nueva()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Informes.accdb"))
        datos.GrabacionBD("INSERT INTO opciones (nombre, direccion, CIF) VALUES ('Salón Ana', 'Calle Mayor 1', 'B123')")
        datos.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellidos) VALUES (1, 'Ana', 'Gil')")
        datos.GrabacionBD("INSERT INTO empleados (codigo, nombre, apellidos) VALUES (2, 'Luis', 'Pérez')")
        Return datos
    End Function

    ''' <summary>
    ''' Abre el listado como el inicio (parte, método y valores), cerrando la espera modal cuando sale,
    ''' y devuelve la ventana que queda abierta.
    ''' </summary>
    Friend Shared Function Listar(ParamArray argumentos() As String) As Form
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each espera In Application.OpenForms.OfType(Of Stock.frmEspera)().Where(Function(f) f.Modal).ToList()
                                       espera.Close()
                                   Next
                               End Sub
        reloj.Start()
        Try
            Return TPV.Inicio.AbrirParte(argumentos(0), argumentos.Skip(1).ToArray())
        Finally
            reloj.Dispose()
        End Try
    End Function

    ''' <summary>Una tabla del archivo de informes.</summary>
    Friend Shared Function Informes(sql As String) As DataTable
        Using cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(IO.Path.Combine(Application.StartupPath, "Informes.accdb")))
            cn.Open()
            Return New ConexionBD(cn).ConsultaBD_DataTable(sql)
        End Using
    End Function

    ''' <summary>El informe que muestra la ventana: su nombre y las filas que enseña el visor.</summary>
    Private Shared Function Informe(f As Form, nombre As String) As DataRow()
        Dim grafico = Assert.IsType(Of Stock.frmGrafico)(f)
        Assert.Equal("Listados_Estadisticas_Stock_Agenda_Bonos." & nombre & ".rdlc", grafico.ReportViewer1.LocalReport.ReportEmbeddedResource)
        Dim filas = CType(grafico.ReportViewer1.LocalReport.DataSources(0).Value, DataTable).Rows.Cast(Of DataRow)().ToArray()
        grafico.Close()
        Return filas
    End Function

    ''' <summary>Las columnas de una fila como texto (los números sin formato local; nulo, "").</summary>
    Private Shared Function Valores(f As DataRow, ParamArray columnas() As String) As String()
        Return columnas.Select(Function(c) Convert.ToString(f(c), Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    Private Sub Factura(tabla As String, numero As Long, fecha As String, cliente As Long, ParamArray lineas() As String)
        bd.GrabacionBD("INSERT INTO cabecera_" & tabla & " (numero, fechaventa, hora, total, cliente, pago, empleado, impuestoincluido, borrar) VALUES (" & numero & ", '" & fecha & "', '" & fecha & "', 10, " & cliente & ", 1, 1, -1, 0)")
        For Each linea In lineas
            bd.GrabacionBD("INSERT INTO detalle_" & tabla & " (num_factura, codigo, producto, unidades, precio, precio_unit, descuento, impuesto, impuesto_2, tipoimpuesto, tipo_venta, codEmpleado, NombreEmpleado) VALUES (" & numero & ", " & linea & ")")
        Next
    End Sub

    <Fact>
    Public Sub Gastos_ListaCadaGastoConSuEmpleadoYLaCabecera()
        bd.GrabacionBD("INSERT INTO gastos (fecha, empleado, motivo, importe) VALUES ('2024-03-05 00:00:00', 1, 'Luz', 40.5)")
        bd.GrabacionBD("INSERT INTO gastos (fecha, empleado, motivo, importe) VALUES ('2025-01-05 00:00:00', 1, 'Agua', 9)")
        Dim fila = Informe(Listar("ListadosEstadisticas", "CrearListadoGastos", "2024-01-01", "2024-12-31", ""), "Gastos").Single()
        Assert.Equal({"Luz", "Ana G", "40.5", "Salón Ana", "B123 -  Calle Mayor 1"}, Valores(fila, "texto1", "texto23", "numerico2", "texto35", "texto34"))
        Assert.Equal(#1/1/2024#, fila("fecha1"))
    End Sub

    <Fact>
    Public Sub SinDatos_SaleElAvisoCentradoSobreLaEspera()
        Dim aviso = Listar("ListadosEstadisticas", "CrearListadoGastos", "2024-01-01", "2024-12-31", "")
        Assert.IsType(Of Listados_Estadisticas_Stock_Agenda_Bonos.frmNoHayDatos)(aviso)
        Dim pantalla = Screen.PrimaryScreen.WorkingArea
        Assert.InRange(aviso.Left + aviso.Width \ 2 - (pantalla.Left + pantalla.Width \ 2), -1, 1)
        aviso.Close()
    End Sub

    <Fact>
    Public Sub Descuentos_PorcentajeSobreElPrecioYAnuladasConImpuestoSiSeListaCompleto()
        Factura("factura", 1, "2024-03-05 10:00:00", 0, "7, 'Crema', 2, 15, 20, 5, 0, 0, 21, 'P', 1, 'Ana'", "8, 'Champú', 1, 5, 5, 0, 0, 0, 21, 'P', 1, 'Ana'")
        Factura("factura_anulaciones", -3, "2024-03-06 10:00:00", 0, "9, 'Tinte', 1, 80, 90, 10, 0, 0, 21, 'S', 2, 'Luis'")
        bd.GrabacionBD("UPDATE cabecera_factura_anulaciones SET impuestoincluido = 0")
        Dim parcial = Informe(Listar("ListadosEstadisticas", "CrearListadoDescuentosRealizados", "2024-03-01", "2024-03-31", "False", ""), "DescuentosRealizados")
        Assert.Equal({25.0}, parcial.Select(Function(f) CDbl(f("numerico3"))))
        Dim completo = Informe(Listar("ListadosEstadisticas", "CrearListadoDescuentosRealizados", "2024-03-01", "2024-03-31", "True", ""), "DescuentosRealizados")
        Assert.Equal(2, completo.Length)
        Assert.Equal(12.1, CDbl(completo(1)("numerico2")), 6)
    End Sub

    <Fact>
    Public Sub OcupacionXHoras_CuentaLasVentasDeCadaHoraEnSuColumnaYSumaElDia()
        Factura("factura", 1, "2024-03-05 09:10:00", 0)
        Factura("factura", 2, "2024-03-05 09:40:00", 0)
        Factura("factura", 3, "2024-03-05 12:00:00", 0)
        bd.GrabacionBD("UPDATE cabecera_factura SET fechaventa = '2024-03-05 00:00:00'")
        Factura("factura_1", 4, "2024-03-06 10:00:00", 0)
        bd.GrabacionBD("UPDATE cabecera_factura_1 SET fechaventa = '2024-03-06 00:00:00'")
        Dim filas = Informe(Listar("ListadosEstadisticas", "CrearListadoOcupacionXHoras", "2024-03-01", "2024-03-31", "False", ""), "OcupacionXHoras")
        Assert.Equal(2, filas.Length)
        Assert.Equal({"2", "1", "30"}, Valores(filas(0), "texto3", "texto6", "numerico1"))
        Assert.Equal({"1", "10"}, Valores(filas(1), "texto4", "numerico1"))
        Assert.Equal(#3/6/2024#, filas(1)("fecha3"))
    End Sub

    <Fact>
    Public Sub ClientesPerdidos_LosQueNoVinieronDesdeLaFechaConLosEmpleadosDeSuUltimaVisita()
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos, ultimavisita) VALUES (1, 'Eva', 'Sanz', '2023-01-01 00:00:00')")
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos, ultimavisita) VALUES (2, 'Rosa', 'Vera', '2024-05-01 00:00:00')")
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos, ultimavisita) VALUES (3, 'Nuria', 'Gil', '2022-02-02 00:00:00')")
        Factura("factura", 1, "2023-01-01 00:00:00", 1, "5, 'Corte', 1, 10, 10, 0, 0, 0, 21, 'S', 1, 'Ana'", "6, 'Peinado', 1, 10, 10, 0, 0, 0, 21, 'S', 2, 'Luis'")
        Factura("factura", 2, "2024-05-01 00:00:00", 2, "5, 'Corte', 1, 10, 10, 0, 0, 0, 21, 'S', 1, 'Ana'")
        Dim filas = Informe(Listar("ListadosEstadisticas", "CrearListadoClientesPerdidos", "2024-01-01", ""), "ClientesPerdidos")
        Assert.Equal({"Eva Sanz Ana", "Eva Sanz Luis", "Nuria Gil "}, filas.Select(Function(f) f("texto1") & " " & f("texto3")).OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub Ranking_TotalesPorClienteYLasAnuladasSoloSiSeListaCompleto()
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (1, 'Eva', 'Sanz')")
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (2, 'Rosa', 'Vera')")
        Factura("factura", 1, "2024-03-05 00:00:00", 1, "7, 'Crema', 1, 12, 12, 0, 0, 0, 21, 'P', 1, 'Ana'", "5, 'Corte', 1, 20, 20, 0, 0, 0, 21, 'S', 1, 'Ana'")
        Factura("factura", 2, "2024-03-07 00:00:00", 1, "5, 'Corte', 1, 20, 20, 0, 0, 0, 21, 'S', 1, 'Ana'")
        Factura("factura_anulaciones", -1, "2024-03-08 00:00:00", 2, "5, 'Corte', 1, 20, 20, 0, 0, 0, 21, 'S', 1, 'Ana'")
        Dim filas = Informe(Listar("ListadosEstadisticas", "CrearListadoRankingFacturacion", "2024-03-01", "2024-03-31", "False", "", "False"), "RankingFacturacion")
        Dim eva = filas.Single()
        Assert.Equal({"3", "52", "12", "40"}, Valores(eva, "numerico21", "numerico22", "numerico1", "numerico2"))
        Assert.Equal(#3/7/2024#, eva("fecha3"))
        filas = Informe(Listar("ListadosEstadisticas", "CrearListadoRankingFacturacion", "2024-03-01", "2024-03-31", "True", "", "True"), "RankingVisitas")
        Assert.Equal({"Eva Sanz", "Rosa Vera"}, filas.Select(Function(f) CStr(f("texto1"))))
        ' El listado completo de días sin anuladas.
        filas = Informe(Listar("ListadosEstadisticas", "CrearListadoRankingFacturacion", "2024-03-01", "2024-03-07", "True", "", "False"), "RankingFacturacion")
        Assert.Equal({"Eva Sanz"}, filas.Select(Function(f) CStr(f("texto1"))))
    End Sub

    <Fact>
    Public Sub VentasXSecciones_LineasPorSeccionTotalesDelDiaYCuadreDeCaja()
        bd.GrabacionBD("INSERT INTO formapago (codigo, nombre) VALUES (1, 'Efectivo')")
        bd.GrabacionBD("INSERT INTO familias (codigo, nombre) VALUES (1, 'Peluquería')")
        bd.GrabacionBD("INSERT INTO familias (codigo, nombre) VALUES (2, 'Cosmética')")
        bd.GrabacionBD("INSERT INTO servicios (codigo, nombre, familia) VALUES (5, 'Corte', 1)")
        bd.GrabacionBD("INSERT INTO productos (codigo, nombre, coste, familia) VALUES (7, 'Crema', 3.5, 2)")
        bd.GrabacionBD("INSERT INTO cabecera_bonos (numbono, cliente, servicio, num_sesiones, estado, num_factura) VALUES (1, 0, 5, 10, 0, 1)")
        Factura("factura", 1, "2024-03-05 00:00:00", 0, "5, 'Corte', 1, 20, 20, 0, 3.47, 0, 21, 'S', 1, 'Ana'", "7, 'Crema', 2, 24.2, 12.1, 0, 4.2, 0, 21, 'P', 1, 'Ana'",
                "5, 'Bono corte', 1, 150, 150, 0, 0, 0, 21, 'B', 1, 'Ana'", "2, 'Pack', 1, 50, 50, 0, 0, 0, 21, 'S', 1, 'Ana'")
        bd.GrabacionBD("INSERT INTO caja_inicial (empleado, importe, fecha) VALUES (1, 100, '2024-03-05 00:00:00')")
        bd.GrabacionBD("INSERT INTO gastos (fecha, empleado, motivo, importe) VALUES ('2024-03-05 00:00:00', 1, 'Luz', 10)")
        bd.GrabacionBD("INSERT INTO retiradas (importe, fecha) VALUES (40, '2024-03-05 00:00:00')")
        bd.GrabacionBD("INSERT INTO cabecera_pago (num_factura, importe, estado) VALUES (1, 20, 0)")
        bd.GrabacionBD("INSERT INTO detalle_pago (importe, fecha) VALUES (30, '2024-03-05 00:00:00')")
        Dim filas = Informe(Listar("ListadosEstadisticas", "CrearListadoVentasXSecciones", "2024-03-05", "2024-03-05", "False", ""), "VisitasXSeccion")
        Assert.Equal({"10 de - Bono corte Peluquería 3", "Corte Peluquería 2", "Crema Cosmética 2"}, filas.Select(Function(f) CStr(f("texto3") & " " & f("texto23") & " " & f("texto22"))).OrderBy(Function(t) t))
        Dim totales = filas(0)
        ' Cobrados: servicio y bono; productos; coste de lo vendido; sesiones; caja inicial; facturas; gastos; sin cobrar.
        Assert.Equal({"170", "24.2", "7", "2", "100", "1", "10", "20"}, Valores(totales, "numerico13", "numerico14", "numerico9", "numerico8", "numerico10", "numerico17", "numerico16", "numerico18"))
        ' Caja 100 + depósito (pack) 50 + cobros 30 - sin cobrar 20 - gastos 10 - retiradas 40.
        Assert.Equal({"110"}, Valores(totales, "numerico19"))
        Assert.Equal({50.0, -20.0, -10.0, 30.0, 100.0, -40.0}, Informes("SELECT numerico1 FROM subinformes").Rows.Cast(Of DataRow)().Select(Function(f) CDbl(f(0))))
    End Sub

    <Fact>
    Public Sub Beneficios_PorProveedorAutorYMarcaConLasDevolucionesEnNegativo()
        bd.GrabacionBD("INSERT INTO Proveedores (codigo, nombre) VALUES (4, 'Libros Sur')")
        bd.GrabacionBD("INSERT INTO autor (codigo, nombre, apellidos) VALUES (6, 'Ana', 'Mar')")
        bd.GrabacionBD("INSERT INTO marcas (codigo, nombre) VALUES (8, 'Norte')")
        bd.GrabacionBD("INSERT INTO productos (codigo, nombre, codigobarras, codigocliente, isbn, coste, proveedor, autor, marca, eslibro) VALUES (7, 'Poemas', '', 'P7', '978', 6, 4, 6, 8, True)")
        Factura("factura", 1, "2024-03-05 00:00:00", 0, "7, 'Poemas', 3, 30, 10, 0, 0, 0, 4, 'P', 1, 'Ana'")
        bd.GrabacionBD("INSERT INTO cabecera_abono (numero, fechaventa, pago) VALUES (1, '2024-03-06 00:00:00', 1)")
        bd.GrabacionBD("INSERT INTO detalle_abono (num_abono, num_factura, codigo, producto, unidades, precio, tipo_venta) VALUES (1, 1, 7, 'Poemas', 1, 10, 'P')")
        For Each listado In {New String() {"CrearListadoBeneficios", "Beneficios", "Libros Sur", "P7"}, New String() {"CrearListadoBeneficiosAutores", "BeneficiosAutores", "Ana Mar", "978"}, New String() {"CrearListadoBeneficiosXMarca", "BeneficiosXMarca", "Norte", "P7"}}
            Dim filas = Informe(Listar("ListadosEstadisticas", listado(0), "2024-03-01", "2024-03-31", "-1", ""), listado(1))
            Assert.Equal({3.0, -1.0}, filas.Select(Function(f) CDbl(f("numerico2"))))
            Assert.Equal({30.0, -10.0}, filas.Select(Function(f) CDbl(f("numerico4"))))
            Assert.All(filas, Sub(f) Assert.Equal({listado(2), listado(3), "6"}, Valores(f, "texto3", "texto1", "numerico3")))
        Next
    End Sub

    <Fact>
    Public Sub Arreglos_ListaLosArreglosVendidosConSuTaller()
        bd.GrabacionBD("INSERT INTO Talleres (Codigo, Nombre) VALUES (3, 'Costura Lola')")
        bd.GrabacionBD("INSERT INTO Arreglos (Codigo, Nombre) VALUES (2, 'Bajo de pantalón')")
        bd.GrabacionBD("INSERT INTO Arreglos_Productos (Num_Arreglo, cod_Arreglo, cod_taller, Telefono_recogida, Nom_cliente_recogida) VALUES (11, 2, 3, '600', 'Eva')")
        bd.GrabacionBD("INSERT INTO Arreglos_Productos (Num_Arreglo, cod_Arreglo, cod_taller, Telefono_recogida, Nom_cliente_recogida) VALUES (12, 2, 3, '700', 'Rosa')")
        Factura("factura", 1, "2024-03-05 00:00:00", 0, "2, 'Arreglo', 1, 12, 12, 0, 0, 0, 21, 'S', 1, 'Ana'")
        bd.GrabacionBD("UPDATE detalle_factura SET Num_Arreglo = 11")
        ' Cada arreglo vendido una vez sale una vez, también el de las tablas auxiliares.
        Factura("factura_1", 4, "2024-03-06 00:00:00", 0, "2, 'Arreglo', 1, 15, 15, 0, 0, 0, 21, 'S', 1, 'Ana'")
        bd.GrabacionBD("UPDATE detalle_factura_1 SET Num_Arreglo = 12")
        Dim filas = Informe(Listar("ListadosEstadisticas", "CrearListadoArreglos", "2024-03-01", "2024-03-31", "-1", ""), "Arreglos")
        Assert.Equal({"1", "4"}, filas.Select(Function(f) CStr(f("texto1"))).OrderBy(Function(n) n))
        Assert.Equal({"1", "Bajo de pantalón", "Costura Lola", "Eva", "600", "12"}, Valores(filas.Single(Function(f) CStr(f("texto1")) = "1"), "texto1", "texto2", "texto3", "texto4", "texto5", "numerico4"))
        Assert.Equal({"4", "Rosa", "700", "15"}, Valores(filas.Single(Function(f) CStr(f("texto1")) = "4"), "texto1", "texto4", "texto5", "numerico4"))
        ' La fecha de venta no cambia el día por el mes, sea cual sea el idioma.
        Assert.Equal({#3/5/2024#, #3/6/2024#}, filas.OrderBy(Function(f) CStr(f("texto1"))).Select(Function(f) CDate(f("fecha3"))))
        ' Con un taller elegido solo salen sus arreglos.
        bd.GrabacionBD("INSERT INTO Talleres (Codigo, Nombre) VALUES (5, 'Sastre Pepe')")
        bd.GrabacionBD("UPDATE Arreglos_Productos SET cod_taller = 5 WHERE Num_Arreglo = 12")
        filas = Informe(Listar("ListadosEstadisticas", "CrearListadoArreglos", "2024-03-01", "2024-03-31", "5", ""), "Arreglos")
        Assert.Equal({"4", "Sastre Pepe"}, Valores(filas.Single(), "texto1", "texto3"))
        ' Con una tienda elegida solo salen los arreglos vendidos en ella.
        bd.GrabacionBD("UPDATE cabecera_factura SET tienda = 'T1'")
        bd.GrabacionBD("UPDATE cabecera_factura_1 SET tienda = 'T2'")
        filas = Informe(Listar("ListadosEstadisticas", "CrearListadoArreglos", "2024-03-01", "2024-03-31", "-1", "T2"), "Arreglos")
        Assert.Equal({"4"}, filas.Select(Function(f) CStr(f("texto1"))))
    End Sub

    <Theory>
    <InlineData("1", "Eva Sanz,Rosa Vera")>
    <InlineData("2", "Nuria Gil")>
    <InlineData("3", "Rosa Vera")>
    Public Sub Citas_PendientesAnuladasYAusentes(modo As String, clientes As String)
        bd.GrabacionBD("INSERT INTO servicios (codigo, nombre) VALUES (5, 'Corte')")
        For Each c In {"1, 'Eva', 'Sanz'", "2, 'Rosa', 'Vera'", "3, 'Nuria', 'Gil'"}
            bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (" & c & ")")
        Next
        ' Las citas y los consumos de bonos se filtran siempre por tienda (LIKE '%' & tienda): llevan una.
        bd.GrabacionBD("INSERT INTO agenda (empleado, cliente, servicio, fecha, hora_inicio, anulado, tienda) VALUES (1, 1, 5, '2024-03-05 00:00:00', '2024-03-05 10:00:00', 0, '')")
        bd.GrabacionBD("INSERT INTO agenda (empleado, cliente, servicio, fecha, hora_inicio, anulado, tienda) VALUES (1, 2, 5, '2024-03-05 00:00:00', '2024-03-05 11:00:00', 0, '')")
        bd.GrabacionBD("INSERT INTO agenda (empleado, cliente, servicio, fecha, hora_inicio, anulado, tienda) VALUES (2, 3, 5, '2024-03-05 00:00:00', '2024-03-05 12:00:00', -1, '')")
        ' Eva vino a cortarse ese día; Rosa no.
        Factura("factura", 1, "2024-03-05 00:00:00", 1, "5, 'Corte', 1, 20, 20, 0, 0, 0, 21, 'S', 1, 'Ana'")
        Dim filas = Informe(Listar("ListadosAgendaBonos", "CrearListadoCitas", modo, "2024-03-01", "2024-03-31", ""), "Agenda")
        Assert.Equal(clientes, String.Join(",", filas.Select(Function(f) CStr(f("texto1")))))
        Assert.All(filas, Sub(f) Assert.Equal("Corte", CStr(f("memo1"))))
    End Sub

    <Fact>
    Public Sub Bonos_ActivosConCadaConsumoYCaducadosSinConsumos()
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (1, 'Eva', 'Sanz')")
        bd.GrabacionBD("INSERT INTO servicios (codigo, nombre) VALUES (5, 'Corte')")
        Dim hoy = Date.Today.ToString("yyyy-MM-dd HH:mm:ss")
        bd.GrabacionBD("INSERT INTO cabecera_bonos (numbono, cliente, servicio, familia, fecha_alta, fecha_desde, fecha_hasta, num_sesiones, estado) VALUES (1, 1, 5, 0, '" & hoy & "', '" & hoy & "', '" & hoy & "', 10, 0)")
        bd.GrabacionBD("INSERT INTO cabecera_bonos (numbono, cliente, servicio, familia, fecha_alta, fecha_desde, fecha_hasta, num_sesiones, estado) VALUES (2, 1, 5, 0, '" & hoy & "', '" & hoy & "', '" & hoy & "', 5, -1)")
        bd.GrabacionBD("INSERT INTO detalle_bono (num_bono, fecha_consumo, empleado, tienda) VALUES (1, '2024-03-05 00:00:00', 1, '')")
        bd.GrabacionBD("INSERT INTO detalle_bono (num_bono, fecha_consumo, empleado, tienda) VALUES (1, '2024-03-09 00:00:00', 2, '')")
        Dim activos = Informe(Listar("ListadosAgendaBonos", "CrearListadoBonos", "True", ""), "Bonos")
        Assert.Equal({"Consumo 1 Ana G.", "Consumo 2 Luis P."}, activos.Select(Function(f) f("texto23") & " " & f("texto22")))
        Assert.All(activos, Sub(f) Assert.Equal("Listado de Bonos Activos", CStr(f("texto30"))))
        Dim caducado = Informe(Listar("ListadosAgendaBonos", "CrearListadoBonos", "False", ""), "Bonos").Single()
        Assert.Equal({"2", "Corte", "5", "0"}, Valores(caducado, "texto21", "memo1", "numerico1", "numerico2"))
    End Sub
End Class
