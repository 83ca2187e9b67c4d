/*
 * Builds the sales-by-employee report in the report database. It first deletes any earlier
 * VENTASXEMPLEADOS header rows. It then fills data either for every employee or for one selected
 * employee, picking the totalised or detailed variant from the totalizado field. Each variant runs
 * an individual pass followed by a shared-sales pass. Last, it writes the report header row and,
 * depending on flags, extra parameter rows. Text values are placed into concatenated SQL after
 * passing through the quote-doubling helper.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using Utilidades;

namespace Listados_Caja_Ventas_Tpv
{
    public partial class Listados_Ventas
    {
        /// <summary>
        /// Doubles every single quote so the text can sit inside a SQL string literal, e.g. O'Neil
        /// becomes O''Neil; a null input is returned as null.
        /// </summary>
        private static String EscaparComillas(String texto)
        {
            return texto == null ? null : texto.Replace("'", "''");
        }

        public void CrearListadoVentasxEmpleados()
        {
            
            // Clearing the header rows first means the insert further down leaves this report with
            // one fresh header instead of adding to old ones.
            int filasBorradas = bdInformes.GrabacionBD("delete from Listados where NOMBRE='VENTASXEMPLEADOS'");

            // A code of -1 selects all employees: each Empleados row gets its own individual pass,
            // and the shared pass then runs once with -1L.
            if (this.codEmpleado == -1)
            {
                // Each employee's id and name come straight from the reader row; the totalizado
                // flag is checked again for every row, though it does not change inside the loop.
                System.Data.DataTableReader tabla = this.conexionDatos.ConsultaBD_DataTableReader("Select Emp_Id, Emp_Nombre from Empleados");
                while (tabla.Read()) { if (this.totalizado) { this.CrearListadoVentasxEmpleadoIndividualTotalizado(this.Desde, this.Hasta, this.List_Completo, this.tiendaSel, Convert.ToInt64(tabla["emp_Id"]), Convert.ToString(tabla["Emp_Nombre"])); } else { this.CrearListadoVentasxEmpleadoIndividualDetallado(this.Desde, this.Hasta, this.List_Completo, this.tiendaSel, Convert.ToInt64(tabla["emp_Id"]), Convert.ToString(tabla["Emp_Nombre"])); } };

                // The shared pass runs after the loop has finished, so it is called once for the
                // whole set rather than once per employee.
                if (this.totalizado) { this.CrearListadoVentasxEmpleadoIndividualTotalizado_Compartidas(-1L); } else { this.CrearListadoHistoricoXEmpleadosDetallado_Compartidas(-1L); }

            }
            else
            {
                // For a single employee, the individual pass and the shared pass both receive the
                // same codEmpleado, in that order.
                if (this.totalizado) { this.CrearListadoVentasxEmpleadoIndividualTotalizado(this.Desde, this.Hasta, this.List_Completo, this.tiendaSel, this.codEmpleado, this.nombreEmpleado); this.CrearListadoVentasxEmpleadoIndividualTotalizado_Compartidas(this.codEmpleado); } else { this.CrearListadoVentasxEmpleadoIndividualDetallado(this.Desde, this.Hasta, this.List_Completo, this.tiendaSel, this.codEmpleado, this.nombreEmpleado); this.CrearListadoHistoricoXEmpleadosDetallado_Compartidas(this.codEmpleado); }
            }

            // The description joins Emp_Nombre, espacio and both dates in the current culture's
            // short date format, e.g. "Ana,X Dsde:01/02/2024 Hasta:28/02/2024".
            int filasListado = this.bdInformes.GrabacionBD("Insert into Listados (NOMBRE,DESCRIPCION)  Values('VENTASXEMPLEADOS','" + EscaparComillas(this.Emp_Nombre) + "," + EscaparComillas(this.espacio) + " Dsde:" + this.Desde.ToShortDateString() + " Hasta:" + this.Hasta.ToShortDateString() + "')");

            // tiendaSel is concatenated without quotes, so it is written as a bare value rather
            // than a string literal.
            if (this.migracion) { int filasTienda = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('conTienda', " + tiendaSel + ")"); }

            // "_NONE" means no translation is set; otherwise each heading and column caption is
            // stored as a name/value parameter.
            if (this.idiomaTrad != "_NONE")
            {
                // Every caption is read by its translation key and has its quotes doubled before
                // it is embedded in the insert.
                int filasTituloElementos = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloElementos', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_Empleados_Por_Fechas")) + "')");
                // The period titles append a colon and the matching Desde or Hasta date after the
                // translated word.
                int filasTituloPeriodo = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloPeriodo', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_Periodo")) + ": " + this.Desde.ToShortDateString() + "')");
                int filasTituloPeriodoHasta = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloPeriodoHasta', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_A311518764")) + ": " + this.Hasta.ToShortDateString() + "')");
                int filasTituloEmp = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloEmp', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_BB91FABB8587")) + "')");
                bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloCodCli', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_EmpleadosCaja2067751320")) + "')");
                int filasTituloNomCli = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloNomCli', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_D841E4E92267")) + "')");
                int filasTituloCaja = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloCaja', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_A_Caja1333867870")) + "')");
                int filasTituloTienda = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('tituloTienda', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_E515A8529510")) + "')");
                // Names beginning with "campo" hold column captions, while names beginning with
                // "titulo" hold heading captions.
                bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoGnt', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_AAD6123941622")) + "')");
                int filasCampoPvp = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoPvp', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_3163A015404")) + "')");
                int filasCampoTotal = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoTotal', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_Total559325309")) + "')");
                bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoUdsVentas', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_UdsVenta276612742")) + "')");
                int filasCampoPvpTotalVenta = bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoPvpTotalVenta', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_E48FF8326847")) + "')");
                bdInformes.GrabacionBD("insert into Listados_Comunes_Parametros(nombre, valor)  Values('campoPvpTotalDevolucion', '" + EscaparComillas(Traducir.LeerTraduccion(this.conexionDatos, "Traducciones_Bdd_Cajas_TPV_C964BA026670")) + "')");

            }
        }
    }
}
