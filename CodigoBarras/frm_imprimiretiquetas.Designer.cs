using System;
using System.Data.OleDb;
using System.IO;
using System.Windows.Forms;

namespace CodigoBarras
{
    /// <summary>
    /// The members of the label window that its constructor calls and that are missing: the layout
    /// (no code uses a control yet), the reports connection, the database name, the colour and
    /// translation set-up, and the Load handler that colours, scales and translates the window.
    /// </summary>
    public partial class frm_imprimiretiquetas
    {
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.SuspendLayout();
            this.ClientSize = new System.Drawing.Size(1024, 700);
            this.Name = "frm_imprimiretiquetas";
            this.ResumeLayout(false);
        }

        /// <summary>Builds (does not open) the connection to the reports data file beside the program.</summary>
        private void AbroConexionInformes()
        {
            this.conexionInformes = new OleDbConnection(ConexionBD.ObtenerConexionUtilidades(Path.Combine(Application.StartupPath, "Informes.accdb")));
        }

        /// <summary>The data file's name before its first dot, in capitals.</summary>
        private string obtenerNombreBD()
        {
            return Path.GetFileName(this.conexionOle.DataSource).Split('.')[0].ToUpper();
        }

        private void lanzarPrincipal()
        {
            this.colorear = new Colorear(this.conexionOle, this.disco, this.proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "_" + this.GetType().ToString());
            this.idiomas = new Idiomas();
        }

        private void frm_imprimiretiquetas_Load(object sender, EventArgs e)
        {
            Form formulario = this;
            this.colorear.ColorearFormulario(ref formulario);
            this.tamaño.ObtenerDimensiones(ref this.anchoForm, ref this.altoForm);
            this.tamaño.CambiarTamaño(this, this.Width, this.Height, this.anchoForm, this.altoForm, false);
            if (this.idiomaTrad != Idiomas.CASTELLANO)
            {
                this.idiomas.TraducirFormulario(this.conexionOle, ref formulario);
            }
        }
    }
}
