using System;
using System.Data;
using System.Data.OleDb;
using Microsoft.VisualBasic;

namespace Listados_Caja_Ventas_Tpv
{
    /// <summary>Reads of the listings: one value by parameters, the program's taxes (Impuestos) and translations (Traducciones).</summary>
    internal static class Consultas
    {
        internal static object Valor(ConexionBD bd, string sql, params object[] valores)
        {
            if (bd._conexion.State != ConnectionState.Open) bd._conexion.Open();
            using (OleDbCommand cmd = new OleDbCommand(sql, bd._conexion))
            {
                foreach (object v in valores) cmd.Parameters.Add(new OleDbParameter("", v));
                object r = cmd.ExecuteScalar();
                return r == null || Convert.IsDBNull(r) ? null : r;
            }
        }

        /// <summary>The text in the session's language (UltimaConexion) of a text of the listings; the text itself when it has none.</summary>
        internal static string Traducir(ConexionBD bd, string texto)
        {
            object t = Valor(bd, "SELECT Texto FROM Traducciones WHERE Formulario = 'Listados' AND Control = ? AND Idioma = (SELECT Idioma FROM UltimaConexion)", texto);
            return t == null ? texto : Convert.ToString(t);
        }
    }

    /// <summary>Lookups of the receipt-format cash listing: tax rates and translated labels.</summary>
    internal static class ConsultasCajaPermanente
    {
        /// <summary>Puts in valor the rate of the tax type codigo and says whether it exists; avisar is not used.</summary>
        internal static bool BuscarValorBD_Numerico(ConexionBD bd, long codigo, ref double valor, bool avisar)
        {
            object v = Consultas.Valor(bd, "SELECT Valor FROM Impuestos WHERE Codigo = ?", codigo);
            if (v == null) return false;
            valor = Convert.ToDouble(v);
            return true;
        }

        /// <summary>The description of the tax type codigo ("" when there is none).</summary>
        internal static object DescripcionIva(ConexionBD bd, long codigo)
        {
            return Consultas.Valor(bd, "SELECT Nombre FROM Impuestos WHERE Codigo = ?", codigo) ?? "";
        }

        internal static object Traducir(ConexionBD bd, string texto)
        {
            return Consultas.Traducir(bd, texto);
        }
    }

    /// <summary>Amounts as money.</summary>
    internal static class Manipular
    {
        /// <summary>The amount in the currency format of the session's culture; the data file is not read.</summary>
        internal static object FormatoMoneda(ConexionBD bd, long importe)
        {
            return Strings.FormatCurrency(importe);
        }
    }

    /// <summary>Lookups of the daily sales totals: the tips of a period and translated labels.</summary>
    internal static class ClaseFunciones
    {
        /// <summary>The tips of the tickets paid between desde and hasta, of one shift ("-1" all) and till prefix ("" all).</summary>
        internal static double PropinasPeriodo(ConexionBD bd, DateTime desde, DateTime hasta, string turno, string tienda)
        {
            string sql = "SELECT SUM(Propina) FROM Tickets WHERE fechapago BETWEEN ? AND ?";
            var valores = new System.Collections.Generic.List<object> { desde.Date, hasta.Date };
            if (turno != "-1") { sql += " AND Turnocobro = ?"; valores.Add(turno); }
            if (tienda != "") { sql += " AND prefijo = ?"; valores.Add(tienda); }
            object v = Consultas.Valor(bd, sql, valores.ToArray());
            return v == null ? 0 : Convert.ToDouble(v);
        }

        internal static string Traducir(ConexionBD bd, string texto)
        {
            return Consultas.Traducir(bd, texto);
        }
    }

    /// <summary>A customer's fiscal data (ClientesVarios, by its account code CodCta).</summary>
    internal static class Fge
    {
        private static object Campo(ConexionBD bd, string campo, long cliente)
        {
            return Consultas.Valor(bd, "SELECT [" + campo + "] FROM ClientesVarios WHERE CodCta = ?", cliente);
        }

        /// <summary>The customer's tax id, also put in nif, and its fiscal name in nombreFiscal; opcional is not used.</summary>
        internal static string GetNIF(ConexionBD bd, long cliente, ref string nombreFiscal, string opcional, ref string nif)
        {
            nif = Convert.ToString(Campo(bd, "NIF", cliente));
            nombreFiscal = Convert.ToString(Campo(bd, "NombreFiscal", cliente));
            return nif;
        }

        internal static string GetCuenta(ConexionBD bd, long cliente)
        {
            return Convert.ToString(Campo(bd, "Cuenta", cliente));
        }

        /// <summary>The customer's name, and its contact person in contacto.</summary>
        internal static string GetNombre(ConexionBD bd, long cliente, ref string contacto)
        {
            contacto = Convert.ToString(Campo(bd, "Contacto", cliente));
            return Convert.ToString(Campo(bd, "Nombre", cliente));
        }
    }
}
