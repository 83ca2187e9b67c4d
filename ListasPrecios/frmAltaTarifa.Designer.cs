namespace ListasPrecios
{
    public partial class frmAltaTarifa : global::System.Windows.Forms.Form
    {
        public frmAltaTarifa(long codTarifa)
        {
            this.Load += new global::System.EventHandler(this.frmAltaTarifa_Load);
            this.Shown += new global::System.EventHandler(this.frmAltaTarifa_Shown);
            this.bindingSource = new global::System.Windows.Forms.BindingSource();
            this.lanzarPrincipal();
            this.codTarifa = codTarifa;
        }

        public void lanzarPrincipal()
        {
            this.InitializeComponent();
            A.Estado.colorear = new Utilidades.Colorear(A.Estado.conexion, A.Estado.disco, A.Estado.proc, global::System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(150) + this.GetType().ToString());
            global::System.Windows.Forms.Form formulario = this;
            A.Estado.colorear.ColorearFormulario(ref formulario);
            A.Estado.tamaño.ObtenerDimensiones(ref this.anchoForm, ref this.altoForm);
            A.Estado.tamaño.CambiarTamaño(this, this.Width, this.Height, this.anchoForm, this.altoForm, A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(0) != 0);
            anchoForm = this.Width;
            altoForm = this.Height;
            this.traducirFormulario();
            this.frProductos.Location = this.frHijo.Location;
        }

        private void traducirFormulario()
        {
            if ((uint)global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(A.Estado.idiomaTrad, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(153), A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(4) != 0) > (uint)A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(8))
            {
                A.Estado.idiomas = new Utilidades.Idiomas();
                global::System.Windows.Forms.Form formulario = this;
                A.Estado.idiomas.TraducirFormulario(A.Estado.conexion, ref formulario);
            }
        }
    }
}
