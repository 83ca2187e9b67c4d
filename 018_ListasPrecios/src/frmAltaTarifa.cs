namespace ListasPrecios
{
    /// <summary>
    /// The rest of the price-list window that frmAltaTarifa.Designer.cs calls and that is missing:
    /// its fields, its layout (the two panels the code moves) and its Load and Shown handlers.
    /// </summary>
    public partial class frmAltaTarifa
    {
        private global::System.Windows.Forms.BindingSource ce90ad0f70b12ffa56399db3a0f94afa1;
        private long c7e4c7750496193cf52a805a2a6af2228;
        private double c33a8c433d046ab22a25aa443f4f16d31;
        private double c50e2dff3001f4176618c83ff9f5cab25;
        internal global::System.Windows.Forms.Panel frHijo;
        internal global::System.Windows.Forms.Panel frProductos;

        private void c98ace8eb0e838e49a68d3f51af55b426()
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

        private void c3794c7ed0ffbb96a6be1cfd3e68cbc75(object sender, global::System.EventArgs e)
        {
        }

        private void ce9b4c8617f2c6ba3dead9f9f1285d6bc(object sender, global::System.EventArgs e)
        {
        }
    }
}
