/*
 * Builds the refund, voucher and debt-payment sections of a cash count for the period fechaDesde
 * to fechaHasta. Each method queries one table through conexionDatos and reads it with a
 * DataTableReader. The string-returning methods give HTML fragments, one TextoDetalle line per row
 * followed by <br>, while the double-returning ones give plain sums. Several methods also add into
 * the shared fields totalDevoluciones and totalCobros, and ObtenerDevoluciones and
 * ObtenerCobrosDeudas both accumulate per-document amounts in saldoDocumentos, so calling a method
 * twice counts its rows twice.
 */
using System;
using System.Linq;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;

namespace Listados_Caja_Ventas_Tpv {
	public partial class Listados_Caja {

        /// <summary>
        /// Lists each refund in the period as a detail line and sums the refunds into
        /// totalDevoluciones. With impuestoincluido the line shows the negated total while the
        /// running sum gets the total as stored; otherwise both use fcuota.
        /// </summary>
        public string ObtenerDevoluciones() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            double ftotal = 0, fcuota = 0;
            // Both dates are formatted with formatoFechaConsulta and compared inclusively. A
            // negative codTienda means every store; Interaction.IIf builds the store clause either
            // way but uses it only when codTienda > -1.
            sSql = "SELECT * FROM devoluciones WHERE fecha>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND fecha<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'";
            sSql += Interaction.IIf(codTienda > -1, " AND local=" + Convert.ToString(codTienda) + "", "");
            // A single document is picked by cinterno and also by local compared with codTienda,
            // so with codTienda at -1 only rows whose local is -1 can match.
            if (codDocumento > -1) {
                sSql = sSql + " and cinterno=" + Convert.ToString(codDocumento) + " and local=" + Convert.ToString(codTienda) + "";
            }
            // Single quotes in filtroEmpresa are doubled so the value stays inside its SQL
            // literal, and the same value is compared with both company columns.
            if (filtroEmpresa != "") {
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + filtroEmpresa.Replace("'", "''") + "' and db2tmyiva.ei12rpej='" + filtroEmpresa.Replace("'", "''") + "'";
            }
            // Ordering by entry time keeps the detail lines in the order the refunds were entered.
            sSql += " ORDER BY fyhoraentrada";

