using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Avisos;
using Productos.Support;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The rest of the product maintenance window that its files call and that is missing: its
    /// fields, the shared instance that the maintenance menu (024) opens, the set-up (layout,
    /// colours, size, language), the family and tax combos, showing the current product, the
    /// licence check when it is shown, and the resizing handlers.
    /// </summary>
    public partial class frm_Principal
    {
        private static frm_Principal instancia;

        private bool featureFlagA, featureFlagB, featureFlagC, migrationPending, restrictModify, sectionsLoaded, inCostaRica, b_EsTipoRestaurante, b_HayBDTemp;
        private int decimales, rawSettingC;
        private string migrationFile, migrationNote, lastCode, rawSettingA, rawSettingB;
        private string diskSerial, processorId, discoProc, reportConnectionString, databaseName, translationLanguage;
        private DataSet cachedData;
        private BindingSource productBindingSource;
        private Principal principalLogic;
        private VariablesIniciales initialVars;
        private OleDbConnection dbConnection;
        private Redimensionar resizer;
        private ConexionBD dbHelper;
        private Utilidades1 utilities;
        private Colorear colorizer;
        private Color marcoButtonColor;
        private frm_Principal dialogResult;
        private PanelTactil.ObjetoPanel provPanel, seccPanel;
        private double anchoForm, altoForm;

        /// <summary>The window that is open, or a new one.</summary>
        public static frm_Principal Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            if (instancia == PrincipalHolder.MainForm || instancia.IsDisposed)
                instancia = new frm_Principal(conexion, disco, proc, tamaño, idiomaTrad);
            else
                instancia.Activate();
            return instancia;
        }

        /// <summary>Lays the window out, colours it and scales it to the program's stored size.</summary>
        public void lanzarPrincipal()
        {
            InitializeComponent();
            colorizer = new Colorear(dbConnection, diskSerial, processorId, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + GetType().ToString());
            Form formulario = this;
            colorizer.ColorearFormulario(ref formulario);
            resizer.ObtenerDimensiones(ref anchoForm, ref altoForm);
            resizer.CambiarTamaño(this, Width, Height, anchoForm, altoForm, true);
            anchoForm = Width;
            altoForm = Height;
        }

        public void CargarIdiomaSeleccionado()
        {
            if (translationLanguage != Idiomas.CASTELLANO)
            {
                Form formulario = this;
                new Idiomas().TraducirFormulario(dbConnection, ref formulario);
            }
        }

        private void CargarComboFamilias()
        {
            CargarCombo(cbFamilia, "SELECT Codigo, Nombre FROM Familias ORDER BY Nombre");
        }

        private void CargarComboImpuestos()
        {
            CargarCombo(cbImpuesto, "SELECT Codigo, Nombre FROM Impuestos ORDER BY Codigo");
        }

        private void CargarCombo(ComboBox combo, string sql)
        {
            combo.DataSource = dbHelper.ConsultaBD_DataTable(sql);
            combo.DisplayMember = "Nombre";
            combo.ValueMember = "Codigo";
            combo.SelectedIndex = -1;
        }

        /// <summary>Shows the product of the list's current row; a row with no product (the list's last, empty row) empties the fields.</summary>
        private void MostrarProducto()
        {
            DataRowView fila = grid_Productos.CurrentRow?.DataBoundItem as DataRowView;
            txtcodigo.Text = Texto(fila, "Codigo");
            txtnombre.Text = Texto(fila, "Nombre");
            txtPrecio.Text = Texto(fila, "PrecioVenta");
            txtSegundoImpuesto.Text = Texto(fila, "SegundoImpuesto");
            txtCI.Text = Texto(fila, "CodigoInterno");
            cbSeccion.SelectedValue = fila?["Seccion"] ?? DBNull.Value;
            cbProveedor.SelectedValue = fila?["Proveedor"] ?? DBNull.Value;
            cbFamilia.SelectedValue = fila?["Familia"] ?? DBNull.Value;
            cbImpuesto.SelectedValue = fila?["Impuesto"] ?? DBNull.Value;
            string imagen = Texto(fila, "Imagen");
            picImagen.Image = File.Exists(imagen) ? Image.FromFile(imagen) : null;
            lastCode = txtcodigo.Text;
        }

        private static string Texto(DataRowView fila, string columna)
        {
            return fila == null || fila[columna] is DBNull ? "" : Conversions.ToString(fila[columna]);
        }

        /// <summary>The licence check: an Individual licence has expired for this module.</summary>
        private void frm_Principal_Shown(object sender, EventArgs e)
        {
            if (Conversions.ToString(utilities.ObtenerTipoLic()) == "Individual")
                new frmModCaducado(dbConnection, diskSerial, processorId, resizer, translationLanguage).ShowDialog();
        }

        private void frm_Principal_ResizeBegin(object sender, EventArgs e)
        {
            anchoForm = Width;
            altoForm = Height;
        }

        /// <summary>After a drag, the controls are scaled from the size at its start to the new one.</summary>
        private void frm_Principal_ResizeEnd(object sender, EventArgs e)
        {
            resizer.ReescalarHijos(this, ref anchoForm, ref altoForm);
        }

        /// <summary>Maximizing (no drag) scales the controls the same way.</summary>
        private void frm_Principal_Resize(object sender, EventArgs e)
        {
            if (WindowState == FormWindowState.Maximized)
                resizer.ReescalarHijos(this, ref anchoForm, ref altoForm);
        }
    }
}
