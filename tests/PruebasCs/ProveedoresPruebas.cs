using System.Data;
using System.Linq;
using System.Windows.Forms;
using Utilidades;
using Xunit;

namespace PruebasCs
{
    /// <summary>The supplier window (026), opened as the start and the maintenance menu open it.</summary>
    public class ProveedoresPruebas
    {
        private static void Proveedor(ConexionBD bd, int codigo, string nombre)
        {
            bd.GrabacionBD("INSERT INTO PROVEEDORES (COD_USUARIO, NOM_USUARIO, ID_SECUENCIA, ACTIVO) VALUES (" + codigo + ", '" + nombre + "', " + codigo + ", True)");
        }

        [Fact]
        public void SeAbreConLaListaYElPrimerProveedorListoParaGuardar()
        {
            ConexionBD bd = Base.Nueva();
            Proveedor(bd, 7, "Telas Sur");
            Proveedor(bd, 9, "Hilos Norte");
            using (Form f = Base.Abrir("Proveedores"))
            {
                var lista = Base.Control<DataGridView>(f, "grid_Proveedores");
                Assert.Equal(2, lista.RowCount);
                Assert.Equal(new[] { "ID_SECUENCIA", "ACTIVO" }, lista.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).Select(c => c.Name));
                Assert.Equal("7", Base.Texto(f, "txtcodigo"));
                Assert.Equal("Telas Sur", Base.Texto(f, "txtnombre"));
                Assert.Equal("(Vacío)", Base.Texto(f, "Label22"));
                Assert.True(Base.Control<Panel>(f, "fm_boton").Visible);
            }
        }

        [Fact]
        public void LosBotonesYElClicRecorrenLaLista()
        {
            ConexionBD bd = Base.Nueva();
            Proveedor(bd, 1, "Uno");
            Proveedor(bd, 2, "Dos");
            Proveedor(bd, 3, "Tres");
            using (Form f = Base.Abrir("Proveedores"))
            {
                var lista = Base.Control<DataGridView>(f, "grid_Proveedores");
                Base.Pulsar(f, "cmdSiguiente");
                Assert.Equal("Dos", Base.Texto(f, "txtnombre"));
                Base.Pulsar(f, "cmdUltimo");
                Base.Pulsar(f, "cmdSiguiente");
                Assert.Equal("Tres", Base.Texto(f, "txtnombre"));
                Base.Pulsar(f, "cmdAnterior");
                Assert.Equal("Dos", Base.Texto(f, "txtnombre"));
                Base.Pulsar(f, "cmdPrimero");
                Base.Pulsar(f, "cmdAnterior");
                Assert.Equal("Uno", Base.Texto(f, "txtnombre"));
                Base.Lanzar(f, "HandleCellClick", lista, new DataGridViewCellEventArgs(0, 2));
                Assert.Equal("Tres", Base.Texto(f, "txtnombre"));
                Base.Lanzar(f, "HandleCellClick", lista, new DataGridViewCellEventArgs(0, -1));
                Assert.Equal("Uno", Base.Texto(f, "txtnombre"));
                Assert.Equal("1", Base.Texto(f, "lblPos"));
            }
        }

        [Fact]
        public void NuevoSinLicenciaAvisaDelLimiteYNoEmpiezaOtroProveedor()
        {
            ConexionBD bd = Base.Nueva();
            Proveedor(bd, 7, "Telas Sur");
            using (Form f = Base.Abrir("Proveedores"))
            {
                Form aviso = Base.PulsarConDialogo(Base.Control<Button>(f, "cmdNuevo"), d => d.Close());
                Assert.IsType<Avisos.frmAvisoLimite>(aviso);
                Assert.Equal("Telas Sur", Base.Texto(f, "txtnombre"));
            }
        }

        [Fact]
        public void ElCodigoPropuestoSigueAlMayorDeLosClientes()
        {
            ConexionBD bd = Base.Nueva();
            using (Form f = Base.Abrir("Proveedores"))
            {
                Base.Lanzar(f, "LoadNextCode");
                Assert.Equal("1", Base.Texto(f, "txtcodigo"));
                bd.GrabacionBD("INSERT INTO Clientes (Codigo) VALUES (3)");
                bd.GrabacionBD("INSERT INTO Clientes (Codigo) VALUES (8)");
                Base.Lanzar(f, "LoadNextCode");
                Assert.Equal("9", Base.Texto(f, "txtcodigo"));
            }
        }

        [Fact]
        public void GuardarAñadeElProveedorEscritoALaLista()
        {
            ConexionBD bd = Base.Nueva();
            using (Form f = Base.Abrir("Proveedores"))
            {
                Base.Control<TextBox>(f, "txtcodigo").Text = "5";
                Base.Control<TextBox>(f, "txtnombre").Text = "Botones Este";
                Base.Control<TextBox>(f, "txtTlfFijo").Text = "912000111";
                Base.Control<ComboBox>(f, "cbDescuento").Text = "3";
                Base.Pulsar(f, "cmdAceptar");
                DataRow fila = bd.ConsultaBD_DataTable("SELECT * FROM PROVEEDORES").Rows.Cast<DataRow>().Single();
                Assert.Equal(5L, fila["COD_USUARIO"]);
                Assert.Equal("Botones Este", fila["NOM_USUARIO"]);
                Assert.Equal("912000111", fila["TELEFONO"]);
                Assert.Equal(3.0, fila["DESCUENTO"]);
                Assert.Equal(1, Base.Control<DataGridView>(f, "grid_Proveedores").RowCount);
            }
        }

        [Fact]
        public void RegionalAbreLaConfiguracionYSalirCierraLaVentana()
        {
            Base.Nueva();
            Form f = Base.Abrir("Proveedores");
            Base.Pulsar(f, "cmdConfRegional");
            var regional = Application.OpenForms.OfType<ConfRegional.frm_Principal>().Single();
            regional.Close();
            Base.Pulsar(f, "cmdSalir");
            Assert.True(f.IsDisposed);
            using (Form otra = Base.Abrir("Proveedores"))
                Assert.NotSame(f, otra);
        }
    }
}
