using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Utilidades;
using Xunit;

namespace PruebasCs
{
    /// <summary>The price-list window (018), opened as the start opens it.</summary>
    public class ListasPreciosPruebas
    {
        [Fact]
        public void SeAbreConSuColorSuTamañoYTraducida()
        {
            ConexionBD bd = Base.Nueva();
            const string clave = "ListasPreciosListasPrecios.frmAltaTarifa";
            bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('" + clave + "', 3)");
            bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)");
            bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frmAltaTarifa', 'frmAltaTarifa', 'es', 'T')");
            using (Form f = TPV.Inicio.AbrirParte("AltaTarifa"))
            {
                f.Show();
                Application.DoEvents();
                Assert.Equal(new Colorear(bd._conexion, "", "", clave).ObtenerColorPadre(), f.BackColor);
                Assert.Equal(new Size(1000, 750), f.Size);
                Assert.Equal("T", f.Text);
                Assert.Equal(f.Controls.Find("frHijo", false).Single().Location, f.Controls.Find("frProductos", false).Single().Location);
            }
        }
    }
}
