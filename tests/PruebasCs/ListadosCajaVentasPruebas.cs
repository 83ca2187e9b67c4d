using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using Listados_Caja_Ventas_Tpv;
using Utilidades;
using Xunit;

namespace PruebasCs
{
    /// <summary>
    /// Pruebas de 022 Listados_Caja_Ventas_Tpv: los listados que ninguna parte llama (el de caja en
    /// formato ticket se prueba también por el cierre de 010). Su estado (fechas, empresa…) no lo
    /// fija nadie: las pruebas lo ponen en los campos.
    /// </summary>
    public class ListadosCajaVentasPruebas
    {
        private static readonly DateTime Hoy = DateTime.Today;

        private static Listados_Caja Caja(ConexionBD bd, ConexionBD informes)
        {
            return new Listados_Caja(bd._conexion, informes._conexion, Point.Empty, Size.Empty, null, null, "ES", "TPV", false);
        }

        private static object[] Fila(DataRow r, params string[] columnas)
        {
            return columnas.Select(c => r[c] is double d ? (object)d : Convert.ToString(r[c])).ToArray();
        }

        [Fact]
        public void ElListadoDeCajaSumaPropinasSinImpuestoIncluidoYDetallaElIva()
        {
            ConexionBD bd = Base.Nueva();
            ConexionBD informes = Datos.Informes();
            Datos.Grabar(bd, "INSERT INTO Impuestos (Codigo, Nombre, Valor) VALUES (1, '21%', 21)");
            Datos.Grabar(bd, "INSERT INTO [03_00_Retiradas_de_caja] (Fechoraretirada, IdCierre, prefijo, idticket, cantidad, Propina, Iva, Cuota, Descuento, neto) VALUES (?, 5, '', 1, 100, 5, 1, 21, 10, 70)", Hoy);
            Datos.Grabar(bd, "INSERT INTO [03_00_Retiradas_de_caja] (Fechoraretirada, IdCierre, prefijo, idticket, cantidad, Propina, Iva, Cuota) VALUES (?, 5, '', 2, 50, 0, 3, 0)", Hoy);
            Datos.Grabar(bd, "INSERT INTO cuotasiva (idticket, Tipoiva, Total) VALUES (2, '10%', 4.5)");
            Datos.Grabar(informes, "INSERT INTO Listado_Caja (Tipolinea, Ticket) VALUES (2, 'FIJA')");
            Datos.Grabar(informes, "INSERT INTO Listado_Caja (Tipolinea, Ticket) VALUES (1, 'VIEJA')");

            Caja(bd, informes).CrearListadoCajaDiariaGeneralFormatoTicket(Hoy, Hoy, false, "", 5, "Salón Ana");

            var lineas = Datos.Filas(informes, "SELECT Cantidad, Ticket, Importe, Titulo FROM Listado_Caja ORDER BY Tipolinea DESC, Cantidad, Ticket").Cast<DataRow>().ToList();
            Assert.Equal(new[] { "FIJA", "RETIRADA", "RETIRADA-IVA", "RETIRADA" }, lineas.Select(r => r["Ticket"]));
            Assert.Equal(new object[] { 105.0, -21.0, 50.0 }, lineas.Skip(1).Select(r => r["Importe"]));
            Assert.All(lineas, r => Assert.StartsWith("Salón Ana Desde ", Convert.ToString(r["Titulo"])));
            var detalle = Datos.Filas(informes, "SELECT Descripcion, Importe FROM Detalle_Caja ORDER BY Importe DESC").Cast<DataRow>().ToList();
            Assert.Equal(new object[] { "DEVOLUCION de IVA 21%", 20.0 }, Fila(detalle[0], "Descripcion", "Importe"));
            Assert.Equal(new object[] { "DEVOLUCION de IVA 10%", 4.5 }, Fila(detalle[1], "Descripcion", "Importe"));
        }

        [Fact]
        public void ElListadoDeUnDiaDeTodosLosTurnosSumaLasVentasYDevuelveLaPropina()
        {
            ConexionBD bd = Base.Nueva();
            ConexionBD informes = Datos.Informes();
            Datos.Grabar(bd, "INSERT INTO Tickets ([Forma Pago], Fechaastic, fechapago, Turnocobro, IdCierre, prefijo, idticket, cantidad, Propina, Iva, Cuota) VALUES ('EFECTIVO', ?, ?, '1', 5, '', 3, 30, 3, 0, 0)", Hoy, Hoy);

            Caja(bd, informes).CrearListadoCajaDiariaGeneralFormatoTicket(Hoy, Hoy, false, "", 5, "Salón Ana");

            DataRow fila = Datos.Filas(informes, "SELECT * FROM Listado_Caja WHERE Ticket = 'DEVOLUCION'").Cast<DataRow>().Single();
            Assert.Equal(new object[] { -33.0, 30.0, 3.0 }, Fila(fila, "Importe", "TotalVentas", "Propinas"));
        }

