using System.IO;
using Utilidades;

namespace PruebasCs
{
    /// <summary>A fresh data file made by the start from its schema, and its connection.</summary>
    public static class Base
    {
        public static ConexionBD Nueva()
        {
            string ruta = ConexionBD.RutaBaseDatos();
            File.Delete(ruta);
            TPV.Inicio.CrearBaseDatos(ruta);
            return ConexionBD.AbrirConexion();
        }
    }
}
