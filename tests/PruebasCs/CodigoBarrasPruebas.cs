using System.Drawing;
using System.Windows.Forms;
using Utilidades;
using Xunit;

namespace PruebasCs
{
    /// <summary>The label windows (020), opened as the start opens them.</summary>
    public class CodigoBarrasPruebas
    {
        [Fact]
        public void ImprimirEtiquetasSeAbreConSuColorYSuTamaño()
        {
            ConexionBD bd = Base.Nueva();
            const string clave = "CodigoBarras_CodigoBarras.frm_imprimiretiquetas";
            bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('" + clave + "', 5)");
            bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (1000, 750)");
            using (Form f = TPV.Inicio.AbrirParte("ImprimirEtiquetas"))
            {
                f.Show();
                Application.DoEvents();
                Assert.Equal(new Colorear(bd._conexion, "", "", clave).ObtenerColorPadre(), f.BackColor);
                Assert.Equal(new Size(1000, 750), f.Size);
            }
        }

        [Fact]
        public void ImprimirEtiquetasSeTraduceSiElIdiomaNoEsCastellano()
        {
            ConexionBD bd = Base.Nueva();
            bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frm_imprimiretiquetas', 'frm_imprimiretiquetas', 'en', 'T')");
            bd.GrabacionBD("INSERT INTO Traducciones (Formulario, Control, Idioma, Texto) VALUES ('frm_imprimiretiquetas', 'frm_imprimiretiquetas', 'es', 'E')");
            using (Form f = TPV.Inicio.AbrirParte("ImprimirEtiquetas"))
            {
                f.Show();
                Assert.Equal("", f.Text);
            }
            bd.GrabacionBD("UPDATE UltimaConexion SET Idioma = 'en'");
            using (Form f = TPV.Inicio.AbrirParte("ImprimirEtiquetas"))
            {
                f.Show();
                Assert.Equal("T", f.Text);
            }
        }

        [Fact]
        public void DiseñoFolioSeAbre()
        {
            Base.Nueva();
            using (Form f = TPV.Inicio.AbrirParte("DiseñoFolio"))
            {
                f.Show();
                Application.DoEvents();
                Assert.IsType<CodigoBarras.frmDiseñoFolio>(f);
                Assert.True(f.Visible);
            }
        }
    }
}
