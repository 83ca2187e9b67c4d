using System;
using System.Collections.Generic;
using System.Data.OleDb;
using System.Drawing;
using Microsoft.VisualBasic;

namespace Listados_Caja_Ventas_Tpv
{
    /// <summary>
    /// The state of the cash listings and the constructor that the cash count (010) calls. The
    /// four files of this class come from different versions and name the same data differently:
    /// the connection that the listing tables are written to (Informes) is ConBD, conexionListados,
    /// CajaPermanente or ObjetBDConMas/conexionOleDb/conexionppal; the one the sales are read from
    /// is ConBDEmp, conexionConsulta, BDConsultas or conexionDatos. The constructor sets each name.
    /// </summary>
    public partial class Listados_Caja
    {
        // Access date literals (#…#) take the month first.
        private const string FormatoFechaAccess = "MM/dd/yyyy";

        // Listados_Caja.cs
        private ConexionBD ConBD;
        private ConexionBD ConBDEmp;
        private OleDbConnection ObjetBDConMas;
        private DateTime FInicio;
        private DateTime FFin;
        private string FormatFecha = FormatoFechaAccess;
        private string ObjetEmpGral = "";
        private bool vsnVis;

        // Listados_Caja.CajaPorEmpleados.cs
        private ConexionBD conexionListados;
        private ConexionBD conexionConsulta;
        private OleDbConnection conexionOleDb;
        private DateTime fechaInicio;
        private DateTime fechaFin;
        private string formatoFecha = FormatoFechaAccess;
        private int numeroCaja = -1;
        private string empleado = "";
        private string tituloListado = "";
        private bool FacturasPeruChile;
        private bool incluirCobros;
        private string nombreCliente = "";
        private string tipoCierre = "";

        // Listados_Caja.FormatoTicket.cs
        private ConexionBD CajaPermanente;
        private ConexionBD BDConsultas;
        private OleDbConnection conexionppal;
        private DateTime Fechaini;
        private DateTime FechaFin;
        private string FormatoFecha = FormatoFechaAccess;
        private int Turno = -1;
        private long IdCierreCaja = -1;
        private string PrefijoCaja = "";
        private string Usuario = "";
        // The table that receives the listing's title and totals: the listing itself.
        private string c_Listin = "Listado_Caja";
        private bool ChkVarios;
        private string Idioma = "";

        // Listados_Caja.Arqueo.cs: start and end dates, date format, store (-1 all), document (-1 all),
        // company filter, connection, currency of the lines, refunds total, collections total and
        // the balance of each document.
        private DateTime fechaDesde;
        private DateTime fechaHasta;
        private string formatoFechaConsulta = "yyyy-MM-dd";
        private int codTienda = -1;
        private int codDocumento = -1;
        private string filtroEmpresa = "";
        private ConexionBD conexionDatos;
        private string moneda = "";
        private double totalDevoluciones;
        private double totalCobros;
        private Dictionary<string, double> saldoDocumentos = new Dictionary<string, double>();

        // Shared by the versions.
        private bool impuestoincluido;
        private string espacio = "";

        /// <summary>
        /// The listings of the program's data (conexion), written into the listing tables of
        /// the reports' data file (conexionInformes). Nothing is shown or exported here, so the
        /// window's place and size, colours, sizing, data file name and export flag are not kept.
        /// </summary>
        public Listados_Caja(OleDbConnection conexion, OleDbConnection conexionInformes, Point posicion, Size tamano, Colorear coloreado, Redimensionar redimensionador, string idioma, string nombreBaseDatos, bool exportarDatos)
        {
            ConexionBD datos = new ConexionBD(conexion);
            ConexionBD informes = new ConexionBD(conexionInformes);
            ConBD = conexionListados = CajaPermanente = informes;
            ObjetBDConMas = conexionOleDb = conexionppal = conexionInformes;
            ConBDEmp = conexionConsulta = BDConsultas = conexionDatos = datos;
            Idioma = idioma;
        }

        /// <summary>
        /// The receipt-format daily cash listing of the till closing codApunte, between the days
        /// of desde and hasta, titled with the company's name.
        /// </summary>
        public void CrearListadoCajaDiariaGeneralFormatoTicket(DateTime desde, DateTime hasta, bool impuestoIncluido, string dirExportacion, long codApunte, string empresa)
        {
            Fechaini = desde.Date;
            FechaFin = hasta.Date;
            impuestoincluido = impuestoIncluido;
            IdCierreCaja = codApunte;
            espacio = empresa;
            CrearListadoCajaDiariaGeneralFormatoTicket();
        }

        /// <summary>One line of the cash count: concept, name (left out when sinNombre) and amount in the currency.</summary>
        private string TextoDetalle(string nombre, string concepto, double importe, string moneda, bool sinNombre)
        {
            return concepto + (sinNombre ? "" : " " + nombre) + ": " + Strings.FormatNumber(importe, 2) + (moneda == "" ? "" : " " + moneda);
        }
    }
}