            f = conexionDatos.ConsultaBD_DataTableReader(sSql);
            while (f.Read()) {
                if (impuestoincluido) {
                    s = s + TextoDetalle(Convert.ToString(f["nombre"]), "Devoluciones", -Convert.ToDouble(f["total"]), moneda, false) + "<br>";
                    totalDevoluciones += Convert.ToDouble(f["total"]);
                } else {
                    ftotal = Convert.ToDouble(f["total"]);
                    // Without included tax the amount is the refund total less iva, negated: a
                    // total of 100 with iva 21 gives fcuota = -100 + 21 = -79.
                    fcuota = -ftotal + Convert.ToDouble(f["iva"]);
                    s = s + TextoDetalle(Convert.ToString(f["nombre"]), "Devoluciones", fcuota, moneda, false) + "<br>";
                    totalDevoluciones += fcuota;
                }

                // Only refunds with a positive saldo touch saldoDocumentos. The key is the text
                // Funciones.DatosFactura returns for the refund's cinterno, so several refunds of
                // one document share an entry.
                if (Convert.ToDouble(f["saldo"]) > 0) {
                    string key = Funciones.DatosFactura(conexionDatos, Convert.ToInt64(f["cinterno"]));
                    // Every refund for a document subtracts total when tax is included, or adds
                    // the negative fcuota otherwise, so the first entry and the rest move in the
                    // same direction.
                    if (!saldoDocumentos.Keys.Contains(key))
                        saldoDocumentos.Add(key, impuestoincluido ? -Convert.ToDouble(f["total"]) : fcuota);
                    else {
                        if (impuestoincluido)
                            saldoDocumentos[key] -= Convert.ToDouble(f["total"]);
                        else /*Si no esta incluido el impuesto return sera igual a dev1 + iva*/
                            saldoDocumentos[key] += fcuota;
                    }
                }

            }
            f.Close();
            return s;
        }
        /// <summary>
        /// Returns the summed total of cobros rows whose nombre starts with VALE in the period,
        /// with the same store, document and company filters as ObtenerDevoluciones. No shared
        /// total changes here.
        /// </summary>
        public double ObtenerEmisionDeVales() {
            string sSql;
            DataTableReader f;
            double otrosD = 0;
            sSql = "SELECT SUM(total) AS total FROM cobros WHERE left(nombre,4)='VALE' AND fecha>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND fecha<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'";
            sSql = sSql + Interaction.IIf(codTienda > -1, " AND local=" + Convert.ToString(codTienda) + "", "");
            if (codDocumento > -1) {
                sSql = sSql + " and cinterno=" + Convert.ToString(codDocumento) + " and local=" + Convert.ToString(codTienda) + "";
            }
            if (filtroEmpresa != "") {
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + filtroEmpresa.Replace("'", "''") + "' and db2tmyiva.ei12rpej='" + filtroEmpresa.Replace("'", "''") + "'";
            }
            sSql += "";
            f = conexionDatos.ConsultaBD_DataTableReader(sSql);
            // SUM yields one row, holding NULL when nothing matches, and that NULL is counted as
            // 0.
            while (f.Read())
                otrosD += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
            f.Close();
            return otrosD;
        }
        /// <summary>
        /// Emits one Descuento por VALE line from the summed cobros_sin_vale total and adds that
        /// total to totalCobros. Only the store and the first company column filter it;
        /// codDocumento is not applied.
        /// </summary>
        public string ObtenerCobrosValesDescuento() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            sSql = "SELECT SUM(total) AS total FROM cobros_sin_vale WHERE fecha>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND fecha<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'" + Interaction.IIf(codTienda > -1, " AND local=" + Convert.ToString(codTienda) + "", "");

            if (filtroEmpresa != "")
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + filtroEmpresa.Replace("'", "''") + "'";

            f = conexionDatos.ConsultaBD_DataTableReader(sSql);
            // When the row exists but the sum is NULL nothing is appended; the zero line is
            // written only when no row comes back at all.
            if (f.Read()) {
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"]))) {
                    s = s + TextoDetalle(Convert.ToString(0), "Descuento por VALE", Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"])), moneda, true) + "<br>";
                    totalCobros += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                }
            } else
                s = s + TextoDetalle(Convert.ToString(0), "Descuento por VALE", 0, moneda, true) + "<br>";

