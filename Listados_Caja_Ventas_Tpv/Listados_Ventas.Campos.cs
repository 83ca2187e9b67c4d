using System;
using System.Data.OleDb;

namespace Listados_Caja_Ventas_Tpv
{
    /// <summary>
    /// The state of the sales listings: the reports' data file (bdInformes, conexionInformes),
    /// the sales data (bdVentas, conexionDatos), the period, the store and the header texts.
    /// </summary>
    public partial class Listados_Ventas
    {
        private ConexionBD bdInformes;
        private OleDbConnection conexionInformes;
        private ConexionBD bdVentas;
        private ConexionBD conexionDatos;
        private DateTime Desde;
        private DateTime Hasta;
        // Access date literals (#…#) take the month first.
        private string formatoFecha = "MM/dd/yyyy";
        private string formatoFechaConsulta = "MM/dd/yyyy";
        private string tiendaSel = "";
        private bool List_Completo;
        private bool migracion;
        private string idiomaTrad = "";
        private string Emp_Nombre = "";
        private string espacio = "";
        private bool impuestoincluido;
        private bool FacturasPeruChile;
    }
}
