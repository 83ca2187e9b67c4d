namespace ListasPrecios
{
    /// <summary>
    /// The rest of the price-list window that frmAltaTarifa.Designer.cs calls and that is missing:
    /// its fields, its layout (the two panels the code moves) and its Load and Shown handlers.
    /// </summary>
    public partial class frmAltaTarifa
    {
        private global::System.Windows.Forms.BindingSource bindingSource;
        private long codTarifa;
        private double anchoForm;
        private double altoForm;
        internal global::System.Windows.Forms.Panel frHijo;
        internal global::System.Windows.Forms.Panel frProductos;

        private void InitializeComponent()
        {
            this.frHijo = new global::System.Windows.Forms.Panel();
            this.frProductos = new global::System.Windows.Forms.Panel();
            this.SuspendLayout();
            this.frHijo.Location = new global::System.Drawing.Point(12, 12);
            this.frHijo.Name = "frHijo";
            this.frHijo.Size = new global::System.Drawing.Size(776, 576);
            this.frProductos.Location = new global::System.Drawing.Point(0, 0);
            this.frProductos.Name = "frProductos";
            this.frProductos.Size = new global::System.Drawing.Size(776, 576);
            this.ClientSize = new global::System.Drawing.Size(800, 600);
            this.Controls.Add(this.frProductos);
            this.Controls.Add(this.frHijo);
            this.Name = "frmAltaTarifa";
            this.ResumeLayout(false);
        }

        private void frmAltaTarifa_Load(object sender, global::System.EventArgs e)
        {
        }

        private void frmAltaTarifa_Shown(object sender, global::System.EventArgs e)
        {
        }
    }
}
