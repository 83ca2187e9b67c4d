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
            bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frmAltaTarifa', 'frmAltaTarifa', 'es', 'T')");
            using (Form f = Base.AbrirConColorYTamaño(bd, "AltaTarifa", "ListasPreciosListasPrecios.frmAltaTarifa"))
            {
                Assert.Equal("T", f.Text);
                Assert.Equal(f.Controls.Find("frHijo", false).Single().Location, f.Controls.Find("frProductos", false).Single().Location);
            }
        }
    }
}
