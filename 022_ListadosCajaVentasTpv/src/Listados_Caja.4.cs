using System;
using System.Linq;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;

namespace Listados_Caja_Ventas_Tpv {
	public partial class Listados_Caja {

        public string ObtenerDevoluciones() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            double fporcentaje = 0, fcuota = 0;
            // Both date bounds are inclusive and formatted with the same pattern, so the pattern
            // must match how fecha is stored for the string comparison to order correctly.
            sSql = "SELECT * FROM devoluciones WHERE fecha>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND fecha<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'";
            // Store filter applies only when the store value is -1 or above; -1 means every store.
            sSql += Interaction.IIf(cbc4b14f7b4acceee9855c173596df533 > -1, " AND local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "", "");
            // The cinterno filter repeats the store condition, so it narrows to a single record of
            // one store.
            if (cb21fd3a952639b29dbc63dae2c1cd709 > -1) {
                sSql = sSql + " and cinterno=" + Convert.ToString(cb21fd3a952639b29dbc63dae2c1cd709) + " and local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "";
            }
            // The same text value is compared with two columns of a table that the FROM clause
            // never names, so the query depends on the database resolving that qualified name.
            if (c8d1ede3f7ae256bcf4f48d643fbae84f != "") {
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "' and db2tmyiva.ei12rpej='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "'";
            }
            sSql += " ORDER BY fyhoraentrada";

            f = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            while (f.Read()) {
                if (impuestoincluido) {
                    // With tax included the line shows the refund as a negative amount, while the
                    // running total receives the stored total with its own sign.
                    s = s + TextoDetalle(Convert.ToString(f["nombre"]), "Devoluciones", -Convert.ToDouble(f["total"]), c41c60928262f1950709ab02df6106031, false) + "<br>";
                    cf13e914241d0257c2c28592686941c47 += Convert.ToDouble(f["total"]);
                } else {
                    fporcentaje = Convert.ToDouble(f["total"]);
                    // Without included tax the line shows iva minus total; for total 100 and iva
                    // 21 that is -79, and the same -79 goes into the running total and, on a
                    // repeated key, into the per-document balance.
                    fcuota = -fporcentaje + Convert.ToDouble(f["iva"]);
                    s = s + TextoDetalle(Convert.ToString(f["nombre"]), "Devoluciones", fcuota, c41c60928262f1950709ab02df6106031, false) + "<br>";
                    cf13e914241d0257c2c28592686941c47 += fcuota;
                }

                // Only refunds with a positive saldo reach the per-document balance; other refunds
                // still appear in the listing and the total.
                if (Convert.ToDouble(f["saldo"]) > 0) {
                    string key = Funciones.DatosFactura(c2d6e5dabdf7328c5b29a691c69f75f72, Convert.ToInt64(f["cinterno"]));
                    // Every refund for a document subtracts total when tax is included, or adds
                    // the negative fcuota otherwise, so the first entry and the rest move in the
                    // same direction.
                    if (!ca9aedda5e47ba9f18428e2ffd3cf002b.Keys.Contains(key))
                        ca9aedda5e47ba9f18428e2ffd3cf002b.Add(key, impuestoincluido ? -Convert.ToDouble(f["total"]) : fcuota);
                    else {
                        if (impuestoincluido)
                            ca9aedda5e47ba9f18428e2ffd3cf002b[key] -= Convert.ToDouble(f["total"]);
                        else /*Si no esta incluido el impuesto return sera igual a dev1 + iva*/
                            ca9aedda5e47ba9f18428e2ffd3cf002b[key] += fcuota;
                    }
                }

            }
            f.Close();
            return s;
        }
        public double ObtenerEmisionDeVales() {
            string sSql;
            DataTableReader f;
            double otrosD = 0;
            sSql = "SELECT SUM(total) AS total FROM cobros WHERE left(nombre,4)='VALE' AND fecha>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND fecha<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'";
            sSql = Convert.ToString(sSql + Interaction.IIf(cbc4b14f7b4acceee9855c173596df533 > -1, " AND local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "", ""));
            if (cb21fd3a952639b29dbc63dae2c1cd709 > -1) {
                sSql = sSql + " and cinterno=" + Convert.ToString(cb21fd3a952639b29dbc63dae2c1cd709) + " and local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "";
            }
            if (c8d1ede3f7ae256bcf4f48d643fbae84f != "") {
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "' and db2tmyiva.ei12rpej='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "'";
            }
            sSql += "";
            f = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            while (f.Read())
                otrosD += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
            f.Close();
            return otrosD;
        }
        public string ObtenerCobrosValesDescuento() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            sSql = Convert.ToString("SELECT SUM(total) AS total FROM cobros_sin_vale WHERE fecha>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND fecha<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'" + Interaction.IIf(cbc4b14f7b4acceee9855c173596df533 > -1, " AND local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "", ""));

            if (c8d1ede3f7ae256bcf4f48d643fbae84f != "")
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "'";

            f = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            // A SUM query always returns one row, so the else branch runs only if the reader is
            // empty; an all-null sum adds no line at all.
            if (f.Read()) {
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"]))) {
                    // The IIf null checks repeat the guard above and always take the f["total"]
                    // branch here.
                    s = s + TextoDetalle(Convert.ToString(0), "Descuento por VALE", Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"])), c41c60928262f1950709ab02df6106031, true) + "<br>";
                    c078889b4075bdb91c6df7e9f8aa1628e += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                }
            } else
                s = s + TextoDetalle(Convert.ToString(0), "Descuento por VALE", 0, c41c60928262f1950709ab02df6106031, true) + "<br>";

            f.Close();
            return s;
        }
        /// <summary>
        /// Returns the deferred total as text; this query filters by emision dates only, not by
        /// store or cinterno, and a null sum becomes 0.
        /// </summary>
        public string Obtenerdeudaspendientes() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            double deudasaplazadas = 0;
            sSql = "SELECT SUM(total) AS total FROM cobros_aplazados WHERE emision>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND emision<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'";
            f = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            if (f.Read())
                deudasaplazadas = Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
            f.Close();
            return Convert.ToString(deudasaplazadas);
        }
        /// <summary>
        /// Adds the gift-card total to the same running total used by voucher discounts and debt
        /// collections, and also returns it for the caller; the reader is not closed here.
        /// </summary>
        public double ObtenerCobrosTRegalo() {
            //Arqueo ingresos no refleja los cobros de tarjeta regalo pero si los cobros tarjeta normales, por ello incluimos esto
            string sSql = "";
            DataTableReader f;
            string s = "";
            double cobrosTR = 0;
            sSql = Convert.ToString("SELECT SUM(total) AS total FROM cobros WHERE tr=1 AND fecha>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND fecha<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'" + Interaction.IIf(cbc4b14f7b4acceee9855c173596df533 > -1, " AND local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "", ""));

            if (c8d1ede3f7ae256bcf4f48d643fbae84f != "")
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "'";

            f = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            if (f.Read()) {
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"]))) {
                    cobrosTR += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                    c078889b4075bdb91c6df7e9f8aa1628e += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                }
            }
            return cobrosTR;
        }
        /// <summary>
        /// Each debt collection joined to its sale becomes an HTML line and is added to the running
        /// collections total; the reader is not closed here.
        /// </summary>
        public string ObtenerCobrosDeudas() {
            string sSql = "";
            DataTableReader rs;
            string s = "";
            sSql = Convert.ToString("SELECT cobros_deudas.* FROM cobros_deudas INNER JOIN cobros on cobros_deudas.numventa=cobros.cinterno WHERE cobros_deudas.fecha>='" + Strings.Format(c6adbb3bd3dd44093c167f05a818ddbaa, cdbf850e1aeafe8536fbc760d99945b4d) + "' AND cobros_deudas.fecha<='" + Strings.Format(cfe3742387d4d158cc383b00a5d2ce8db, cdbf850e1aeafe8536fbc760d99945b4d) + "'" + Interaction.IIf(cbc4b14f7b4acceee9855c173596df533 > -1, " AND cobros_deudas.local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "", ""));
            if (cb21fd3a952639b29dbc63dae2c1cd709 > -1)
                sSql = sSql + " and cobros_deudas.cinterno=" + Convert.ToString(cb21fd3a952639b29dbc63dae2c1cd709) + " and cobros_deudas.local=" + Convert.ToString(cbc4b14f7b4acceee9855c173596df533) + "";
            if (c8d1ede3f7ae256bcf4f48d643fbae84f != "")
                sSql = sSql + " and cobros_deudas.db2tmyiva.ei12bpemp='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "' and cobros_deudas.db2tmyiva.ei12rpej='" + c8d1ede3f7ae256bcf4f48d643fbae84f.Replace("'", "''") + "'";
            sSql += "";

            rs = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader(sSql);
            while (rs.Read()) {
                s = s + TextoDetalle(Convert.ToString(rs["nombre"]), "Cobros Deudas", Convert.ToDouble(rs["total"]), c41c60928262f1950709ab02df6106031, false) + "<br>";
                c078889b4075bdb91c6df7e9f8aa1628e += Convert.ToDouble(rs["total"]);

                // A debt row whose cinterno equals 3 is treated as a voucher payment: its nombre
                // is matched against cobros.pagovale and each matching sale's total is added to
                // the per-document balance keyed by that sale's nombre, not by DatosFactura.
                if (Convert.ToDouble(rs["cinterno"]) == 3) {
                    //Pagos con vale, en cobro_deudas no se guardan este tipo de pagos asique hay que ir a la tabla cobros
                    DataTableReader rsvales = c2d6e5dabdf7328c5b29a691c69f75f72.ConsultaBD_DataTableReader("SELECT * FROM cobros WHERE pagovale='" + Convert.ToString(rs["nombre"]).Replace("'", "''") + "'");
                    while (rsvales.Read()) {
                        string key = Convert.ToString(rsvales["nombre"]);
                        if (!ca9aedda5e47ba9f18428e2ffd3cf002b.Keys.Contains(key))
                            ca9aedda5e47ba9f18428e2ffd3cf002b.Add(key, Convert.ToDouble(rsvales["total"]));
                        else {
                            ca9aedda5e47ba9f18428e2ffd3cf002b[key] += Convert.ToDouble(rsvales["total"]);
                        }
                    }

                } else if (Convert.ToDouble(rs["saldo"]) > 0) {
                    string key = Funciones.DatosFactura(c2d6e5dabdf7328c5b29a691c69f75f72, Convert.ToInt64(rs["cinterno"]));
                    if (!ca9aedda5e47ba9f18428e2ffd3cf002b.Keys.Contains(key))
                        ca9aedda5e47ba9f18428e2ffd3cf002b.Add(key, Convert.ToDouble(rs["total"]));
                    else {
                        ca9aedda5e47ba9f18428e2ffd3cf002b[key] += Convert.ToDouble(rs["total"]);
                    }
                }
            }
            return s;
        }
	}
}
