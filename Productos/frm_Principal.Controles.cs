using System.Drawing;
using System.Windows.Forms;
using static Productos.Disposicion;

namespace Productos
{
    /// <summary>
    /// The layout of the product maintenance window, which is missing (its Designer file holds no
    /// InitializeComponent): the controls its code uses, the product's fields that MostrarProducto
    /// fills, and the buttons of its declared handlers. The frames that CambiosPrograma shows for
    /// some programs start hidden and empty.
    /// </summary>
    public partial class frm_Principal
    {
        internal DataGridView grid_Productos;
        internal Label lblTitulo, Label7, Label8, Label15;
        internal TextBox txtcodigo, txtnombre, txtPrecio, txtSegundoImpuesto, txtCI;
        internal ComboBox cbSeccion, cbProveedor, cbFamilia, cbImpuesto;
        internal Panel Frame4, panelCR, Panel2, Panel3, Panel5, frTPV, frUnidadMedida;
        internal PictureBox picImagen;
        internal Button cmdNuevoCodigo, cmdSiguiente, cmdUltimo, cmdConfRegional, cmdAyuda, cmdSalir;

        private void InitializeComponent()
        {
            SuspendLayout();
            Name = "frm_Principal";
            ClientSize = new Size(1000, 600);
            lblTitulo = Etiqueta(this, "lblTitulo", "Manten. Productos", 10, 8);
            lblTitulo.Font = new Font(Font.FontFamily, 14f, FontStyle.Bold);
            grid_Productos = new DataGridView { Name = "grid_Productos", Location = new Point(10, 40), Size = new Size(460, 440), ReadOnly = true, AllowUserToAddRows = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect };
            Controls.Add(grid_Productos);
            panelCR = Marco(this, "panelCR", 10, 420, 460, 60, false);
            cmdSiguiente = Boton(this, "cmdSiguiente", ">", 10, 490, SelectNextRow);
            cmdUltimo = Boton(this, "cmdUltimo", ">|", 120, 490, SelectLastRow);

            txtcodigo = Caja(this, "txtcodigo", "Código", 490, 40, 150);
            txtnombre = Caja(this, "txtnombre", "Nombre", 660, 40, 320);
            cbSeccion = Combo(this, "cbSeccion", "Sección", 490, 90, 230, ComboBoxStyle.DropDownList);
            cbProveedor = Combo(this, "cbProveedor", "Proveedor", 740, 90, 230, ComboBoxStyle.DropDownList);
            cbFamilia = Combo(this, "cbFamilia", "Familia", 490, 140, 230, ComboBoxStyle.DropDownList);
            cbImpuesto = Combo(this, "cbImpuesto", "Impuesto", 740, 140, 230, ComboBoxStyle.DropDownList);
            txtPrecio = Caja(this, "txtPrecio", "Precio", 490, 190, 100);
            Label8 = Etiqueta(this, "Label8", "2º impuesto", 610, 190);
            txtSegundoImpuesto = Colocar(this, new TextBox(), "txtSegundoImpuesto", 610, 208, 80);
            Label7 = Etiqueta(this, "Label7", "%", 695, 211);
            Label15 = Etiqueta(this, "Label15", "C.I.", 740, 190);
            Label15.Visible = false;
            txtCI = Colocar(this, new TextBox { Visible = false }, "txtCI", 740, 208, 150);
            cmdNuevoCodigo = Boton(this, "cmdNuevoCodigo", "Nuevo código", 490, 240, null);
            cmdNuevoCodigo.Visible = false;
            picImagen = new PictureBox { Name = "picImagen", Location = new Point(490, 290), Size = new Size(120, 100), BorderStyle = BorderStyle.FixedSingle, SizeMode = PictureBoxSizeMode.Zoom, Visible = false };
            Controls.Add(picImagen);
            Panel2 = Marco(this, "Panel2", 620, 290, 170, 100, false);
            Panel3 = Marco(this, "Panel3", 800, 290, 180, 100, false);
            Panel5 = Marco(this, "Panel5", 490, 400, 300, 40, false);
            frTPV = Marco(this, "frTPV", 800, 400, 180, 100, false);
            frUnidadMedida = Marco(this, "frUnidadMedida", 490, 450, 300, 40, false);

            Frame4 = Marco(this, "Frame4", 490, 540, 120, 45);
            cmdConfRegional = Boton(Frame4, "cmdConfRegional", "Regional", 0, 5, OnRegionalClick);
            cmdAyuda = Boton(this, "cmdAyuda", "Ayuda", 660, 545, OnHelpClick);
            cmdSalir = Boton(this, "cmdSalir", "Salir", 880, 545, OnCloseClick);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
