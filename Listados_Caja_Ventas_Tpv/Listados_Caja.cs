/*
 * Fills the report table Listad_EmisionValesDesc for the date range FInicio to FFin, with one
 * method each for discount vouchers, gift cards and credit notes. Each listing method first
 * empties the table through ConBD, then reads source rows through ConBDEmp and writes one report
 * row per source row. Last, it appends a header row whose Motivo packs the company, espacio and
 * both dates, separated by '#'. Since every listing starts by deleting the whole table, only the
 * most recent listing remains in it. TextoSQL prepares each text value for the quoted literals in
 * the INSERT statements.
 */
using System;
using System.Data;
using System.Data.OleDb;
using Utilidades;
using Microsoft.VisualBasic;
using Strings = Microsoft.VisualBasic.Strings;
using Conversion = Microsoft.VisualBasic.Conversion;
using Information = Microsoft.VisualBasic.Information;
using Microsoft.VisualBasic.CompilerServices;

namespace Listados_Caja_Ventas_Tpv
{
    public partial class Listados_Caja
    {
        /// <summary>
        /// Copies each TiketDescTemporada row dated within the range into the report table, ordered
        /// by date and then by ticket id.
        /// </summary>
        public void CrearListadoEmisionValesDescuento()
        {
            // Without this delete, rows from an earlier listing would mix with the new ones.
            int Reg = ConBD.GrabacionBD("DELETE * FROM Listad_EmisionValesDesc");

            string SQL_HCD;

            // Dates go into '#' literals formatted with FormatFecha, and both bounds are
            // inclusive.
            SQL_HCD = "SELECT IdtiketTemporada,FecCac,NomTrab,ApeTrab,NumTarj,CantVale,ValeCobrado,VendRea,VendPar," 
                      + "ValEmi,ValCanj,ValRest,ValImpDet,ValEnvDevol,ValFalDevol,Motivo from TiketDescTemporada where FecCac >= " 
                      + "#" + Strings.Format(FInicio, FormatFecha) + "# and FecCac<= " + "#" + Strings.Format(FFin, FormatFecha) + "# ORDER BY FecCac,IdtiketTemporada";

            DataTableReader DR_Ventas = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
            while (DR_Ventas.Read())
            {
                string Mot = "";
                // A null Motivo leaves Mot empty; otherwise the reason is prefixed with the fixed
                // phrase.
                if (!Information.IsDBNull(DR_Ventas["Motivo"]))
                    Mot = Conversions.ToString(Operators.ConcatenateObject("Se Entrega Vale por Expediente ", DR_Ventas["Motivo"]));
                string NomTrabIniline = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(DR_Ventas["NomTrab"], " "), DR_Ventas["ApeTrab"]));
                // A name and surname that are both blank trim to "" and are shown as "---"; "Ana"
                // with a blank surname stays "Ana ".
                if (Strings.Trim(NomTrabIniline) == "")
                    NomTrabIniline = "---";
                // Every value, numeric or date included, is written as quoted text through
                // TextoSQL, so null fields become empty strings.
                ConBD.GrabacionBD("INSERT INTO Listad_EmisionValesDesc ( IdFicTemporada, FecCac, NomApeTrab, NumTarj, CantVale, ValeCobrado, VendRea, VendPar, ValEmi, ValCanj, ValRest, ValImpDet, ValEnvDevol, ValFalDevol, Motivo ) values ('" + TextoSQL(DR_Ventas["IdtiketTemporada"]) + "','" + TextoSQL(DR_Ventas["FecCac"]) + "','" + TextoSQL(NomTrabIniline) + "','" + TextoSQL(DR_Ventas["NumTarj"]) + "','" + TextoSQL(DR_Ventas["CantVale"]) + "','" + TextoSQL(DR_Ventas["ValeCobrado"]) + "','" + TextoSQL(DR_Ventas["VendRea"]) + "','" + TextoSQL(DR_Ventas["VendPar"]) + "','" + TextoSQL(DR_Ventas["ValEmi"]) + "','" + TextoSQL(DR_Ventas["ValCanj"]) + "','" + TextoSQL(DR_Ventas["ValRest"]) + "','" + TextoSQL(DR_Ventas["ValImpDet"]) + "','" + TextoSQL(DR_Ventas["ValEnvDevol"]) + "','" + TextoSQL(DR_Ventas["ValFalDevol"]) + "','" + TextoSQL(Mot) + "')");
            }

