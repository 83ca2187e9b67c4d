/*
 * Builds the data for a cash-register listing in ticket format for the period Fechaini to
 * FechaFin. The data can be narrowed by shift, by closing id with register prefix, and by user. It
 * clears the detail table and the low-type listing rows, loads the listing table into a DataTable,
 * and appends rows for each withdrawal, refund and advance payment, plus summary rows for invoiced
 * sales and restaurant vouchers. These rows are then written back in one adapter Update, while tax
 * detail lines go straight to Detalle_Caja through SQL. Finally it sets header fields with UPDATEs
 * that have no WHERE clause: title and totals, voucher notes, shift opening data and translated
 * labels.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Data.OleDb;
using System.Runtime.CompilerServices;

namespace Listados_Caja_Ventas_Tpv
{
    public partial class Listados_Caja
    {
        /// <summary>
        /// Order matters: the deletes run before Fill, so the DataTable holds only the surviving
        /// rows, and Update runs after every Add, so only the rows added here are inserted.
        /// </summary>
        public void CrearListadoCajaDiariaGeneralFormatoTicket()
        {
            // These three totals are only filled for single-day listings; otherwise they stay 0
            // and are written as 0.
            double TotalVentas = 0.0;
            double QuitarPropinas = 0.0;
            double totalConfacturas = 0.0;
            string consulta = "";
            // Start 1 and count -1 replace every occurrence, so a value a'b becomes a''b and can
            // sit inside a quoted SQL literal.
            string usuarioSql = Strings.Replace(Usuario, "'", "''", 1, -1, CompareMethod.Binary);
            string prefijoSql = Strings.Replace(PrefijoCaja, "'", "''", 1, -1, CompareMethod.Binary);
            // Every run empties Detalle_Caja completely; the withdrawal, refund and advance loops
            // below refill it with fresh tax lines.
            int ok = CajaPermanente.GrabacionBD("delete * from [Detalle_Caja]");

            // Borramos las fichas del documento anterior
            ok = CajaPermanente.GrabacionBD("delete * from [Listado_Caja] where [Tipolinea] < 2");

            // Añadimos las fichas de retiradas
            DataTable tabla = new DataTable();
            // The adapter selects every column of Listado_Caja so the command builder can derive
            // an INSERT statement from it.
            var dataAdapter1 = new OleDbDataAdapter("select * from [Listado_Caja]", conexionppal);
            var cmd = new OleDbCommandBuilder(dataAdapter1);
            // Passing true makes the generated INSERT use parameters named after the columns.
            dataAdapter1.InsertCommand = cmd.GetInsertCommand(true);
            // The rows loaded here are in the Unchanged state, so the final Update leaves them
            // alone and inserts only the rows added afterwards.
            ok = dataAdapter1.Fill(tabla);
            // The dates are formatted with FormatoFecha inside # delimiters, which is the Access
            // date literal form, and between includes both ends. The shift filter is added only
            // when Turno is above -1, so -1 means all shifts, and the shift is compared as text.
            consulta = "Select * from 03_00_Retiradas_de_caja where [Fechoraretirada] between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            // IdCierreCaja -1 means no closing filter; otherwise both the closing id and the
            // escaped register prefix must match.
            if (IdCierreCaja > -1L)
                consulta = consulta + " and [IdCierre]=" + Conversions.ToString(IdCierreCaja) + " and [prefijo]='" + prefijoSql + "'";
            // A non-empty Usuario must match both the Usuario and the Cajero columns.
            if (Operators.CompareString(Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' and [Cajero]='" + usuarioSql + "'";
            consulta += " order by Fechoraretirada";
            DataTableReader lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            string line;
            while (lector.Read())
            {
                // TOTALES VENTAS
                DataRow r = tabla.NewRow();
                // The Cantidad column holds the ticket id, and the Ticket column holds the kind of
                // line.
                r["Cantidad"] = RuntimeHelpers.GetObjectValue(lector["idticket"]);
                r["Ticket"] = "RETIRADA";
                // With tax included the amount is cantidad alone; otherwise the tip is added, e.g.
                // cantidad 20 and Propina 2 give 22.
                if (impuestoincluido)
                    r["Importe"] = RuntimeHelpers.GetObjectValue(lector["cantidad"]);
                else
                    r["Importe"] = Operators.AddObject(lector["cantidad"], lector["Propina"]);

                tabla.Rows.Add(r);
                // Filled through ref by the lookup below; it is only used when the lookup returns
                // true.
                double cantidadIva = 0;
                // The lookup is called with the row's Iva code; on success a RETIRADA-IVA row with
                // the negated value is added, e.g. 4.2 becomes -4.2.
                if (ConsultasCajaPermanente.BuscarValorBD_Numerico(BDConsultas, Conversions.ToLong(lector["Iva"]), ref cantidadIva, false))
                {
                    // Anotar iva
                    r = tabla.NewRow();
                    r["Cantidad"] = RuntimeHelpers.GetObjectValue(lector["idticket"]);
                    r["Ticket"] = "RETIRADA-IVA";
                    r["Importe"] = -cantidadIva;

                    tabla.Rows.Add(r);
                }
                // Iva code 3 takes the per-rate breakdown from cuotasiva for this ticket. Other
                // codes with Cuota above 0 get one line built from the ticket itself. Rows
                // matching neither condition add no detail line.
                if (Operators.ConditionalCompareObjectEqual(lector["Iva"], 3, false))
                {
                    DataTableReader dt_iva = BDConsultas.ConsultaBD_DataTableReader(Conversions.ToString(Operators.ConcatenateObject("select * from cuotasiva where idticket=", lector["idticket"])));
                    while (dt_iva.Read())
                    {
                        // One line per cuotasiva row, described with its Tipoiva. The Total text
                        // has its decimal comma turned into a dot so Access reads it as a number,
                        // e.g. 12,50 becomes 12.50.
                        ok = CajaPermanente.GrabacionBD(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("insert into [Detalle_Caja] ([Ticket],[Linea],[Descripcion],[Importe]) values('RETIRADA',3,'DEVOLUCION de IVA ", Strings.Replace(Conversions.ToString(dt_iva["Tipoiva"]), "'", "''", 1, -1, CompareMethod.Binary)), "',"), Strings.Replace(Conversions.ToString(dt_iva["Total"]), ",", ".", 1, -1, CompareMethod.Binary)), ")")));
                    }
                }
                else if (Operators.ConditionalCompareObjectGreater(lector["Cuota"], 0, false))
                {
                    // The taxed amount starts at cantidad, loses Descuento when positive, and then
                    // loses neto when it is non-null and positive, e.g. 100 - 10 - 80 gives 10.
                    double valor = Conversions.ToDouble(lector["cantidad"]);
                    try
                    {
                        if (Operators.ConditionalCompareObjectGreater(lector["Descuento"], 0, false))
                            valor = Conversions.ToDouble(Operators.SubtractObject(valor, lector["Descuento"]));
                        double inetfeliva = 0.0;
                        if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["neto"])))
                            inetfeliva = Conversions.ToDouble(lector["neto"]);
                        if(inetfeliva>0) valor -= inetfeliva;
                    }
                    catch (Exception ex)
                    {
                        // Any conversion error in the block above is swallowed, and valor keeps
                        // whatever had been subtracted before the failure, so the detail line is
                        // still written.
                        ProjectData.SetProjectError(ex);
                        Exception ex2 = ex;
                        ProjectData.ClearProjectError();
                    }
                    // The description comes from DescripcionIva for the row's Iva code, with
                    // quotes doubled and the amount's comma turned into a dot.
                    ok = CajaPermanente.GrabacionBD("insert into [Detalle_Caja] ([Ticket],[Linea],[Descripcion],[Importe]) values('RETIRADA',3,'DEVOLUCION de IVA " + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.DescripcionIva(BDConsultas, Conversions.ToLong(lector["Iva"]))), "'", "''", 1, -1, CompareMethod.Binary) + "'," + Strings.Replace(Conversions.ToString(valor), ",", ".", 1, -1, CompareMethod.Binary) + ")");
                }
            }
            // Añadimos los tickets de devolucion
            consulta = "Select * from Tickets where ([Forma Pago]<>'CONFACTURA' and [Forma Pago] Is Not Null and [Forma pago]<>'ANTICIPO') and Fechaastic between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            if (IdCierreCaja > -1L)
                consulta = consulta + " and [IdCierre]=" + Conversions.ToString(IdCierreCaja) + " and [prefijo]='" + prefijoSql + "'";
            if (Operators.CompareString(Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' and [Cajero]='" + usuarioSql + "'";
            consulta += " order by Hora";
            // The same lector variable now points to the refund reader; the withdrawal reader is
            // no longer used.
            lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            while (lector.Read())
            {
                // TOTALES VENTAS
                DataRow r = tabla.NewRow();
                r["Cantidad"] = RuntimeHelpers.GetObjectValue(lector["idticket"]);
                r["Ticket"] = "DEVOLUCION";
                // The refund amount is negated; without included tax the tip is added before
                // negation, e.g. cantidad 30 and Propina 3 give -33.
                if (impuestoincluido)
                    r["Importe"] = Operators.NegateObject(lector["cantidad"]);
                else
                    r["Importe"] = Operators.NegateObject(Operators.AddObject(lector["cantidad"], lector["Propina"]));

                tabla.Rows.Add(r);
                // Only refunds with a positive Cuota get a detail line. A minus sign is put in
                // front of the amount text, so 15,5 is written as -15.5, under the RETIRADA ticket
                // label.
                if (Operators.ConditionalCompareObjectGreater(lector["Cuota"], 0, false))
                    CajaPermanente.GrabacionBD("insert into [Detalle_Caja] ([Ticket],[Linea],[Descripcion],[Importe]) values('RETIRADA',3,'DEVOLUCION de IVA " + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.DescripcionIva(BDConsultas, Conversions.ToLong(lector["Iva"]))), "'", "''", 1, -1, CompareMethod.Binary) + "',-" + Strings.Replace(Conversions.ToString(lector["cantidad"]), ",", ".", 1, -1, CompareMethod.Binary) + ")");
            }

            // Añadimos las fichas de anticipo
            consulta = "Select * from Tickets where [Forma Pago]='ANTICIPO' and Fechaastic between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            if (IdCierreCaja > -1L)
                consulta = consulta + " and [IdCierre]=" + Conversions.ToString(IdCierreCaja) + " and [prefijo]='" + prefijoSql + "'";
            if (Operators.CompareString(Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' and [Cajero]='" + usuarioSql + "'";
            consulta += " order by Hora";
            lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            while (lector.Read())
            {
                // Advance payments are taken only from tickets paid as ANTICIPO, which the refund
                // query above excludes.
                DataRow r = tabla.NewRow();
                r["Cantidad"] = RuntimeHelpers.GetObjectValue(lector["idticket"]);
                r["Ticket"] = "ENTREGA A CTA";
                // Unlike withdrawals and refunds, the tip is never added here, whatever
                // impuestoincluido says.
                r["Importe"] = RuntimeHelpers.GetObjectValue(lector["cantidad"]);

                tabla.Rows.Add(r);
                // This follows the same tax-detail rule as withdrawals, except that the Cuota
                // branch below writes cantidad directly, without removing discount or neto.
                if (Operators.ConditionalCompareObjectEqual(lector["Iva"], 3, false))
                {
                    DataTableReader dt_iva = BDConsultas.ConsultaBD_DataTableReader(Conversions.ToString(Operators.ConcatenateObject("select * from cuotasiva where idticket=", lector["idticket"])));
                    while (dt_iva.Read())
                    {
                        ok = CajaPermanente.GrabacionBD(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("insert into [Detalle_Caja] ([Ticket],[Linea],[Descripcion],[Importe]) values('RETIRADA',3,'DEVOLUCION de IVA ", Strings.Replace(Conversions.ToString(dt_iva["Tipoiva"]), "'", "''", 1, -1, CompareMethod.Binary)), "',"), Strings.Replace(Conversions.ToString(dt_iva["Total"]), ",", ".", 1, -1, CompareMethod.Binary)), ")")));
                    }
                }
                else if (Operators.ConditionalCompareObjectGreater(lector["Cuota"], 0, false))
                {
                    ok = CajaPermanente.GrabacionBD("insert into [Detalle_Caja] ([Ticket],[Linea],[Descripcion],[Importe]) values('RETIRADA',3,'DEVOLUCION de IVA " + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.DescripcionIva(BDConsultas, Conversions.ToLong(lector["Iva"]))), "'", "''", 1, -1, CompareMethod.Binary) + "'," + Strings.Replace(Conversions.ToString(lector["cantidad"]), ",", ".", 1, -1, CompareMethod.Binary) + ")");
                }
            }

            // Restamos a los totales de ventas los importes con factura
            consulta = "Select sum(cantidad) as cantidad from Tickets where [Forma Pago]='CONFACTURA' and Fechaastic between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            // The invoiced sum is filtered by dates, shift and Usuario only. It has no closing-id
            // or Cajero condition, unlike the per-ticket queries above.
            if (Operators.CompareString(Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' ";
            lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            // SUM over no matching tickets returns null, so the summary row is only added when
            // some invoiced amount exists. It carries Cantidad 0 and the negated total, e.g. 250
            // becomes -250.
            if (lector.Read())
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["cantidad"])))
                {
                    DataRow r = tabla.NewRow();
                    r["Cantidad"] = 0;
                    r["Ticket"] = "CONFACTURA";
                    r["Importe"] = Operators.NegateObject(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["cantidad"])), 0, RuntimeHelpers.GetObjectValue(lector["cantidad"])));

                    tabla.Rows.Add(r);
                }

            // Restamos a los totales de ventas los vales
            consulta = "Select sum(cantidad) as cantidad from Tickets where [Forma Pago]='VALE RESTAURACION' and Fechaastic between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            if (Operators.CompareString(Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' ";
            lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            // Same rule for restaurant vouchers: one row with the negated sum, and only when the
            // sum is not null.
            if (lector.Read())
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["cantidad"])))
                {
                    DataRow r = tabla.NewRow();
                    r["Cantidad"] = 0;
                    r["Ticket"] = "VALE RESTAURACION";
                    r["Importe"] = Operators.NegateObject(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["cantidad"])), 0, RuntimeHelpers.GetObjectValue(lector["cantidad"])));

                    tabla.Rows.Add(r);
                }
            // This sends one INSERT per row added since Fill, using the command built from the
            // column names.
            dataAdapter1.Update(tabla);

            // DateTime.Compare compares date and time together, so these totals are only computed
            // when both ends are exactly equal. Multi-day ranges keep all three totals at 0.
            if (DateTime.Compare(this.Fechaini, this.FechaFin) == 0)
            {
                // Totals use the payment date fechapago and Turnocobro instead of the issue date,
                // and Turnocobro is only compared when Turno is not -1, like the Turno filter.
                consulta = "Select sum(cantidad) as Total from Tickets where [Forma Pago]<>'CONFACTURA' and [Forma Pago] Is Not Null and [Forma pago]<>'ANTICIPO'  and fechapago=#" + Strings.Format(Fechaini, FormatoFecha) + "#" + (Turno > -1 ? (" and Turnocobro='" + Conversions.ToString(Turno) + "'") : "") +
                (Turno > -1 ? (" and Turno = '" + Conversions.ToString(Turno) + "'") : "");
                // In the totals the user filter checks only Usuario, not Cajero.
                if (Operators.CompareString(this.Usuario, "", false) != 0)
                    consulta = consulta + " and [Usuario]='" + usuarioSql + "'";
                lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
                if (lector.Read())
                    if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["Total"])))
                        TotalVentas = Conversions.ToDouble(lector["Total"]);
                // The tips are summed with the same filters as the sales total and kept in
                // QuitarPropinas.
                consulta = "Select sum(propina) as propina from Tickets where [Forma Pago]<>'CONFACTURA' and [Forma Pago] Is Not Null and [Forma pago]<>'ANTICIPO'  and fechapago=#" + Strings.Format(Fechaini, FormatoFecha) + "#" + (Turno > -1 ? (" and Turnocobro='" + Conversions.ToString(Turno) + "'") : "") +
                (Turno > -1 ? (" and Turno = '" + Conversions.ToString(Turno) + "'") : "");
                if (Operators.CompareString(this.Usuario, "", false) != 0)
                    consulta = consulta + " and [Usuario]='" + usuarioSql + "'";
                lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
                if (lector.Read())
                    if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["propina"])))
                        QuitarPropinas = Conversions.ToDouble(lector["propina"]);
                // The invoiced total uses the payment date like the two sums above.
                consulta = "Select sum(cantidad) as TotalConfactura from Tickets where [Forma Pago]='CONFACTURA' and fechapago=#" + Strings.Format(Fechaini, FormatoFecha) + "#" + (Turno > -1 ? (" and Turnocobro='" + Conversions.ToString(Turno) + "'") : "") +
                (Turno > -1 ? (" and Turno = '" + Conversions.ToString(Turno) + "'") : "");
                if (Operators.CompareString(this.Usuario, "", false) != 0)
                    consulta = consulta + " and [Usuario]='" + usuarioSql + "'";
                // Unlike the other two totals, this one also honours the closing id and prefix.
                if (IdCierreCaja > -1L)
                    consulta = consulta + " and [IdCierre]=" + Conversions.ToString(IdCierreCaja) + " and [prefijo]='" + prefijoSql + "'";
                lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
                // A null sum, when no invoiced ticket matches, becomes 0 through IIf.
                if (lector.Read())
                    totalConfacturas = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["TotalConfactura"])), 0, RuntimeHelpers.GetObjectValue(lector["TotalConfactura"])));
            }
            // line gathers one text entry per voucher and ends up in the Observaciones column.
            line = "";
            // Buscamos vales
            consulta = "Select cantidad, idticket from Tickets where [Forma Pago]='VALE RESTAURACION' and fechapago between #" + Strings.Format(Fechaini, FormatoFecha) + "# and #" + Strings.Format(FechaFin, FormatoFecha) + "# " +
            (Turno > -1 ? ("and Turno = '" + Conversions.ToString(Turno) + "'") : "");
            // This voucher list filters on fechapago, while the voucher summary row above filters
            // on Fechaastic.
            if (Operators.CompareString(this.Usuario, "", false) != 0)
                consulta = consulta + " and [Usuario]='" + usuarioSql + "' ";
            lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
            // Each voucher adds its amount, the fixed text and the ticket id, then a carriage
            // return, e.g. 12,5 VALE DE RESTAURACION NUM. 431 followed by \r.
            while (lector.Read())
                line = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(line, lector["cantidad"]), " VALE DE RESTAURACION NUM. "), lector["idticket"]), '\r'));
            // With no WHERE clause, every row of the table named by c_Listin gets the title and
            // the three totals. ToShortDateString follows the current culture, and the totals have
            // their commas turned into dots.
            ok = CajaPermanente.GrabacionBD("Update [" + c_Listin + "] set Titulo='" + Strings.Replace(Conversions.ToString(espacio), "'", "''", 1, -1, CompareMethod.Binary) + " Desde " + Fechaini.ToShortDateString() + " hasta " + FechaFin.ToShortDateString() + "', Propinas=" + Strings.Replace(Conversions.ToString(QuitarPropinas), ",", ".", 1, -1, CompareMethod.Binary) + ", TotalConfacturas=" + Strings.Replace(Conversions.ToString(totalConfacturas), ",", ".", 1, -1, CompareMethod.Binary) + ", TotalVentas=" + Strings.Replace(Conversions.ToString(TotalVentas), ",", ".", 1, -1, CompareMethod.Binary));
            // When ChkVarios is set, VentasTotales rows for this user are cleared; an empty
            // Usuario matches rows whose Usuario is ''.
            if (ChkVarios)
            {
                ok = CajaPermanente.GrabacionBD("Delete * from VentasTotales where Usuario='" + usuarioSql + "'");
            }

            // The notes are cut to the first 254 characters before quotes are doubled, then copied
            // into every listing row, including the Tipolinea 2 and above rows kept at the start.
            ok = CajaPermanente.GrabacionBD("Update [Listado_Caja] set [Observaciones]='" + Strings.Replace(Strings.Mid(line, 1, 254), "'", "''", 1, -1, CompareMethod.Binary) + "'");

            // Opening data is only filled for a specific closing; IdCierreCaja is matched against
            // the Turno column of Turnos_Mov, and only the first row read is used.
            if (IdCierreCaja > -1L)
            {
                consulta = "Select * from [Turnos_Mov] where Turno=" + Conversions.ToString(IdCierreCaja);
                lector = BDConsultas.ConsultaBD_DataTableReader(consulta);
                if (lector.Read())
                {
                    string horaApertura = Conversions.ToString(lector["Horaaper"]);
                    // A null fondocaja becomes 0 and a null horacierre becomes an empty string.
                    double fondo = Conversions.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["fondocaja"])), 0, RuntimeHelpers.GetObjectValue(lector["fondocaja"])));
                    string horaCierre = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(lector["horacierre"])), "", RuntimeHelpers.GetObjectValue(lector["horacierre"])));
                    // Turnos receives the Turno filter value rather than IdCierreCaja, and all
                    // four fields go into every listing row.
                    ok = CajaPermanente.GrabacionBD("Update [Listado_Caja] set FondoInicial=" + Strings.Replace(Conversions.ToString(fondo), ",", ".", 1, -1, CompareMethod.Binary) + ", HoraApertura='" + Strings.Replace(horaApertura, "'", "''", 1, -1, CompareMethod.Binary) + "', Turnos=" + Conversions.ToString(Turno) + ", Horacierre='" + Strings.Replace(horaCierre, "'", "''", 1, -1, CompareMethod.Binary) + "'");
                }
            }

            // The comparison is case-sensitive, so any value other than exactly ES, including es,
            // gets labels from Traducir; for ES the label columns are left as they are.
            if (Operators.CompareString(Idioma, "ES", false) != 0)
            {
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoDesde='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Desde")), "'", "''", 1, -1, CompareMethod.Binary) + " " + Fechaini.ToShortDateString() + "'");
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoHasta='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Hasta")), "'", "''", 1, -1, CompareMethod.Binary) + " " + FechaFin.ToShortDateString() + "'");
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoFondo='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Fondo inicial")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoApertura='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Hora apertura")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoCierre='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Hora cierre")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                // The sales, invoiced and tips labels are set only when their totals are positive,
                // which requires a single-day listing; the other labels are always written.
                if (TotalVentas > 0)
                {
                    ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoVentas='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Ventas")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                }
                if (totalConfacturas > 0) CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoConfacturas='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Con factura")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                if (QuitarPropinas > 0)
                {
                    ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoPropinas='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Propinas")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                }
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoRetiradas='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Retiradas")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                ok = CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoDevoluciones='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Devoluciones")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoEntregas='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Entregas a cuenta")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
                CajaPermanente.GrabacionBD("update [Listado_Caja] set TextoObservaciones='" + Strings.Replace(Conversions.ToString(ConsultasCajaPermanente.Traducir(BDConsultas, "Observaciones")), "'", "''", 1, -1, CompareMethod.Binary) + "'");
            }
        }

    }
}
