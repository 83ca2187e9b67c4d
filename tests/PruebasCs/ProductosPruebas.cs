using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Utilidades;
using Xunit;

namespace PruebasCs
{
    /// <summary>The product windows (025), opened as the start and the maintenance menu open them.</summary>
    public class ProductosPruebas
    {
        private static void Producto(ConexionBD bd, string codigo, string nombre, bool baja = false)
        {
            bd.GrabacionBD("INSERT INTO Productos (Codigo, Nombre, PrecioVenta, Seccion, Baja) VALUES ('" + codigo + "', '" + nombre + "', 2.5, 1, " + baja + ")");
        }

        [Fact]
        public void ProductosSeAbreConLosNoBorradosYElPrimero()
        {
            ConexionBD bd = Base.Nueva();
            bd.GrabacionBD("INSERT INTO Secciones (nombreSeccion) VALUES ('Telas')");
            Producto(bd, "10", "Falda");
            Producto(bd, "20", "Blusa");
            Producto(bd, "30", "Abrigo", true);
            using (Form f = Base.Abrir("Productos"))
            {
                var lista = Base.Control<DataGridView>(f, "grid_Productos");
                Assert.Equal(new[] { "Falda", "Blusa" }, lista.Rows.Cast<DataGridViewRow>().Select(r => r.Cells["Nombre"].Value as string));
                Assert.Equal(new[] { "CodProducto", "Codigo", "Nombre", "PrecioVenta" }, lista.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).Select(c => c.Name));
                Assert.Equal("10", Base.Texto(f, "txtcodigo"));
                Assert.Equal("Telas", Base.Texto(f, "cbSeccion"));
                Assert.False(Base.Control<TextBox>(f, "txtSegundoImpuesto").Visible);
                Assert.Single(Application.OpenForms.Cast<Form>());
            }
        }

        [Fact]
        public void UnRestauranteVeElSegundoImpuesto()
        {
            ConexionBD bd = Base.Nueva();
            bd.GrabacionBD("INSERT INTO DatosIni (CodigoIni, Valor) VALUES (2, 'True')");
            using (Form f = Base.Abrir("Productos"))
            {
                Assert.True(Base.Control<Label>(f, "Label8").Visible);
                Assert.True(Base.Control<TextBox>(f, "txtSegundoImpuesto").Visible);
                Assert.True(Base.Control<Label>(f, "Label7").Visible);
            }
        }

        [Fact]
        public void SiguienteEnElUltimoVuelveAlPenultimoYUltimoVaAlUltimo()
        {
            ConexionBD bd = Base.Nueva();
            Producto(bd, "10", "Falda");
            Producto(bd, "20", "Blusa");
            Producto(bd, "30", "Chal");
            using (Form f = Base.Abrir("Productos"))
            {
                Base.Pulsar(f, "cmdSiguiente");
                Assert.Equal("Blusa", Base.Texto(f, "txtnombre"));
                Base.Pulsar(f, "cmdSiguiente");
                Base.Pulsar(f, "cmdSiguiente");
                Assert.Equal("Blusa", Base.Texto(f, "txtnombre"));
                Base.Pulsar(f, "cmdUltimo");
                Assert.Equal("30", Base.Texto(f, "txtcodigo"));
            }
        }

        [Fact]
        public void RegionalAbreLaConfiguracionYSalirCierraLaVentana()
        {
            Base.Nueva();
            Form f = Base.Abrir("Productos");
            Base.Pulsar(f, "cmdConfRegional");
            Application.OpenForms.OfType<ConfRegional.frm_Principal>().Single().Close();
            Base.Pulsar(f, "cmdSalir");
            Assert.True(f.IsDisposed);
            using (Form otra = Base.Abrir("Productos"))
                Assert.NotSame(f, otra);
        }

        [Fact]
        public void ElProductoTextilSeDetieneAlCrearSusBotonesOcultos()
        {
            Base.Nueva();
            using (Form f = Base.Abrir("ProductoTexTallaColor"))
                Assert.False(f.Visible);
        }

