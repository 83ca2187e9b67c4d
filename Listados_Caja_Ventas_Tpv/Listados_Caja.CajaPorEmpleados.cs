/*
 * Builds the listing table by running a long series of aggregate queries and folding their results
 * into one table's rows, then saves those rows and writes summary statements through a second
 * connection. One method drives all of it. It loads the target table through an OleDb adapter and
 * runs each query through conexionConsulta. For every result row it either adds to or subtracts
 * from the row found by its key, or appends a new row. Each query is joined from Cadenas
 * fragments, the two dates, an optional numeroCaja clause and an optional empleado clause.
 * Separate scalar totals are combined into saldoFinal, and instance fields such as incluirCobros,
 * impuestoincluido, nombreCliente and tipoCierre decide which steps run.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Listados_Caja_Ventas_Tpv
{

    public partial class Listados_Caja
    {

        /// <summary>
        /// The work runs in a fixed order. Two opening statements come first, then the table load
        /// and four groups of row-building queries, each writing its own amount column. After that
        /// come the scalar totals, one Update that stores the built rows, and finally the summary
        /// and configuration statements. It returns nothing: everything goes to the database, with
        /// writes through conexionListados and reads through conexionConsulta. Rows built here are
        /// stored only when execution reaches the Update call, and the statements sent through
        /// GrabacionBD before that point have already been issued.
        /// </summary>
        public void CrearListadoCajaDiariaGeneralxEmpleados()
        {
            // Scalar totals filled from single-row queries further down. Each starts at 0, so a
            // query that returns no row, or a block skipped by its flag or date condition, adds
            // nothing to saldoFinal.
            double Ticket_Nivel2_SalidaCaja = 0;
            double Ticket_Nivel_SalidaCaja = 0;
            double Ticket_CrearClientes_Conta = 0;
            double Ticket_Devoluciones_VACIO = 0;
            double Ticket_PagosparciaelCliente = 0;
            double Ticket_PagosparcialesEmpresa = 0;
            // These two are filled by Funciones helpers rather than by queries in this method, and
            // saldoFinal subtracts both of them.
            double Ticket_FacturasRapidas = 0;
            double Ticket_SaldoClientes = 0;
            // Doubles every single quote so the text can sit inside a quoted SQL literal: ab'c
            // becomes ab''c. A null empleado becomes an empty string here, but the filter blocks
            // test empleado itself, so a null or empty value adds no employee clause anywhere.
            string empleadoSql = (empleado ?? "").Replace("'", "''");
            // These two statements go to conexionListados before the adapter fills tabla, so
            // whatever they change is already in effect when the table is loaded.
            conexionListados.GrabacionBD(Cadenas.Leer(38531));
            conexionListados.GrabacionBD(Cadenas.Leer(38572));
            DataTable tabla = new DataTable();
            // The adapter reads through conexionOleDb with a select text from Cadenas. The command
            // builder derives the insert statement from that select's columns, so the column names
            // used in the row assignments below must exist in that select.
            OleDbDataAdapter adaptador = new OleDbDataAdapter(Cadenas.Leer(166), conexionOleDb);
            OleDbCommandBuilder constructor = new OleDbCommandBuilder(adaptador);
            // Only the insert command is set here. A row created with NewRow and Rows.Add stays in
            // the Added state even when later blocks change its amounts, so Update inserts it with
            // its final values.
            adaptador.InsertCommand = constructor.GetInsertCommand(true);
            // Fill loads whatever rows the select returns. The tabla.Select lookups below search
            // these rows as well as the ones this method adds.
            adaptador.Fill(tabla);

            // The query is fragment + fechaInicio + fragment + fechaFin + fragment, followed by a
            // clause that appears only when numeroCaja > -1. With numeroCaja = 4 it inserts
            // Cadenas.Leer(7713) + "4" + Cadenas.Leer(1098). With numeroCaja = -1 it inserts
            // nothing, so any value at or below -1 means no restriction. Both dates are formatted
            // as text with formatoFecha, not passed as parameters.
            string sql = Cadenas.Leer(38619) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(39365) + (numeroCaja > -1 ? Cadenas.Leer(7713) + numeroCaja + Cadenas.Leer(1098) : "");
            // When impuestoincluido is false, the whole text is rebuilt with a different leading
            // fragment. The dates, the tail fragment and the numeroCaja clause stay the same, so
            // the two forms differ only in their opening part.
            if (!impuestoincluido)
                sql = Cadenas.Leer(39517) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(39365) + (numeroCaja > -1 ? Cadenas.Leer(7713) + numeroCaja + Cadenas.Leer(1098) : "");
            // The escaped name is spliced in three times between fixed fragments. Because
            // everything is plain concatenation, this clause lands after the numeroCaja clause and
            // before the closing fragment added next; reordering these steps changes the SQL text.
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            // The closing fragment is appended last, whether or not the employee clause was added.
            sql += Cadenas.Leer(40488);
            // lector is reassigned for each later query, and every loop reads its whole result
            // before the next assignment replaces it.
            DataTableReader lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            // First source: every result row becomes a new table row with no lookup. These rows
            // seed the table that the later blocks merge into.
            while (lector.Read())
            {
                DataRow fila = tabla.NewRow();
                // Every row this method creates gets tituloListado, espacio and both dates, so
                // each row carries these header values alongside its figures.
                fila[Cadenas.Leer(40640)] = tituloListado;
                fila[Cadenas.Leer(40655)] = espacio;
                fila[Cadenas.Leer(1944)] = fechaInicio;
                fila[Cadenas.Leer(1957)] = fechaFin;
                // Column 1912 holds the reader's key value. Later blocks locate rows by building a
                // Select filter from a key in the same way, so the stored value and the searched
                // text must format alike.
                fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                // A key equal to -1 gets the fixed label Cadenas.Leer(40708) instead of the
                // reader's name column. ConditionalCompareObjectEqual compares the boxed value
                // numerically, so -1 held as an integer or as a double both match.
                if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                    fila[Cadenas.Leer(40693)] = Cadenas.Leer(40708);
                else
                    fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                // The amount from reader column 37752 goes as-is into column 5894. The blocks that
                // later add to or subtract from that column start from this value.
                fila[Cadenas.Leer(5894)] = lector[Cadenas.Leer(37752)];
                tabla.Rows.Add(fila);
            }

            // Second source for column 5894, with its own fragments and numeroCaja clause but the
            // same impuestoincluido switch and employee clause shape. Like the first source, it
            // appends rows without a lookup, so a key returned by both queries ends up in two
            // rows.
            sql = Cadenas.Leer(40763) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(41541) + (numeroCaja > -1 ? Cadenas.Leer(11703) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(41701) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(41541) + (numeroCaja > -1 ? Cadenas.Leer(11703) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(42711);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                // Each result row again becomes a fresh row carrying the same header columns as
                // the first source.
                DataRow fila = tabla.NewRow();
                fila[Cadenas.Leer(40640)] = tituloListado;
                fila[Cadenas.Leer(40655)] = espacio;
                fila[Cadenas.Leer(1944)] = fechaInicio;
                fila[Cadenas.Leer(1957)] = fechaFin;
                fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                // For the -1 key, the label depends on FacturasPeruChile. Interaction.IIf
                // evaluates both Cadenas lookups before choosing, unlike the ?: operator.
                if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                    fila[Cadenas.Leer(40693)] = Interaction.IIf(FacturasPeruChile, Cadenas.Leer(42867), Cadenas.Leer(42920));
                else
                    fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                fila[Cadenas.Leer(5894)] = lector[Cadenas.Leer(37752)];
                tabla.Rows.Add(fila);
            }

            // This source has a single form with no impuestoincluido variant, so the flag does not
            // change it. Its results reduce column 5894 instead of adding to it.
            sql = Cadenas.Leer(42973) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(43657) + (numeroCaja > -1 ? Cadenas.Leer(18193) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(18254) + empleadoSql + Cadenas.Leer(43867) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(43942);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                // The filter is Cadenas.Leer(44090) + key + Cadenas.Leer(1098). A merge needs
                // exactly one matching row; no match, or several (for instance a key seeded by
                // both first sources), creates a new row instead.
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    // A row holding 120 and a result of 30 ends at 90. SubtractObject is
                    // late-bound, so it works on whichever numeric types the column and the reader
                    // deliver.
                    fila[Cadenas.Leer(5894)] = Operators.SubtractObject(fila[Cadenas.Leer(5894)], lector[Cadenas.Leer(37752)]);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    // With no row to reduce, the amount is stored negated: a result of 30 becomes
                    // -30, the value subtracting from zero would give.
                    fila[Cadenas.Leer(5894)] = Operators.NegateObject(lector[Cadenas.Leer(37752)]);
                    tabla.Rows.Add(fila);
                }
            }

            // Runs only when incluirCobros is true. Its results raise column 5894 through a
            // lookup, so an existing key is increased rather than duplicated, and it has no
            // impuestoincluido variant.
            if (incluirCobros)
            {
                sql = Cadenas.Leer(44156) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(45254) + (numeroCaja > -1 ? Cadenas.Leer(14755) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
                sql += Cadenas.Leer(45563);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                while (lector.Read())
                {
                    DataRow fila;
                    DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                    if (filas.Count() == 1)
                    {
                        fila = filas[0];
                        // A row holding 90 plus a result of 15 ends at 105.
                        fila[Cadenas.Leer(5894)] = Operators.AddObject(fila[Cadenas.Leer(5894)], lector[Cadenas.Leer(37752)]);
                    }
                    else
                    {
                        // An unmatched key here stores its amount positive, because this source
                        // adds to the total rather than reducing it.
                        fila = tabla.NewRow();
                        fila[Cadenas.Leer(40640)] = tituloListado;
                        fila[Cadenas.Leer(40655)] = espacio;
                        fila[Cadenas.Leer(1944)] = fechaInicio;
                        fila[Cadenas.Leer(1957)] = fechaFin;
                        fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                        if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                            fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                        else
                            fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                        fila[Cadenas.Leer(5894)] = lector[Cadenas.Leer(37752)];
                        tabla.Rows.Add(fila);
                    }
                }
            }

            // Second column group: amounts go to column 4360, and column 1754 receives the value
            // Cadenas.Leer(47740). Rows seeded by the earlier sources have no value in 4360 yet,
            // so every merge in this group counts an empty cell as 0.
            sql = Cadenas.Leer(45739) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(46453) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(46962) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(46453) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(40488);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    // IIf swaps DBNull for 0 before adding, so a row with nothing in 4360 takes
                    // the result directly: 0 + 25 stores 25. The column 1754 value is rewritten on
                    // every merge.
                    fila[Cadenas.Leer(4360)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4360)]), 0, fila[Cadenas.Leer(4360)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    // New rows from this group leave column 5894 unset and carry only the 4360
                    // amount and the column 1754 value.
                    fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    tabla.Rows.Add(fila);
                }
            }

            // Rows of this query are not keyed by the reader's key column. No closing fragment
            // follows the employee clause, which here uses the escaped name only twice.
            sql = Cadenas.Leer(47759) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(48327) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(48701) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(48327) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(40483);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                string nombre = "";
                // ObtenerIdentificador returns the key and fills nombre through ref. nombre starts
                // empty, so a new row gets an empty name if the helper leaves it unchanged. The
                // reader values are converted with ToLong, ToLong and ToString first, and a DBNull
                // in either numeric column makes the conversion throw.
                string identificador = Funciones.ObtenerIdentificador(conexionConsulta, Conversions.ToLong(lector[Cadenas.Leer(18604)]), Conversions.ToLong(lector[Cadenas.Leer(15234)]), Conversions.ToString(lector[Cadenas.Leer(15247)]), ref nombre);
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + identificador + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    double importe = 0;
                    // This explicit DBNull check has the same effect as the IIf form used
                    // elsewhere: an empty cell counts as 0. The amount added comes from reader
                    // column 8138, not 37752.
                    if (!Information.IsDBNull(fila[Cadenas.Leer(4360)]))
                        importe = Conversions.ToDouble(fila[Cadenas.Leer(4360)]);
                    fila[Cadenas.Leer(4360)] = Operators.AddObject(importe, lector[Cadenas.Leer(8138)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = identificador;
                    // Identifier-keyed rows take their name from nombre, so there is no -1 label
                    // branch on this path.
                    fila[Cadenas.Leer(40693)] = nombre;
                    fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(8138)];
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    tabla.Rows.Add(fila);
                }
            }

            // Another source feeding column 4360, using the numeroCaja clause Cadenas.Leer(50557).
            // Merges and new rows follow the same DBNull-as-zero and column 1754 pattern as the
            // first 4360 source.
            sql = Cadenas.Leer(49343) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(50089) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(50626) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(50089) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(42711);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(4360)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4360)]), 0, fila[Cadenas.Leer(4360)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    tabla.Rows.Add(fila);
                }
            }

            // Identifier-keyed counterpart of the previous source. The key and name come from
            // ObtenerIdentificador, the amount comes from column 8138, and the employee clause
            // ends without a closing fragment.
            sql = Cadenas.Leer(51440) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(52044) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(52438) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(52044) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(40483);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                string nombre = "";
                string identificador = Funciones.ObtenerIdentificador(conexionConsulta, Conversions.ToLong(lector[Cadenas.Leer(18604)]), Conversions.ToLong(lector[Cadenas.Leer(15234)]), Conversions.ToString(lector[Cadenas.Leer(15247)]), ref nombre);
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + identificador + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    // Starts from 0 and takes the stored value only when the cell is not DBNull; a
                    // stored 12 plus a result of 8 writes 20.
                    double importe = 0;
                    if (!Information.IsDBNull(fila[Cadenas.Leer(4360)]))
                        importe = Conversions.ToDouble(fila[Cadenas.Leer(4360)]);
                    fila[Cadenas.Leer(4360)] = Operators.AddObject(importe, lector[Cadenas.Leer(8138)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = identificador;
                    fila[Cadenas.Leer(40693)] = nombre;
                    fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(8138)];
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    tabla.Rows.Add(fila);
                }
            }

            // Reduces column 4360. An existing row loses the amount, with an empty cell counted as
            // 0, so 0 - 40 stores -40. An unmatched key gets a new row holding the negated amount.
            sql = Cadenas.Leer(53120) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(53800) + (numeroCaja > -1 ? Cadenas.Leer(18193) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(18254) + empleadoSql + Cadenas.Leer(43867) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(43942);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(4360)] = Operators.SubtractObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4360)]), 0, fila[Cadenas.Leer(4360)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    // The amount is negated for a new row, so a result of 40 is stored as -40,
                    // consistent with the subtraction in the merge branch.
                    fila[Cadenas.Leer(4360)] = Operators.NegateObject(lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    tabla.Rows.Add(fila);
                }
            }

            // With incluirCobros, two more sources feed column 4360: one keyed by the reader's key
            // column and one keyed through ObtenerIdentificador.
            if (incluirCobros)
            {
                sql = Cadenas.Leer(44156) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(54142) + (numeroCaja > -1 ? Cadenas.Leer(14755) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
                sql += Cadenas.Leer(45563);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                while (lector.Read())
                {
                    DataRow fila;
                    DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                    if (filas.Count() == 1)
                    {
                        fila = filas[0];
                        fila[Cadenas.Leer(4360)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4360)]), 0, fila[Cadenas.Leer(4360)]), lector[Cadenas.Leer(37752)]);
                        fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    }
                    else
                    {
                        fila = tabla.NewRow();
                        fila[Cadenas.Leer(40640)] = tituloListado;
                        fila[Cadenas.Leer(40655)] = espacio;
                        fila[Cadenas.Leer(1944)] = fechaInicio;
                        fila[Cadenas.Leer(1957)] = fechaFin;
                        fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                        if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                            fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                        else
                            fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                        fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(37752)];
                        fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                        tabla.Rows.Add(fila);
                    }
                }

                // The numeroCaja clause here is Cadenas.Leer(55912). The employee clause uses the
                // escaped name twice with no closing fragment, as the other identifier-keyed
                // queries do.
                sql = Cadenas.Leer(54634) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(55418) + (numeroCaja > -1 ? Cadenas.Leer(55912) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(40483);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                while (lector.Read())
                {
                    string nombre = "";
                    // The identifier and name are resolved per result row through conexionConsulta
                    // while lector is still being read.
                    string identificador = Funciones.ObtenerIdentificador(conexionConsulta, Conversions.ToLong(lector[Cadenas.Leer(18604)]), Conversions.ToLong(lector[Cadenas.Leer(15234)]), Conversions.ToString(lector[Cadenas.Leer(15247)]), ref nombre);
                    DataRow fila;
                    DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + identificador + Cadenas.Leer(1098));
                    if (filas.Count() == 1)
                    {
                        fila = filas[0];
                        fila[Cadenas.Leer(4360)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4360)]), 0, fila[Cadenas.Leer(4360)]), lector[Cadenas.Leer(37752)]);
                        fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                    }
                    else
                    {
                        fila = tabla.NewRow();
                        fila[Cadenas.Leer(40640)] = tituloListado;
                        fila[Cadenas.Leer(40655)] = espacio;
                        fila[Cadenas.Leer(1944)] = fechaInicio;
                        fila[Cadenas.Leer(1957)] = fechaFin;
                        fila[Cadenas.Leer(1912)] = identificador;
                        fila[Cadenas.Leer(40693)] = nombre;
                        fila[Cadenas.Leer(4360)] = lector[Cadenas.Leer(8138)];
                        fila[Cadenas.Leer(1754)] = Cadenas.Leer(47740);
                        tabla.Rows.Add(fila);
                    }
                }
            }

            // The scalar section reads at most one row per query through if (lector.Read()) and
            // folds its amount into Ticket_Nivel2_SalidaCaja. For example, 50 from here, 20 from
            // the next query, 5 subtracted by the third and 10 added under incluirCobros give 75;
            // without incluirCobros the total is 65.
            sql = Cadenas.Leer(56001) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(56393) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(56535) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(56393) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            // The employee clause here uses the name twice and closes with Cadenas.Leer(1098), and
            // no trailing fragment follows it.
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_Nivel2_SalidaCaja = Conversions.ToDouble(Operators.AddObject(Ticket_Nivel2_SalidaCaja, Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(37752)]), 0, lector[Cadenas.Leer(37752)])));

            sql = Cadenas.Leer(56991) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(57407) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(57557) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(57407) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_Nivel2_SalidaCaja = Conversions.ToDouble(Operators.AddObject(Ticket_Nivel2_SalidaCaja, Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(37752)]), 0, lector[Cadenas.Leer(37752)])));

            // This third source is subtracted from the running Ticket_Nivel2_SalidaCaja; a DBNull
            // amount subtracts 0.
            sql = Cadenas.Leer(58041) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(58405) + (numeroCaja > -1 ? Cadenas.Leer(18193) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(18254) + empleadoSql + Cadenas.Leer(43867) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_Nivel2_SalidaCaja = Conversions.ToDouble(Operators.SubtractObject(Ticket_Nivel2_SalidaCaja, Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(37752)]), 0, lector[Cadenas.Leer(37752)])));

            if (incluirCobros)
            {
                // This source is added only when incluirCobros is true, the same flag that gates
                // the cobros row blocks.
                sql = Cadenas.Leer(58539) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(59075) + (numeroCaja > -1 ? Cadenas.Leer(55912) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(1098);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                if (lector.Read())
                    Ticket_Nivel2_SalidaCaja = Conversions.ToDouble(Operators.AddObject(Ticket_Nivel2_SalidaCaja, Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(37752)]), 0, lector[Cadenas.Leer(37752)])));
            }

            // numeroCaja is passed to both helpers as text, so -1 arrives as "-1". empleado is
            // passed as given, not the quote-doubled empleadoSql.
            Ticket_FacturasRapidas = Funciones.CalcularFacturasRapidas(conexionConsulta, fechaInicio, fechaFin, Conversions.ToString(numeroCaja), empleado);
            Ticket_SaldoClientes = Funciones.CalcularSaldoClientes(conexionConsulta, fechaInicio, fechaFin, Conversions.ToString(numeroCaja), empleado);

            // Third column group: amounts go to column 4404, and column 5802 receives
            // Cadenas.Leer(59571). Only this first source of the group has an impuestoincluido
            // variant; the sources after it each have one form.
            sql = Cadenas.Leer(45739) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(59265) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!impuestoincluido)
                sql = Cadenas.Leer(46962) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(59265) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(40488);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    // An empty 4404 cell counts as 0, so the first amount for a row is stored
                    // directly: 0 + 18 = 18. A second result of 7 then makes 25.
                    fila[Cadenas.Leer(4404)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4404)]), 0, fila[Cadenas.Leer(4404)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(4404)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                    tabla.Rows.Add(fila);
                }
            }

            // Reduces column 4404 in the same way the earlier reducing sources do: an existing row
            // loses the amount, and an unmatched key gets a new row with the amount negated.
            sql = Cadenas.Leer(53120) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(59600) + (numeroCaja > -1 ? Cadenas.Leer(18193) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(18254) + empleadoSql + Cadenas.Leer(43867) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(43942);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(4404)] = Operators.SubtractObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4404)]), 0, fila[Cadenas.Leer(4404)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(4404)] = Operators.NegateObject(lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                    tabla.Rows.Add(fila);
                }
            }

            // Adds into column 4404 through a lookup. Its numeroCaja clause, employee clause and
            // closing fragment match those of the other sources built on Cadenas.Leer(49343).
            sql = Cadenas.Leer(49343) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(59874) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(42711);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(4404)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4404)]), 0, fila[Cadenas.Leer(4404)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(4404)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                    tabla.Rows.Add(fila);
                }
            }

            if (incluirCobros)
            {
                // Under incluirCobros, this source adds its amounts into column 4404 with the same
                // DBNull-as-zero merge.
                sql = Cadenas.Leer(44156) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(60196) + (numeroCaja > -1 ? Cadenas.Leer(14755) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
                sql += Cadenas.Leer(45563);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                while (lector.Read())
                {
                    DataRow fila;
                    DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                    if (filas.Count() == 1)
                    {
                        fila = filas[0];
                        fila[Cadenas.Leer(4404)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(4404)]), 0, fila[Cadenas.Leer(4404)]), lector[Cadenas.Leer(37752)]);
                        fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                    }
                    else
                    {
                        fila = tabla.NewRow();
                        fila[Cadenas.Leer(40640)] = tituloListado;
                        fila[Cadenas.Leer(40655)] = espacio;
                        fila[Cadenas.Leer(1944)] = fechaInicio;
                        fila[Cadenas.Leer(1957)] = fechaFin;
                        fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                        if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                            fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                        else
                            fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                        fila[Cadenas.Leer(4404)] = lector[Cadenas.Leer(37752)];
                        fila[Cadenas.Leer(5802)] = Cadenas.Leer(59571);
                        tabla.Rows.Add(fila);
                    }
                }
            }

            // Fourth column group: amounts go to column 5913, and column 5881 receives a marker
            // value. No source in this group has an impuestoincluido variant, so the flag does not
            // affect it.
            sql = Cadenas.Leer(45739) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(60592) + (numeroCaja > -1 ? Cadenas.Leer(46897) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(40404) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(40488);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(5913)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(5913)]), 0, fila[Cadenas.Leer(5913)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(5913)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                    tabla.Rows.Add(fila);
                }
            }

            // Cadenas.Leer(60862) is appended right after the numeroCaja clause, or directly after
            // the date tail when that clause is absent, so it sits before the employee clause and
            // the closing fragment.
            sql = Cadenas.Leer(53120) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(60779) + (numeroCaja > -1 ? Cadenas.Leer(18193) + numeroCaja + Cadenas.Leer(1098) : "") + Cadenas.Leer(60862);
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(18254) + empleadoSql + Cadenas.Leer(43867) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(43942);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    // The merge subtracts from the existing 5913 value with DBNull counted as 0;
                    // 30 - 12 leaves 18.
                    fila[Cadenas.Leer(5913)] = Operators.SubtractObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(5913)]), 0, fila[Cadenas.Leer(5913)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(5913)] = Operators.NegateObject(lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                    tabla.Rows.Add(fila);
                }
            }

            // Adds into column 5913 through the same lookup and merge as the other adding sources.
            sql = Cadenas.Leer(49343) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(60925) + (numeroCaja > -1 ? Cadenas.Leer(50557) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(42628) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
            sql += Cadenas.Leer(42711);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            while (lector.Read())
            {
                DataRow fila;
                DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                if (filas.Count() == 1)
                {
                    fila = filas[0];
                    fila[Cadenas.Leer(5913)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(5913)]), 0, fila[Cadenas.Leer(5913)]), lector[Cadenas.Leer(37752)]);
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                }
                else
                {
                    fila = tabla.NewRow();
                    fila[Cadenas.Leer(40640)] = tituloListado;
                    fila[Cadenas.Leer(40655)] = espacio;
                    fila[Cadenas.Leer(1944)] = fechaInicio;
                    fila[Cadenas.Leer(1957)] = fechaFin;
                    fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                    if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                        fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                    else
                        fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                    fila[Cadenas.Leer(5913)] = lector[Cadenas.Leer(37752)];
                    fila[Cadenas.Leer(5881)] = Cadenas.Leer(60762);
                    tabla.Rows.Add(fila);
                }
            }

            if (incluirCobros)
            {
                // Under incluirCobros, this source adds its amounts into column 5913 with the same
                // lookup and DBNull-as-zero handling.
                sql = Cadenas.Leer(44156) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(61103) + (numeroCaja > -1 ? Cadenas.Leer(14755) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(45359) + empleadoSql + Cadenas.Leer(45460) + empleadoSql + Cadenas.Leer(17066) + empleadoSql + Cadenas.Leer(40483);
                sql += Cadenas.Leer(45563);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                while (lector.Read())
                {
                    DataRow fila;
                    DataRow[] filas = tabla.Select(Cadenas.Leer(44090) + lector[Cadenas.Leer(40670)] + Cadenas.Leer(1098));
                    if (filas.Count() == 1)
                    {
                        fila = filas[0];
                        fila[Cadenas.Leer(5913)] = Operators.AddObject(Interaction.IIf(Information.IsDBNull(fila[Cadenas.Leer(5913)]), 0, fila[Cadenas.Leer(5913)]), lector[Cadenas.Leer(37752)]);
                        fila[Cadenas.Leer(5881)] = Cadenas.Leer(59571);
                    }
                    else
                    {
                        fila = tabla.NewRow();
                        fila[Cadenas.Leer(40640)] = tituloListado;
                        fila[Cadenas.Leer(40655)] = espacio;
                        fila[Cadenas.Leer(1944)] = fechaInicio;
                        fila[Cadenas.Leer(1957)] = fechaFin;
                        fila[Cadenas.Leer(1912)] = lector[Cadenas.Leer(40670)];
                        if (Operators.ConditionalCompareObjectEqual(lector[Cadenas.Leer(40670)], -1, false))
                            fila[Cadenas.Leer(40693)] = Cadenas.Leer(44119);
                        else
                            fila[Cadenas.Leer(40693)] = lector[Cadenas.Leer(5935)];
                        fila[Cadenas.Leer(5913)] = lector[Cadenas.Leer(37752)];
                        fila[Cadenas.Leer(5881)] = Cadenas.Leer(59571);
                        tabla.Rows.Add(fila);
                    }
                }
            }

            // Ticket_Nivel_SalidaCaja is assigned from column 61776 of the first row, not added,
            // and the next query then adds to it. The employee clause puts Cadenas.Leer(16924)
            // between the two copies of the name.
            sql = Cadenas.Leer(61315) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(61709) + (numeroCaja > -1 ? Cadenas.Leer(7713) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(40327) + empleadoSql + Cadenas.Leer(16924) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_Nivel_SalidaCaja = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(61776)]), 0, lector[Cadenas.Leer(61776)]));

            sql = Cadenas.Leer(61797) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(62203) + (numeroCaja > -1 ? Cadenas.Leer(11703) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(42547) + empleadoSql + Cadenas.Leer(16924) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            // The result is added to the value set by the previous query; if that query returned
            // no row, the total simply starts from 0.
            if (lector.Read())
                Ticket_Nivel_SalidaCaja = Conversions.ToDouble(Operators.AddObject(Ticket_Nivel_SalidaCaja, Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(61776)]), 0, lector[Cadenas.Leer(61776)])));

            // Ticket_CrearClientes_Conta takes column 62499 of the first row. Its employee clause
            // inserts the escaped name once between Cadenas.Leer(16855) and Cadenas.Leer(1098).
            sql = Cadenas.Leer(62355) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(7637) + (numeroCaja > -1 ? Cadenas.Leer(16798) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(16855) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_CrearClientes_Conta = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(62499)]), 0, lector[Cadenas.Leer(62499)]));

            // Ticket_Devoluciones_VACIO is read the same way from column 62499, with its own
            // numeroCaja clause Cadenas.Leer(19468) and a single-name employee clause.
            sql = Cadenas.Leer(62510) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(1021) + Strings.Format(fechaFin, formatoFecha) + Cadenas.Leer(7637) + (numeroCaja > -1 ? Cadenas.Leer(19468) + numeroCaja + Cadenas.Leer(1098) : "");
            if (!string.IsNullOrEmpty(empleado))
                sql = sql + Cadenas.Leer(62642) + empleadoSql + Cadenas.Leer(1098);
            lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
            if (lector.Read())
                Ticket_Devoluciones_VACIO = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(62499)]), 0, lector[Cadenas.Leer(62499)]));

            // Runs only when both DateTime values are exactly equal, time included. A range that
            // starts and ends at the same instant qualifies, but one day with two different times
            // does not. Otherwise both totals stay 0. These queries format only fechaInicio.
            if (DateTime.Compare(fechaInicio, fechaFin) == 0)
            {
                sql = Cadenas.Leer(62699) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(7637) + (numeroCaja > -1 ? Cadenas.Leer(19928) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(62826) + empleadoSql + Cadenas.Leer(1098);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                if (lector.Read())
                    Ticket_PagosparciaelCliente = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(62499)]), 0, lector[Cadenas.Leer(62499)]));
                sql = Cadenas.Leer(62889) + Strings.Format(fechaInicio, formatoFecha) + Cadenas.Leer(7637) + (numeroCaja > -1 ? Cadenas.Leer(63023) + numeroCaja + Cadenas.Leer(1098) : "");
                if (!string.IsNullOrEmpty(empleado))
                    sql = sql + Cadenas.Leer(63080) + empleadoSql + Cadenas.Leer(1098);
                lector = conexionConsulta.ConsultaBD_DataTableReader(sql);
                if (lector.Read())
                    Ticket_PagosparcialesEmpresa = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(lector[Cadenas.Leer(62499)]), 0, lector[Cadenas.Leer(62499)]));
            }

            // Update sends the pending changes. Every row added during this run goes out through
            // the insert command, including rows whose amounts changed after they were added.
            adaptador.Update(tabla);
            double saldoFinal = 0;
            // With Conta 100, Empresa 20, Cliente 10, Nivel2 75, Nivel 30 and VACIO 5, the first
            // step gives 100 + 20 - 10 + 75 - 30 - 5 = 150. Subtracting FacturasRapidas 15 and
            // SaldoClientes 25 then leaves 110.
            saldoFinal = Ticket_CrearClientes_Conta + Ticket_PagosparcialesEmpresa - Ticket_PagosparciaelCliente + Ticket_Nivel2_SalidaCaja - Ticket_Nivel_SalidaCaja - Ticket_Devoluciones_VACIO;
            saldoFinal = saldoFinal - Ticket_FacturasRapidas - Ticket_SaldoClientes;
            // Each total writes its statement only when it is above 0, so a zero or negative total
            // writes nothing. Conversions.ToString formats the double with the current culture,
            // and Strings.Replace (start 1, count -1, binary) swaps every Cadenas.Leer(21792) for
            // Cadenas.Leer(4528) before the text is joined.
            if (Ticket_FacturasRapidas > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63149) + Strings.Replace(Conversions.ToString(Ticket_FacturasRapidas), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63254));
            if (Ticket_SaldoClientes > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63149) + Strings.Replace(Conversions.ToString(Ticket_SaldoClientes), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63317));
            if (Ticket_Nivel_SalidaCaja > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63149) + Strings.Replace(Conversions.ToString(Ticket_Nivel_SalidaCaja), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63372));
            if (Ticket_Devoluciones_VACIO > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63149) + Strings.Replace(Conversions.ToString(Ticket_Devoluciones_VACIO), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63419));
            // The totals that saldoFinal subtracts use the prefix Cadenas.Leer(63149), and the
            // three it adds use Cadenas.Leer(63458), so each prefix follows that total's sign in
            // the balance.
            if (Ticket_CrearClientes_Conta > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63458) + Strings.Replace(Conversions.ToString(Ticket_CrearClientes_Conta), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63561));
            if (Ticket_PagosparcialesEmpresa > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63458) + Strings.Replace(Conversions.ToString(Ticket_PagosparcialesEmpresa), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63626));
            if (Ticket_Nivel2_SalidaCaja > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63458) + Strings.Replace(Conversions.ToString(Ticket_Nivel2_SalidaCaja), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63661));
            if (Ticket_PagosparciaelCliente > 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63149) + Strings.Replace(Conversions.ToString(Ticket_PagosparciaelCliente), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary) + Cadenas.Leer(63710));
            // saldoFinal is written unconditionally, even when it is zero or negative, after the
            // same text replacement.
            conexionListados.GrabacionBD(Cadenas.Leer(63755) + Strings.Replace(Conversions.ToString(saldoFinal), Cadenas.Leer(21792), Cadenas.Leer(4528), 1, -1, CompareMethod.Binary));

            // These checks use |, so every Contains call runs, and nombreCliente must not be null.
            // An exact match with Cadenas.Leer(63858) passes all three conditions and writes three
            // statements. Containing Cadenas.Leer(23075) or Cadenas.Leer(63841) writes the first
            // two, and containing only Cadenas.Leer(63820) writes the first. CompareString with
            // false compares in binary, case-sensitive form.
            if (nombreCliente.Contains(Cadenas.Leer(23075)) | nombreCliente.Contains(Cadenas.Leer(63820)) | nombreCliente.Contains(Cadenas.Leer(63841)) | Operators.CompareString(nombreCliente, Cadenas.Leer(63858), false) == 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63865));
            if (nombreCliente.Contains(Cadenas.Leer(23075)) | nombreCliente.Contains(Cadenas.Leer(63841)) | Operators.CompareString(nombreCliente, Cadenas.Leer(63858), false) == 0)
                conexionListados.GrabacionBD(Cadenas.Leer(63944));
            if (Operators.CompareString(nombreCliente, Cadenas.Leer(63858), false) == 0)
                conexionListados.GrabacionBD(Cadenas.Leer(64033));
            // The statement uses the escaped empleadoSql, so a name containing quotes is written
            // in the same doubled form the queries used.
            if (!string.IsNullOrEmpty(empleado))
                conexionListados.GrabacionBD(Cadenas.Leer(64110) + empleadoSql + Cadenas.Leer(1098));
            // These four fixed statements run on every call, whatever the flags, client name or
            // closing type.
            conexionListados.GrabacionBD(Cadenas.Leer(64191));
            conexionListados.GrabacionBD(Cadenas.Leer(64302));
            conexionListados.GrabacionBD(Cadenas.Leer(64413));
            conexionListados.GrabacionBD(Cadenas.Leer(64524));
            // The configuration statements are skipped only when tipoCierre equals
            // Cadenas.Leer(31787) exactly, in a binary, case-sensitive comparison.
            if (Operators.CompareString(tipoCierre, Cadenas.Leer(31787), false) != 0)
            {
                // Each statement joins a fragment, the configuration value that
                // Funciones.ValorConfiguracion returns for a fixed key, and Cadenas.Leer(1098).
                // The value is inserted as returned, without the quote doubling applied to
                // empleado.
                conexionListados.GrabacionBD(Cadenas.Leer(33340) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(64635)) + Cadenas.Leer(1098));
                conexionListados.GrabacionBD(Cadenas.Leer(33242) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(64710)) + Cadenas.Leer(1098));
                conexionListados.GrabacionBD(Cadenas.Leer(64723) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(64780)) + Cadenas.Leer(1098));
                conexionListados.GrabacionBD(Cadenas.Leer(33134) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(32429)) + Cadenas.Leer(1098));
                conexionListados.GrabacionBD(Cadenas.Leer(64799) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(32499)) + Cadenas.Leer(1098));
                // The last two also append fechaInicio and fechaFin through ToShortDateString,
                // which follows the current culture rather than formatoFecha.
                conexionListados.GrabacionBD(Cadenas.Leer(33020) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(24761)) + Cadenas.Leer(4295) + fechaInicio.ToShortDateString() + Cadenas.Leer(1098));
                conexionListados.GrabacionBD(Cadenas.Leer(64858) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(33530)) + Cadenas.Leer(4295) + fechaFin.ToShortDateString() + Cadenas.Leer(1098));
                // The negated test excludes client names that match any of seven checks: one exact
                // comparison and six substrings. Only the remaining names get the configuration
                // statement below and reach the nested pair.
                if (!(nombreCliente.Contains(Cadenas.Leer(8189)) | Operators.CompareString(nombreCliente, Cadenas.Leer(8196), false) == 0 | nombreCliente.Contains(Cadenas.Leer(8217)) | nombreCliente.Contains(Cadenas.Leer(8261)) | nombreCliente.Contains(Cadenas.Leer(8301)) | nombreCliente.Contains(Cadenas.Leer(8282)) | nombreCliente.Contains(Cadenas.Leer(8242))))
                {
                    // The configuration key here is Cadenas.Leer(47740), the same string stored in
                    // column 1754 of the 4360 group. The nested pair uses Cadenas.Leer(59571) and
                    // Cadenas.Leer(60762), the values written into the marker columns of the other
                    // two groups.
                    conexionListados.GrabacionBD(Cadenas.Leer(64917) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(47740)) + Cadenas.Leer(1098));
                    // This runs for names that pass the same three tests as the second
                    // nombreCliente check above: containing Cadenas.Leer(23075) or
                    // Cadenas.Leer(63841), or equal to Cadenas.Leer(63858).
                    if (nombreCliente.Contains(Cadenas.Leer(23075)) | Operators.CompareString(nombreCliente, Cadenas.Leer(63858), false) == 0 | nombreCliente.Contains(Cadenas.Leer(63841)))
                    {
                        conexionListados.GrabacionBD(Cadenas.Leer(64976) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(59571)) + Cadenas.Leer(1098));
                        conexionListados.GrabacionBD(Cadenas.Leer(65035) + Funciones.ValorConfiguracion(conexionConsulta, Cadenas.Leer(60762)) + Cadenas.Leer(1098));
                    }
                }
            }
        }
    }
}
