using System;
using System.Data.OleDb;
using System.Drawing;
using System.Windows.Forms;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The rest of the prepared product window that its Designer file calls and that is missing:
    /// its fields, its layout (no code uses a control, so it has none) and its Load and Shown
    /// handlers. Nothing of the prepared product's data is in the source: the window only sets
    /// itself up (colours, size, language) as it is built.
    /// </summary>
    public partial class frm_ProdElaborado
    {
        private static frm_ProdElaborado instancia;

        private Principal principal;
        private VariablesIniciales variablesIniciales;
        private bool ca7b8cba6c91d3edb9999d9623a5fcba3, c5f22581ed1d2284c4df9683d766fce69, ce8187fdbbcd2c81ce3e06648ac7c43a1;
        private int ce1d0cbd4785a8585240227742e9656f1, c0478ff9b4d2b468be3cb50249c48456f;
        private string cc594f769789dd1d6768374f8429d0b1c, c2ac3e94c3a9082d0bfc84ce123309199, discoProc, conexionInformes;
        private string disco, proc, nombreBD, idiomaTrad;
        private BindingSource bindingSource;
        private OleDbConnection conexion;
        private Redimensionar tamaño;
        private Colorear colorear;
        private Idiomas idiomas;
        private double anchoForm, altoForm;

        private void InitializeComponent()
        {
            SuspendLayout();
            Name = "frm_ProdElaborado";
            ClientSize = new Size(800, 600);
            ResumeLayout(false);
        }

        private void frm_ProdElaborado_Load(object sender, EventArgs e)
        {
        }

        private void frm_ProdElaborado_Shown(object sender, EventArgs e)
        {
        }
    }
}
