''' <summary>
''' Pruebas de 015: los gráficos de ventas por empleado como los abre el inicio. Las barras y el
''' título quedan en las tablas temporales del archivo de informes; la ventana del informe es la de
''' 029, que se abre tras la espera.
''' </summary>
Public Class GraficosPruebas
    Private ReadOnly bd As ConexionBD = ListadosEstadisticasStockAgendaBPruebas.Nueva()

    Public Sub New()
        bd.GrabacionBD("INSERT INTO Empresa (Empresa, Nif) VALUES ('Salón Ana', 'B123')")
        For Each venta In {"TiquetsT, 1, '2024-03-05', 1, 100", "TiquetsT, 2, '2024-04-05', 1, 50", "TiquetsT, 3, '2024-03-06', 2, 30", "TiquetsT, 4, '2023-03-06', 2, 99",
                           "TiquetsE, 5, '2024-03-07', 1, 20", "TPVCabecera, 6, '2024-03-08', 2, 15", "TPVCabecera, 7, '2023-05-08', 1, 8"}
            Dim v = venta.Split({", "}, 2, StringSplitOptions.None)
            bd.GrabacionBD("INSERT INTO " & v(0) & " (Ticket, Fecha, Empleado, Base) VALUES (" & v(1) & ")")
        Next
    End Sub

    ''' <summary>Abre el gráfico como el inicio; comprueba qué informe muestra y devuelve sus barras (serie, etiqueta, importe) y su título.</summary>
    Private Shared Function Grafico(informe As String, ParamArray argumentos() As String) As String()
        Dim f = Assert.IsType(Of Stock.frmGrafico)(ListadosEstadisticasStockAgendaBPruebas.Listar({"GraficosVentasEmpleados"}.Concat(argumentos).ToArray()))
        Assert.Equal("Grafico." & informe & ".rdlc", f.ReportViewer1.LocalReport.ReportEmbeddedResource)
        f.Close()
        Dim barras = ListadosEstadisticasStockAgendaBPruebas.Informes("SELECT Cod, Cant, CantInt FROM tmpTacVentas").Rows.Cast(Of DataRow)()
        Dim titulo = ListadosEstadisticasStockAgendaBPruebas.Informes("SELECT Valor FROM tmpConfiguracionIngresos WHERE Nombre = 'Titulo'").Rows.Cast(Of DataRow)().Last()
        Return barras.Select(Function(b) CStr(b("Cod") & " / " & b("Cant") & " / " & CDbl(b("CantInt")).ToString(Globalization.CultureInfo.InvariantCulture))).Concat({CStr(titulo(0))}).ToArray()
    End Function

    <Fact>
    Public Sub VentasXEmpleados_CadaFuenteSumaPorEmpleadoEnElAñoOEnElMes()
        Assert.Equal({"Ana Gil / 1 / 150", "Luis Pérez / 2 / 30", "Ana Gil / 1 / -20", "Luis Pérez / 2 / 15", "Ventas (2024)"},
                     Grafico("rptGraficoVentasXEmpleados", "MostrarVentasXEmpleados", "Ventas", "", "2024", "0", "False", "", ""))
        ' Con la lista completa, el mismo mes de los otros años se añade con el mismo empleado.
        Assert.Equal({"Ana Gil / 1 / 100", "Luis Pérez / 2 / 30", "Luis Pérez / 2 / 99", "Ana Gil / 1 / -20", "Luis Pérez / 2 / 15", "Ventas (" & Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(3) & " 2024)"},
                     Grafico("GraficoVEmpleados", "MostrarVentasXEmpleados", "Ventas", "", "2024", "3", "True", "", "Subactivos"))
    End Sub

    <Fact>
    Public Sub Comparacion_CadaFuenteParaLosDosAñosConElAñoComoSerie()
        Assert.Equal({"2024 / 1 / 150", "2024 / 2 / 30", "2023 / 2 / 99", "2024 / 1 / -20", "2024 / 2 / 15", "2023 / 1 / 8", "Ventas"},
                     Grafico("rptGraficoVentasXEmpleadosComp", "MostrarVentasXEmpleadosComparacion", "Ventas", "", "2024", "2023", "0", "False", "", ""))
    End Sub
End Class
