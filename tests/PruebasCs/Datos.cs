using System;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Reflection;
using Utilidades;

namespace PruebasCs
{
    /// <summary>Un archivo de informes nuevo hecho desde su esquema, consultas, y los campos internos de las clases.</summary>
    internal static class Datos
    {
        /// <summary>Un archivo de informes nuevo.</summary>
        public static ConexionBD Informes()
        {
            string ruta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Informes.mdb");
            File.Delete(ruta);
            TPV.Inicio.CrearBaseDatos(ruta, "Informes.sql");
            OleDbConnection cn = new OleDbConnection(ConexionBD.ObtenerConexionUtilidades(ruta));
            cn.Open();
            return new ConexionBD(cn);
        }

        public static void Grabar(ConexionBD bd, string sql, params object[] valores)
        {
            using (OleDbCommand cmd = new OleDbCommand(sql, bd._conexion))
            {
                foreach (object v in valores) cmd.Parameters.Add(new OleDbParameter("", v));
                cmd.ExecuteNonQuery();
            }
        }

        public static DataRowCollection Filas(ConexionBD bd, string sql)
        {
            return bd.ConsultaBD_DataTable(sql).Rows;
        }

        private static FieldInfo Campo(object objeto, string nombre)
        {
            return objeto.GetType().GetField(nombre, BindingFlags.Instance | BindingFlags.NonPublic);
        }

        /// <summary>Da valores a los campos del estado de un listado, que ninguna parte fija.</summary>
        public static void Poner(object objeto, params object[] nombresYValores)
        {
            for (int i = 0; i < nombresYValores.Length; i += 2)
                Campo(objeto, (string)nombresYValores[i]).SetValue(objeto, nombresYValores[i + 1]);
        }

        public static object Leer(object objeto, string nombre)
        {
            return Campo(objeto, nombre).GetValue(objeto);
        }
    }
}