            // '@' in the company text is swapped for '&', so it does not appear in the header
            // fields.
            int CR = ConBD.GrabacionBD("INSERT INTO Listad_EmisionValesDesc (Motivo) VALUES('CabListVenTemporada#" + ObjetEmpGral.Replace("@", "&") + "#" + espacio + "#" + FInicio.ToShortDateString() + "#" + FFin.ToShortDateString() + "#')");

        }

        /// <summary>
        /// Builds the gift card listing from TARJETA_REGALO in two passes over the same date range,
        /// then adds the standard header row.
        /// </summary>
        public void CrearListadoTarjetaRegalo()
        {
            int Reg = ConBD.GrabacionBD("DELETE * FROM Listad_EmisionValesDesc");

            // Grouping on every selected column collapses rows that are identical in all of them.
            string SQL_HCD = "SELECT ImporteEntr,GastGestion,ValorTotalEntr,FechaEmision,Codigo,Motivo,"
                             + "Nombre,Apelidos,NumTarjeta,importeRecup,IdTarjReg"
                             + " from TARJETA_REGALO where FechaEmision >= " + "#" + Strings.Format(FInicio, FormatFecha) + "# AND"
                             + " FechaEmision <= " + "#" + Strings.Format(FFin, FormatFecha) + "# GROUP BY importeRecup,ImporteEntr,GastGestion,ValorTotalEntr,FechaEmision,Codigo,Motivo,"
                             + "Nombre,Apelidos,NumTarjeta,IdTarjReg ORDER BY FechaEmision,Codigo";
            DataTableReader DR_Ventas = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
            while (DR_Ventas.Read())
            {
                int IdTRegalo = Conversions.ToInteger(DR_Ventas["IdTarjReg"]);
                double importeRecup = Conversions.ToDouble(DR_Ventas["importeRecup"]);

                // First-pass rows carry only Motivo as "IdTarjReg**importeRecup" and the card's
                // reason in OrigenDestino; card 7 with 12.5 recovered gives "7**12.5".
                int CR = ConBD.GrabacionBD(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject("INSERT INTO Listad_EmisionValesDesc ( Motivo,OrigenDestino ) VALUES('" + Conversions.ToString(IdTRegalo) + "**" + Conversions.ToString(importeRecup) + "','", TextoSQL(DR_Ventas["Motivo"])), "')")));
            }
            // The second pass adds Estado and uses DISTINCT, writing a full detail row for each
            // distinct card record.
            SQL_HCD = "SELECT DISTINCT IdTarjReg,ImporteEntr,GastGestion,ValorTotalEntr,FechaEmision,Codigo,Motivo,"
                      + "Nombre,Apelidos,NumTarjeta,Estado,importeRecup from TARJETA_REGALO where FechaEmision >= " + "#" + Strings.Format(FInicio, FormatFecha) + "# AND"
                      + " FechaEmision <= " + "#" + Strings.Format(FFin, FormatFecha) + "# ORDER BY FechaEmision,Codigo";
            DataTableReader DR_Regalo = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
            while (DR_Regalo.Read())
            {
                int IdRegalo = Conversions.ToInteger(DR_Regalo["IdTarjReg"]);
                int Codigo = Conversions.ToInteger(DR_Regalo["Codigo"]);
                double importeRecup = Conversions.ToDouble(DR_Regalo["importeRecup"]);
                double ImporteEntr = Conversions.ToDouble(DR_Regalo["ImporteEntr"]);
                string Nombre = Conversions.ToString(DR_Regalo["Nombre"]);
                string Apellidos = Conversions.ToString(DR_Regalo["Apelidos"]);
                string Estado = Conversions.ToString(DR_Regalo["Estado"]);
                // IdFicTemporada holds "IdTarjReg**Codigo", ValEmi the recovered amount, ValCanj
                // the amount delivered, and OrigenDestino the card status.
                ConBD.GrabacionBD("INSERT INTO Listad_EmisionValesDesc ( IdFicTemporada,ValEmi,ValCanj,FecCac,NumTarj,NomApeTrab,Motivo,OrigenDestino) values ('" + Conversions.ToString(IdRegalo) + "**" + Conversions.ToString(Codigo) + "','" + Conversions.ToString(importeRecup) + "','" + Conversions.ToString(ImporteEntr) + "','" + TextoSQL(DR_Regalo["FechaEmision"]) + "','" + TextoSQL(DR_Regalo["NumTarjeta"]) + "','" + TextoSQL(Nombre + " " + Apellidos) + "','" + TextoSQL(DR_Regalo["Motivo"]) + "','" + TextoSQL(Estado) + "')");
            }
            ConBD.GrabacionBD("INSERT INTO Listad_EmisionValesDesc (Motivo) VALUES('CabListVenTemporada#" + ObjetEmpGral.Replace("@", "&") + "#" + espacio + "#" + FInicio.ToShortDateString() + "#" + FFin.ToShortDateString() + "#')");

        }

        /// <summary>
        /// Lists credited invoice lines in the range and totals their net amounts by invoice type,
        /// and counts voucher returns for the header row.
        /// </summary>
        public void CrearListadoAbonos()
        {
            // Running totals for invoice types A, B and E, and the count of returns with a
            // voucher.
            double TForfeitConCargo = 0;
            double TForfeitSinCargo = 0;
            double TEliminados = 0;
            long NDevoluciones = 0;
            int Reg = ConBD.GrabacionBD("DELETE * FROM Listad_EmisionValesDesc");

            string SQL_HCD;

            DataTable TABLA = new DataTable();
            // The adapter works on the ObjetBDConMas connection. Fill loads the just-emptied table
            // so TABLA gets its columns, and the builder's insert command lets Update write the
            // new rows.
            OleDbDataAdapter adaptador = new OleDbDataAdapter("Select * from Listad_EmisionValesDesc", ObjetBDConMas);
            OleDbCommandBuilder comBld = new OleDbCommandBuilder(adaptador);
            adaptador.InsertCommand = comBld.GetInsertCommand(true);
            int A = adaptador.Fill(TABLA);

            SQL_HCD = "SELECT ARTICULOS.DESCRIPCIO,LIN_FACTURA_CLI.UNIDADES,LIN_FACTURA_CLI.IMPORTE,LIN_FACTURA_CLI.IVA,"
                      + "LIN_FACTURA_CLI.CODARTICULO,LIN_FACTURA_CLI.NUMSERIE,LIN_FACTURA_CLI.OBSERVACIONES,"
                      + "LIN_FACTURA_CLI.IDTIKET_2,LIN_FACTURA_CLI.REFERENCIA_PARTICULAR,LIN_FACTURA_CLI.Abonado  FROM LIN_FACTURA_CLI INNER JOIN ARTICULOS"
                      + " ON LIN_FACTURA_CLI.CODARTICULO=ARTICULOS.CODARTICULO WHERE LIN_FACTURA_CLI.FECACTUALIZACION >=#"
                      + Strings.Format(FInicio, FormatFecha) + "# AND LIN_FACTURA_CLI.FECACTUALIZACION <= #" + Strings.Format(FFin, FormatFecha)
                      + "# and Abonado ='T'";
            // The swap must run before ORDER BY is appended; it renames every occurrence,
            // including the column prefixes.
            if (vsnVis)
                SQL_HCD = SQL_HCD.Replace("LIN_FACTURA_CLI", "LIN_FACTURA_CLI_VIS");
            SQL_HCD += " ORDER BY DESCRIPCIO";

            DataTableReader DR_Ventas = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);

            while (DR_Ventas.Read())
            {
                // The invoice number is appended without quotes, so NUMFACTURA is matched as a
                // number.
                SQL_HCD = Conversions.ToString(Operators.ConcatenateObject("SELECT  NUMFACTURA,TIPOIVA,NOMFPAGO,NUMABONO,IMPORTE,OBSERVACIONES,TIPOFACTURA  from CABECERA_FACTURA_CLI WHERE NUMFACTURA = ", DR_Ventas["IDTIKET_2"]));
                DataTableReader DR_Cabecera = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
                // A report row is added for each matching header, so two credited lines of one
                // invoice list its header twice.
                while (DR_Cabecera.Read())
                {
                    DataRow Rw = TABLA.NewRow();

                    bool abo = Conversions.ToBoolean(DR_Ventas["Abonado"]);
                    // For IMPORTE 100 and TipoIva -21: iva is 21; when Abonado is true,
                    // ImporteNeto is 100 and IMPORTERECAMBIO 79; otherwise 121 and 100.
                    double iva = Math.Abs(Conversions.ToDouble(DR_Cabecera["TipoIva"]));
                    double ImporteNeto = Conversions.ToDouble(Interaction.IIf(abo, DR_Cabecera["IMPORTE"],
                                                                                     Operators.AddObject(DR_Cabecera["IMPORTE"], iva)));
                    // Columns are filled by position in the report layout, not by name: IMPORTE
                    // receives the description, NOMFPAGO the Abonado flag.
                    Rw["NUMSERIE"] = DR_Ventas["NumSerie"];
                    Rw["NUMFACTURA"] = DR_Ventas["IDTIKET_2"];
                    Rw["NOMFPAGO"] = DR_Ventas["Abonado"];
                    Rw["IMPORTE"] = DR_Ventas["DESCRIPCIO"];
                    Rw["CODARTICULO"] = Manipular.FormatoMoneda(ConBDEmp, Conversions.ToLong(DR_Ventas["CODARTICULO"]));
                    // Mid is 1-based, so this keeps the first 120 characters of the observations.
                    Rw["IMPORTELIQUIDO"] = Strings.Mid(Conversions.ToString(DR_Cabecera["OBSERVACIONES"]), 1, 120);
                    Rw["IMPORTERECAMBIO"] = Interaction.IIf(abo, Operators.SubtractObject(DR_Cabecera["IMPORTE"], iva),
                                                                         DR_Cabecera["IMPORTE"]);
                    Rw["CajaLinea"] = iva;
                    Rw["ImporteEnt"] = ImporteNeto;
                    Rw["TArticulo"] = DR_Cabecera["NumAbono"];
                    // Rows stay in memory until the single Update call below.
                    TABLA.Rows.Add(Rw);
                    object TipoFactura = DR_Cabecera["TIPOFACTURA"];
                    // The comparison is binary, so the type letter must be uppercase; types other
                    // than A, B or E are still listed but add to no total.
                    if (Operators.ConditionalCompareObjectEqual(TipoFactura, "B", false))
                        TForfeitSinCargo += ImporteNeto;
                    else
                    {
                        if (Operators.ConditionalCompareObjectEqual(TipoFactura, "A", false))
                            TForfeitConCargo += ImporteNeto;
                        else
                        {
                            if (Operators.ConditionalCompareObjectEqual(TipoFactura, "E", false))
                                TEliminados += ImporteNeto;
                        }
                    }
                }
                // Each header reader is closed before the next line's query.
                DR_Cabecera.Close();
            }
            DR_Ventas.Close();
            // Update sends every row added to TABLA as an INSERT through the generated command.
            A = adaptador.Update(TABLA);

            TABLA.Dispose();
            comBld.Dispose();
            adaptador.Dispose();

            // Counts tickets in the range; the Vale filter is appended after the table swap.
            SQL_HCD = "SELECT count(IdTiket_2) as TotalDev FROM IVADEV_FICTICIO_CLI" + " WHERE FECACTUALIZACION >= " + "#" + Strings.Format(FInicio, FormatFecha) + "# AND FECACTUALIZACION <= " + "#" + Strings.Format(FFin, FormatFecha) + "#";
            if (vsnVis)
                SQL_HCD = SQL_HCD.Replace("IVADEV_FICTICIO_CLI", "IVADEV_FICTICIO_CLI_VIS");
            SQL_HCD += " and Vale= 'T'";

            DR_Ventas = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
            // A null count becomes 0, and no row leaves NDevoluciones at 0.
            if (DR_Ventas.Read())
                NDevoluciones = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(DR_Ventas["TotalDev"]), 0,
                                                                    DR_Ventas["TotalDev"]));

            // The header's Motivo packs the company, espacio, both dates, the type A, B and E
            // totals and the return count, and the other columns get 0 or "---".
            SQL_HCD = "INSERT INTO Listad_EmisionValesDesc (Motivo,OrigenDestino,ValEmi,ValCanj,FecCac,NumTarj,CantVale,"
                      + "ValeCobrado,NomApeTrab) values("
                      + "'CablistDev#" + ObjetEmpGral + "#" + espacio + "#" + FInicio.ToShortDateString() + "#" + FFin.ToShortDateString() + "#" + Conversions.ToString(TForfeitConCargo) + "#" + Conversions.ToString(TForfeitSinCargo) + "#" + Conversions.ToString(TEliminados) + "#" + Conversions.ToString(NDevoluciones) + "#" + "',0,0,0,0,0,'---')";
            int CR = ConBD.GrabacionBD(SQL_HCD);
        }

        /// <summary>
        /// Returns "" for null or DBNull; otherwise doubles each apostrophe so the value fits
        /// inside a quoted SQL literal, turning O'Neil into O''Neil.
        /// </summary>
        private static string TextoSQL(object valor)
        {
            if (valor == null || Information.IsDBNull(valor))
                return "";
            return Conversions.ToString(valor).Replace("'", "''");
        }

        /// <summary>
        /// Returns the payment method of the newest FPAGO row for the given credit note, prefixed
        /// by a comma, as in ",CASH". Returns "" when numAbono is not greater than -1 or when no
        /// row matches, so 0 is still looked up.
        /// </summary>
        public string ObtenerNomFPagoAbono(object numAbono)
        {
            string DesFpago = "";

            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectGreater(numAbono, -1, false)))
            {
                // FPago is already filtered to non-null values, so the DBNull check below only
                // guards the read.
                string SQL_HCD = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject("SELECT * FROM FPAGO WHERE N_ABONO=", numAbono), " AND FPAGO.FPAGO Is Not Null"), " ORDER BY FECHA DESC"));
                DataTableReader DR_FPago = ConBDEmp.ConsultaBD_DataTableReader(SQL_HCD);
                if (DR_FPago.Read())
                    DesFpago = Conversions.ToString(Interaction.IIf(Information.IsDBNull(DR_FPago["FPago"]), "", Operators.ConcatenateObject(",", DR_FPago["FPago"])));
            }

            return DesFpago;
        }
    }
}
