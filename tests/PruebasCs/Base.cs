using System.Drawing;
using System.IO;
using System;
using System.Linq;
using System.Reflection;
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
        /// <summary>Runs an event handler of a form by name, as a click or key press would.</summary>
        public static void Lanzar(object objeto, string metodo, params object[] argumentos)
        {
            objeto.GetType().GetMethod(metodo, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).Invoke(objeto, argumentos);
        }

        /// <summary>Opens a part as the start does, and shows it.</summary>
        public static Form Abrir(string parte)
        {
            Form f = TPV.Inicio.AbrirParte(parte);
            f.Show();
            Application.DoEvents();
            return f;
        }

        public static string Texto(Form f, string nombre) => Control<Control>(f, nombre).Text;

        public static void Pulsar(Form f, string boton) => Control<Button>(f, boton).PerformClick();

        /// <summary>The control of that name on the form.</summary>
        public static T Control<T>(Form formulario, string nombre) where T : Control
        {
            return (T)formulario.Controls.Find(nombre, true).Single();
        }

        /// <summary>
        /// Clicks a button that opens a window modally; once that window shows, conDialogo acts on it
        /// (and must close it). Returns the window that was opened, or null.
        /// </summary>
        public static Form PulsarConDialogo(Button boton, Action<Form> conDialogo)
        {
            Form abierto = null;
            using (var reloj = new Timer { Interval = 50 })
            {
                reloj.Tick += (s, e) =>
                {
                    abierto = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
                    if (abierto != null)
                    {
                        reloj.Stop();
                        conDialogo(abierto);
                    }
                };
                reloj.Start();
                boton.PerformClick();
            }
            return abierto;
        }
    }
}
