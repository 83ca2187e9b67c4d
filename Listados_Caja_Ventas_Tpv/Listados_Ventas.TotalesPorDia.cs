/*
 * Builds a per-day sales totals report in the report database reached through bdInformes and
 * conexionInformes, using figures read through conexionDatos. It runs an opening statement, loads
 * the report table through an OleDb adapter, appends rows from two or three date-range queries and
 * saves them with one Update call. It then reads several single cash amounts and the propinas for
 * the same range, combines them into a total, and writes each amount, the total, a header and
 * optional translated labels as further statements. The class members Desde, Hasta, tiendaSel,
 * List_Completo, migracion and idiomaTrad decide which queries run and what text each statement
 * carries.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using Utilidades;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Listados_Caja_Ventas_Tpv
{
    public partial class Listados_Ventas
    {
        /// <summary>
        /// Doubles every single quote so the value can sit inside a quoted SQL literal, for example
        /// O'Neil becomes O''Neil; null is returned as null, which string concatenation then adds
        /// as empty text.
        /// </summary>
        private static string TextoSql(string valor)
        {
            return valor == null ? null : valor.Replace("'", "''");
        }

        /// <summary>
        /// Statements run in a fixed order: the report table must be filled before rows are added,
        /// Update must follow all row loops, and every amount must be read before the total is
        /// computed and written.
        /// </summary>
        public void CrearListadoVentasTotalesxDia()
        {
            string consulta = "";
            DataTableReader dataTableReader;
            // The five amounts start at zero and change only if their query returns a row, so a
            // query with no row adds nothing to the total.
            double salidas1 = 0.0;
            double salidas2 = 0.0;
            double entradas1 = 0.0;
            double entradas2 = 0.0;
            double salidas3 = 0.0;
            // This statement runs on the report database before the report table is read through
            // the adapter.
            bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(38531));
            DataTable dataTable = new DataTable();
            // The command builder derives an insert command from the adapter's select; passing
            // true makes the generated parameters use column names, and Update later uses this
            // command for the rows added here.
            OleDbDataAdapter oleDbDataAdapter = new OleDbDataAdapter(ClaseEncriptarString.Desencriptar(166), conexionInformes);
            OleDbCommandBuilder oleDbCommandBuilder = new OleDbCommandBuilder(oleDbDataAdapter);
            oleDbDataAdapter.InsertCommand = oleDbCommandBuilder.GetInsertCommand(true);
            // Fill loads the table's schema and existing rows, which NewRow needs so the column
            // names assigned below exist in each new row.
            oleDbDataAdapter.Fill(dataTable);
            // The query text is decrypted fragments joined with Desde and Hasta, each formatted
            // with formatoFechaConsulta.
            consulta = ClaseEncriptarString.Desencriptar(207694)
                + Strings.Format(Desde, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1021)
                + Strings.Format(Hasta, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(7637);
            // The store filter is added only when tiendaSel is not empty; the Visual Basic string
            // compare treats a null tiendaSel like an empty string, so null also skips the filter.
            if (Operators.CompareString(tiendaSel, "", false) != 0)
            {
                consulta = consulta + ClaseEncriptarString.Desencriptar(7640) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
            }
            dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
            // Each reader row becomes one new row in the report table, with three source columns
            // copied into three report columns.
            while (dataTableReader.Read())
            {
                DataRow dataRow = dataTable.NewRow();
                dataRow[ClaseEncriptarString.Desencriptar(5774)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7878)]);
                dataRow[ClaseEncriptarString.Desencriptar(1754)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7899)]);
                dataRow[ClaseEncriptarString.Desencriptar(4360)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(37752)]);
                // When a fourth source column equals 4 under Visual Basic loose comparison, the
                // third report column is set to 0, replacing the value just copied.
                if (Operators.ConditionalCompareObjectEqual(dataTableReader[ClaseEncriptarString.Desencriptar(8083)], 4, false))
                {
                    dataRow[ClaseEncriptarString.Desencriptar(4360)] = 0;
                }
                dataTable.Rows.Add(dataRow);
            }
            // A second query with the same date and store shape adds its rows to the same table
            // through the same column mapping.
            consulta = ClaseEncriptarString.Desencriptar(207958)
                + Strings.Format(Desde, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1021)
                + Strings.Format(Hasta, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(7637);
            if (Operators.CompareString(tiendaSel, "", false) != 0)
            {
                consulta = consulta + ClaseEncriptarString.Desencriptar(7640) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
            }
            dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
            while (dataTableReader.Read())
            {
                DataRow dataRow = dataTable.NewRow();
                dataRow[ClaseEncriptarString.Desencriptar(5774)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7878)]);
                dataRow[ClaseEncriptarString.Desencriptar(1754)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7899)]);
                dataRow[ClaseEncriptarString.Desencriptar(4360)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(37752)]);
                if (Operators.ConditionalCompareObjectEqual(dataTableReader[ClaseEncriptarString.Desencriptar(8083)], 4, false))
                {
                    dataRow[ClaseEncriptarString.Desencriptar(4360)] = 0;
                }
                dataTable.Rows.Add(dataRow);
            }
            // A third query runs only when List_Completo is set; its text always embeds tiendaSel,
            // and the store filter is appended again when tiendaSel is not empty.
            if (List_Completo)
            {
                consulta = ClaseEncriptarString.Desencriptar(208226)
                    + Strings.Format(Desde, formatoFechaConsulta)
                    + ClaseEncriptarString.Desencriptar(1021)
                    + Strings.Format(Hasta, formatoFechaConsulta)
                    + ClaseEncriptarString.Desencriptar(208558)
                    + TextoSql(tiendaSel)
                    + ClaseEncriptarString.Desencriptar(1098);
                if (Operators.CompareString(tiendaSel, "", false) != 0)
                {
                    consulta = consulta + ClaseEncriptarString.Desencriptar(7640) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
                }
                dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
                while (dataTableReader.Read())
                {
                    DataRow dataRow = dataTable.NewRow();
                    dataRow[ClaseEncriptarString.Desencriptar(5774)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7878)]);
                    dataRow[ClaseEncriptarString.Desencriptar(1754)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(7899)]);
                    dataRow[ClaseEncriptarString.Desencriptar(4360)] = RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(37752)]);
                    if (Operators.ConditionalCompareObjectEqual(dataTableReader[ClaseEncriptarString.Desencriptar(8083)], 4, false))
                    {
                        dataRow[ClaseEncriptarString.Desencriptar(4360)] = 0;
                    }
                    dataTable.Rows.Add(dataRow);
                }
            }
            // Update inserts the rows added by the loops; rows loaded by Fill are still unchanged,
            // so they are not sent again.
            oleDbDataAdapter.Update(dataTable);
            // The first cash amount; when a store is selected, its filter embeds tiendaSel twice.
            consulta = ClaseEncriptarString.Desencriptar(61315)
                + Strings.Format(Desde, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1021)
                + Strings.Format(Hasta, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(61709);
            if (Operators.CompareString(tiendaSel, "", false) != 0)
            {
                consulta = consulta + ClaseEncriptarString.Desencriptar(40327) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(16924) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
            }
            dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
            // Only the first row is read; a DBNull value is taken as 0 before conversion to
            // double.
            if (dataTableReader.Read())
            {
                salidas1 = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(61776)])), 0, RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(61776)])));
            }
            // The second amount is read the same way as the first, with its own filter fragment.
            consulta = ClaseEncriptarString.Desencriptar(72104)
                + Strings.Format(Desde, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1021)
                + Strings.Format(Hasta, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(7637);
            if (Operators.CompareString(tiendaSel, "", false) != 0)
            {
                consulta = consulta + ClaseEncriptarString.Desencriptar(72229) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
            }
            dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
            if (dataTableReader.Read())
            {
                salidas2 = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])), 0, RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])));
            }
            // The third amount becomes entradas1, which is added to the total rather than
            // subtracted.
            consulta = ClaseEncriptarString.Desencriptar(94675)
                + Strings.Format(Desde, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1021)
                + Strings.Format(Hasta, formatoFechaConsulta)
                + ClaseEncriptarString.Desencriptar(1036);
            if (Operators.CompareString(tiendaSel, "", false) != 0)
            {
                consulta = consulta + ClaseEncriptarString.Desencriptar(94815) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
            }
            dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
            if (dataTableReader.Read())
            {
                entradas1 = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])), 0, RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])));
            }
            // DateTime.Compare includes the time of day, so salidas3 and entradas2 are queried
            // only when Desde and Hasta are exactly equal; for any longer range both stay 0.
            if (DateTime.Compare(Desde, Hasta) == 0)
            {
                consulta = ClaseEncriptarString.Desencriptar(62699)
                    + Strings.Format(Desde, formatoFechaConsulta)
                    + ClaseEncriptarString.Desencriptar(7637);
                if (Operators.CompareString(tiendaSel, "", false) != 0)
                {
                    consulta = consulta + ClaseEncriptarString.Desencriptar(62826) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
                }
                dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
                // Like the amounts above, a DBNull value here counts as 0.
                if (dataTableReader.Read())
                {
                    salidas3 = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])), 0, RuntimeHelpers.GetObjectValue(dataTableReader[ClaseEncriptarString.Desencriptar(62499)])));
                }
                consulta = ClaseEncriptarString.Desencriptar(198035)
                    + Strings.Format(Desde, formatoFechaConsulta)
                    + ClaseEncriptarString.Desencriptar(7637);
                if (Operators.CompareString(tiendaSel, "", false) != 0)
                {
                    consulta = consulta + ClaseEncriptarString.Desencriptar(5648) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098);
                }
                dataTableReader = conexionDatos.ConsultaBD_DataTableReader(consulta);
                if (dataTableReader.Read())
                {
                    // This value is converted directly, without the DBNull test used for the other
                    // amounts.
                    entradas2 = Conversions.ToDouble(dataTableReader[ClaseEncriptarString.Desencriptar(5958)]);
                }
            }
            double propinas = 0.0;
            // Propinas for the same range and store come from ClaseFunciones.PropinasPeriodo,
            // which is passed -1 converted to a string as its fourth argument.
            propinas = ClaseFunciones.PropinasPeriodo(conexionDatos, Desde, Hasta, Conversions.ToString(-1), tiendaSel);
            bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(198120));
            // Example: salidas1 10, salidas2 5, entradas1 100, entradas2 20, salidas3 3 and
            // propinas 2 give -10 - 5 + 100 + 20 - 3 - 2 = 100.
            double total = -salidas1 - salidas2 + entradas1 + entradas2 - salidas3 - propinas;
            // Each amount is written only when it is above zero, so zero or negative amounts leave
            // no detail statement but still count in the total. Before insertion, the number is
            // converted to text with the current culture and every match of one fixed fragment is
            // replaced with another.
            if (propinas > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63149)
                    + Strings.Replace(Conversions.ToString(propinas), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(63254));
            }
            if (salidas1 > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63149)
                    + Strings.Replace(Conversions.ToString(salidas1), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(63372));
            }
            if (salidas2 > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63149)
                    + Strings.Replace(Conversions.ToString(salidas2), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(63419));
            }
            // entradas1 and entradas2 use a different leading fragment than the subtracted
            // amounts.
            if (entradas1 > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63458)
                    + Strings.Replace(Conversions.ToString(entradas1), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(63561));
            }
            if (entradas2 > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63458)
                    + Strings.Replace(Conversions.ToString(entradas2), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(63626));
            }
            if (salidas3 > 0.0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63149)
                    + Strings.Replace(Conversions.ToString(salidas3), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary)
                    + ClaseEncriptarString.Desencriptar(208605));
            }
            // The total is always written, even when it is zero or negative, using the same text
            // replacement as the amounts.
            bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(63755)
                + Strings.Replace(Conversions.ToString(total), ClaseEncriptarString.Desencriptar(21792), ClaseEncriptarString.Desencriptar(4528), 1, -1, CompareMethod.Binary));
            // The header statement joins the escaped Emp_Nombre, the espacio member, and both
            // dates in the current culture's short date format.
            bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(1970)
                + TextoSql(Emp_Nombre)
                + ClaseEncriptarString.Desencriptar(2031)
                + espacio
                + ClaseEncriptarString.Desencriptar(22248)
                + Desde.ToShortDateString()
                + ClaseEncriptarString.Desencriptar(22313)
                + Hasta.ToShortDateString()
                + ClaseEncriptarString.Desencriptar(7637));
            // When migracion is set, one more statement carries the escaped store value.
            if (migracion)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(2282) + TextoSql(tiendaSel) + ClaseEncriptarString.Desencriptar(1098));
            }
            // Label statements run only when idiomaTrad differs from a fixed value; each one
            // embeds text returned by ClaseFunciones.Traducir, which is looked up through
            // conexionDatos.
            if (Operators.CompareString(idiomaTrad, ClaseEncriptarString.Desencriptar(31787), false) != 0)
            {
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(31808)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(31867))
                    + ClaseEncriptarString.Desencriptar(1098));
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(31878)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(208634))
                    + ClaseEncriptarString.Desencriptar(1098));
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(32220)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(32279))
                    + ClaseEncriptarString.Desencriptar(1098));
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(32370)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(32429))
                    + ClaseEncriptarString.Desencriptar(1098));
                // The date labels join a translated word, a fixed fragment and Desde or Hasta in
                // short date format.
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(126380)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(24761))
                    + ClaseEncriptarString.Desencriptar(4295)
                    + Desde.ToShortDateString()
                    + ClaseEncriptarString.Desencriptar(1098));
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(126439)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(33530))
                    + ClaseEncriptarString.Desencriptar(4295)
                    + Hasta.ToShortDateString()
                    + ClaseEncriptarString.Desencriptar(1098));
                bdInformes.GrabacionBD(ClaseEncriptarString.Desencriptar(32702)
                    + ClaseFunciones.Traducir(conexionDatos, ClaseEncriptarString.Desencriptar(208655))
                    + ClaseEncriptarString.Desencriptar(1098));
            }
        }
    }
}