            f.Close();
            return s;
        }
        /// <summary>
        /// Sums cobros_aplazados by emission date alone, with no store, document or company filter.
        /// A NULL sum gives 0, and the result is returned as text through Convert.ToString, so its
        /// decimal separator follows the current culture.
        /// </summary>
        public string Obtenerdeudaspendientes() {
            string sSql = "";
            DataTableReader f;
            string s = "";
            double deudasaplazadas = 0;
            sSql = "SELECT SUM(total) AS total FROM cobros_aplazados WHERE emision>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND emision<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'";
            f = conexionDatos.ConsultaBD_DataTableReader(sSql);
            if (f.Read())
                deudasaplazadas = Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
            f.Close();
            return Convert.ToString(deudasaplazadas);
        }
        /// <summary>
        /// Returns the period's gift card charges (tr=1) and adds the same amount to totalCobros,
        /// so the amount reaches totalCobros here as well as through the return value.
        /// </summary>
        public double ObtenerCobrosTRegalo() {
            //Arqueo ingresos no refleja los cobros de tarjeta regalo pero si los cobros tarjeta normales, por ello incluimos esto
            string sSql = "";
            DataTableReader f;
            string s = "";
            double cobrosTR = 0;
            sSql = "SELECT SUM(total) AS total FROM cobros WHERE tr=1 AND fecha>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND fecha<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'" + Interaction.IIf(codTienda > -1, " AND local=" + Convert.ToString(codTienda) + "", "");

            if (filtroEmpresa != "")
                sSql = sSql + " and db2tmyiva.ei12bpemp='" + filtroEmpresa.Replace("'", "''") + "'";

            f = conexionDatos.ConsultaBD_DataTableReader(sSql);
            if (f.Read()) {
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"]))) {
                    cobrosTR += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                    totalCobros += Convert.ToDouble(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(f["total"])), 0, f["total"]));
                }
            }
            return cobrosTR;
        }
        /// <summary>
        /// Lists each debt payment in the period as a detail line, adds its total to totalCobros,
        /// and then records it against a document in saldoDocumentos.
        /// </summary>
        public string ObtenerCobrosDeudas() {
            string sSql = "";
            DataTableReader rs;
            string s = "";
            // The inner join keeps only debt payments whose numventa matches a cobros cinterno,
            // and it repeats a payment once for each matching cobros row.
            sSql = "SELECT cobros_deudas.* FROM cobros_deudas INNER JOIN cobros on cobros_deudas.numventa=cobros.cinterno WHERE cobros_deudas.fecha>='" + Strings.Format(fechaDesde, formatoFechaConsulta) + "' AND cobros_deudas.fecha<='" + Strings.Format(fechaHasta, formatoFechaConsulta) + "'" + Interaction.IIf(codTienda > -1, " AND cobros_deudas.local=" + Convert.ToString(codTienda) + "", "");
            if (codDocumento > -1)
                sSql = sSql + " and cobros_deudas.cinterno=" + Convert.ToString(codDocumento) + " and cobros_deudas.local=" + Convert.ToString(codTienda) + "";
            if (filtroEmpresa != "")
                sSql = sSql + " and cobros_deudas.db2tmyiva.ei12bpemp='" + filtroEmpresa.Replace("'", "''") + "' and cobros_deudas.db2tmyiva.ei12rpej='" + filtroEmpresa.Replace("'", "''") + "'";
            sSql += "";

            rs = conexionDatos.ConsultaBD_DataTableReader(sSql);
            while (rs.Read()) {
                s = s + TextoDetalle(Convert.ToString(rs["nombre"]), "Cobros Deudas", Convert.ToDouble(rs["total"]), moneda, false) + "<br>";
                totalCobros += Convert.ToDouble(rs["total"]);

                if (Convert.ToDouble(rs["cinterno"]) == 3) {
                    //Pagos con vale, en cobro_deudas no se guardan este tipo de pagos asique hay que ir a la tabla cobros
                    DataTableReader rsvales = conexionDatos.ConsultaBD_DataTableReader("SELECT * FROM cobros WHERE pagovale='" + Convert.ToString(rs["nombre"]).Replace("'", "''") + "'");
                    while (rsvales.Read()) {
                        string key = Convert.ToString(rsvales["nombre"]);
                        if (!saldoDocumentos.Keys.Contains(key))
                            saldoDocumentos.Add(key, Convert.ToDouble(rsvales["total"]));
                        else {
                            saldoDocumentos[key] += Convert.ToDouble(rsvales["total"]);
                        }
                    }

                } else if (Convert.ToDouble(rs["saldo"]) > 0) {
                    // Other payments with a positive saldo go under the DatosFactura key and add
                    // their positive total. Refunds in ObtenerDevoluciones move the same keys
                    // downward.
                    string key = Funciones.DatosFactura(conexionDatos, Convert.ToInt64(rs["cinterno"]));
                    if (!saldoDocumentos.Keys.Contains(key))
                        saldoDocumentos.Add(key, Convert.ToDouble(rs["total"]));
                    else {
                        saldoDocumentos[key] += Convert.ToDouble(rs["total"]);
                    }
                }
            }
            return s;
        }
	}
}
