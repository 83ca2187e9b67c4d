using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Utilidades;
using Xunit;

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

        /// <summary>
        /// Stores a colour scheme for the form's key and a window size, opens the part as the start
        /// does and checks that the window took both.
        /// </summary>
        public static Form AbrirConColorYTamaño(ConexionBD bd, string parte, string clave)
        {
            bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('" + clave + "', 3)");
            bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)");
            Form f = TPV.Inicio.AbrirParte(parte);
            f.Show();
            Application.DoEvents();
            Assert.Equal(new Colorear(bd._conexion, "", "", clave).ObtenerColorPadre(), f.BackColor);
            Assert.Equal(new Size(1000, 750), f.Size);
            return f;
        }
    }
}