        [Fact]
        public void ElArqueoDetallaDevolucionesYSumaCobrosDeTarjetaRegalo()
        {
            ConexionBD bd = Base.Nueva();
            Datos.Grabar(bd, "INSERT INTO devoluciones (fecha, local, cinterno, nombre, total, iva, saldo) VALUES (?, 1, 9, 'Ticket 9', 30, 5, 10)", Hoy);
            Datos.Grabar(bd, "INSERT INTO devoluciones (fecha, local, cinterno, nombre, total, iva, saldo) VALUES (?, 1, 9, 'Ticket 9b', 12, 2, 0)", Hoy);
            Datos.Grabar(bd, "INSERT INTO cobros (total, nombre, fecha, local, cinterno, tr) VALUES (30, 'Venta 9', ?, 1, 9, 0)", Hoy);
            Datos.Grabar(bd, "INSERT INTO cobros (total, nombre, fecha, local, cinterno, tr) VALUES (20, 'Tarjeta 3', ?, 1, 10, 1)", Hoy);
            Listados_Caja caja = Caja(bd, Datos.Informes());
            Datos.Poner(caja, "fechaDesde", Hoy, "fechaHasta", Hoy.AddDays(1), "impuestoincluido", true);

            Assert.Equal("Devoluciones Ticket 9: -30.00<br>Devoluciones Ticket 9b: -12.00<br>", caja.ObtenerDevoluciones());
            Assert.Equal(42.0, Datos.Leer(caja, "totalDevoluciones"));
            Assert.Equal(new Dictionary<string, double> { { "Venta 9", -30 } }, Datos.Leer(caja, "saldoDocumentos"));
            Assert.Equal(0.0, caja.ObtenerEmisionDeVales());
            Assert.Equal(20.0, caja.ObtenerCobrosTRegalo());
            Assert.Equal(20.0, Datos.Leer(caja, "totalCobros"));
        }

        [Fact]
        public void LaFormaDePagoDeUnAbonoEsLaMasReciente()
        {
            ConexionBD bd = Base.Nueva();
            Datos.Grabar(bd, "INSERT INTO FPAGO (N_ABONO, FPAGO, FECHA) VALUES (4, 'EFECTIVO', ?)", Hoy.AddDays(-1));
            Datos.Grabar(bd, "INSERT INTO FPAGO (N_ABONO, FPAGO, FECHA) VALUES (4, 'TARJETA', ?)", Hoy);
            Listados_Caja caja = Caja(bd, Datos.Informes());
            Assert.Equal(",TARJETA", caja.ObtenerNomFPagoAbono(4));
            Assert.Equal("", caja.ObtenerNomFPagoAbono(-1));
        }

        /// <summary>El listado de vales vacía su tabla y escribe la cabecera.</summary>
        private static (Listados_Caja, ConexionBD) Vales()
        {
            ConexionBD bd = Base.Nueva();
            ConexionBD informes = Datos.Informes();
            Datos.Grabar(informes, "INSERT INTO Listad_EmisionValesDesc (Motivo) VALUES ('anterior')");
            Listados_Caja caja = Caja(bd, informes);
            Datos.Poner(caja, "FInicio", Hoy, "FFin", Hoy, "ObjetEmpGral", "Salón @ Ana", "espacio", "Centro");
            return (caja, informes);
        }

        private static string Motivos(ConexionBD informes)
        {
            return string.Join("|", Datos.Filas(informes, "SELECT Motivo FROM Listad_EmisionValesDesc").Cast<DataRow>().Select(r => r["Motivo"]));
        }

        [Fact]
        public void ElListadoDeValesSinValesEsSoloLaCabecera()
        {
            var (caja, informes) = Vales();
            caja.CrearListadoEmisionValesDescuento();
            string d = Hoy.ToShortDateString();
            Assert.Equal("CabListVenTemporada#Salón & Ana#Centro#" + d + "#" + d + "#", Motivos(informes));
        }

        [Fact]
        public void ElResumenContableAsientaTicketsYFacturasConLosDatosDelCliente()
        {
            ConexionBD bd = Base.Nueva();
            ConexionBD informes = Datos.Informes();
            Datos.Grabar(bd, "INSERT INTO FaTArtHor (FecFra, CodFra, ClienteId) VALUES (?, 1, 5)", Hoy);
            Datos.Grabar(bd, "INSERT INTO FaCrApCe (FecFra, CodFra, ClienteId) VALUES (?, 2, 5)", Hoy);
            Datos.Grabar(bd, "INSERT INTO ClientesVarios (CodCta, CtaVen, TipoIva1, TipoIva3, NIF, NombreFiscal, Nombre, Contacto, Cuenta) VALUES (5, 100, 21, 121, 'B123', 'Peluquería SL', 'Ana', 'Eva', '430005')");
            Listados_Ventas ventas = new Listados_Ventas();
            Datos.Poner(ventas, "bdInformes", informes, "conexionInformes", informes._conexion, "bdVentas", bd,
                "Desde", Hoy, "Hasta", Hoy, "impuestoincluido", true, "Emp_Nombre", "Salón Ana", "espacio", "Centro");

            ventas.CrearInformeResumenContable();

            var asientos = Datos.Filas(informes, "SELECT * FROM Informe ORDER BY RestCom DESC").Cast<DataRow>().ToList();
            Assert.Equal(new[] { "VENTA", "FRA" }, asientos.Select(r => r["RestCom"]));
            Assert.All(asientos, r => Assert.Equal(new object[] { "B123", "Peluquería SL", "B123", "Ana", "Eva", "430005", 100.0, 21.0, 121.0, 100.0 },
                Fila(r, "CodFra", "Nombre", "NIF", "Nombre_Cli", "Contacto", "Cuenta", "ImpEfec", "Tipo_Impuesto", "TipoIva3", "BrutoConDto")));
            string d = Hoy.ToShortDateString();
            Assert.Equal(new object[] { "Salón Ana", "Centro", "Se han listado 2 asientos entre las fechas " + d + " y " + d },
                Fila(Datos.Filas(informes, "SELECT * FROM Empresas")[0], "nombre", "contador", "fiscal"));
        }
    }
}
