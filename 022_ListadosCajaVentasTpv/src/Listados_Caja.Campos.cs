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
    /// is ConBDEmp, conexionConsulta, BDConsultas or c2d6e5da…. The constructor sets each name.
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

        // Listados_Caja.2.cs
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

        // Listados_Caja.3.cs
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

        // Listados_Caja.4.cs: start and end dates, date format, store (-1 all), document (-1 all),
        // company filter, connection, currency of the lines, refunds total, collections total and
        // the balance of each document.
        private DateTime c6adbb3bd3dd44093c167f05a818ddbaa;
        private DateTime cfe3742387d4d158cc383b00a5d2ce8db;
        private string cdbf850e1aeafe8536fbc760d99945b4d = "yyyy-MM-dd";
        private int cbc4b14f7b4acceee9855c173596df533 = -1;
        private int cb21fd3a952639b29dbc63dae2c1cd709 = -1;
        private string c8d1ede3f7ae256bcf4f48d643fbae84f = "";
        private ConexionBD c2d6e5dabdf7328c5b29a691c69f75f72;
        private string c41c60928262f1950709ab02df6106031 = "";
        private double cf13e914241d0257c2c28592686941c47;
        private double c078889b4075bdb91c6df7e9f8aa1628e;
        private Dictionary<string, double> ca9aedda5e47ba9f18428e2ffd3cf002b = new Dictionary<string, double>();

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
            ConBDEmp = conexionConsulta = BDConsultas = c2d6e5dabdf7328c5b29a691c69f75f72 = datos;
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