        [Fact]
        public void ElElaboradoSeAbreConSuColorYSuTamaño()
        {
            ConexionBD bd = Base.Nueva();
            const string clave = "ProductosProductos.frm_ProdElaborado";
            bd.GrabacionBD("INSERT INTO utlColores (Formulario, Indice) VALUES ('" + clave + "', 4)");
            bd.GrabacionBD("INSERT INTO utlDimensiones (Ancho, Alto) VALUES (900, 650)");
            using (Form f = Base.Abrir("ProdElaborado"))
            {
                Assert.Equal(new Colorear(bd._conexion, "", "", clave).ObtenerColorPadre(), f.BackColor);
                Assert.Equal(new Size(900, 650), f.Size);
            }
        }

        [Fact]
        public void UnLibroSeAñadeSeBuscaSeCambiaYSeBorra()
        {
            ConexionBD bd = Base.Nueva();
            using (Form f = Base.Abrir("ProductoLibro"))
            {
                Base.Pulsar(f, "cmdNuevo");
                Base.Control<TextBox>(f, "txtIsbn").Text = "978-84";
                Base.Control<ComboBox>(f, "cbEditorial").Text = "Anaya";
                Base.Control<TextBox>(f, "txtNroPag").Text = "320";
                Base.Pulsar(f, "cmdAceptar");
                Assert.Equal("Anaya", bd.ConsultaBD_DataTable("SELECT Editorial FROM Libros WHERE Isbn = '978-84' AND NroPaginas = 320").Rows[0][0]);
                Assert.Contains("Anaya", Base.Control<ComboBox>(f, "cbEditorial").Items.Cast<object>());

                Base.Pulsar(f, "cmdNuevo");
                Base.Control<TextBox>(f, "txtIsbn").Text = "978-84";
                Base.Pulsar(f, "cmdBuscar");
                Assert.Equal("320", Base.Texto(f, "txtNroPag"));
                Base.Control<TextBox>(f, "txtUbicacion").Text = "Estante 3";
                Base.Pulsar(f, "cmdAceptar");
                Assert.Equal("Estante 3", bd.ConsultaBD_DataTable("SELECT Ubicacion FROM Libros").Rows.Cast<DataRow>().Single()[0]);

                Base.Pulsar(f, "cmdEliminar");
                Assert.True(Base.Control<Label>(f, "lblMensajeEliminar").Visible);
                Base.Pulsar(f, "cmdAceptar");
                Assert.Equal(0, bd.ConsultaBD_DataTable("SELECT * FROM Libros").Rows.Count);
                Assert.Equal("", Base.Texto(f, "txtIsbn"));
            }
        }

        [Fact]
        public void CancelarDejaElLibroComoEstaba()
        {
            ConexionBD bd = Base.Nueva();
            bd.GrabacionBD("INSERT INTO Libros (Isbn, Ubicacion) VALUES ('111', 'Estante 1')");
            using (Form f = Base.Abrir("ProductoLibro"))
            {
                Base.Control<TextBox>(f, "txtIsbn").Text = "111";
                Base.Pulsar(f, "cmdBuscar");
                Base.Control<TextBox>(f, "txtUbicacion").Text = "Otro";
                Base.Pulsar(f, "cmdCancelar");
                Assert.Equal("Estante 1", Base.Texto(f, "txtUbicacion"));
                Base.Pulsar(f, "cmdAceptar");
                Assert.Equal("Estante 1", bd.ConsultaBD_DataTable("SELECT Ubicacion FROM Libros").Rows[0][0]);
            }
        }

        [Fact]
        public void LasPaginasSoloAdmitenCifras()
        {
            Base.Nueva();
            using (Form f = Base.Abrir("ProductoLibro"))
            {
                var letra = new KeyPressEventArgs('a');
                var cifra = new KeyPressEventArgs('7');
                Base.Lanzar(f, "txtNroPag_KeyPress", Base.Control<TextBox>(f, "txtNroPag"), letra);
                Base.Lanzar(f, "txtNroPag_KeyPress", Base.Control<TextBox>(f, "txtNroPag"), cifra);
                Assert.Equal('\0', letra.KeyChar);
                Assert.Equal('7', cifra.KeyChar);
            }
        }
    }
}
