using System;
using System.Drawing;
using System.Windows.Forms;

namespace Proveedores
{
    /// <summary>
    /// The layout of the supplier window, which is missing: the controls its code uses (the list,
    /// the supplier's fields, the navigation, new, save, help, regional and exit buttons) and the
    /// handlers its files declare and nothing else wires.
    /// </summary>
    public partial class frm_Principal
    {
        internal Label lblTitulo, Label22, lblMensajeEliminar, lblEjemploColor, lblPos;
        internal DataGridView grid_Proveedores;
        internal Panel Frame4, fm_boton;
        internal Button cmdPrimero, cmdAnterior, cmdSiguiente, cmdUltimo, cmdNuevo, cmdAceptar, cmdAyuda, cmdConfRegional, cmdSalir;
        internal TextBox txtcodigo, txtnombre, txtDireccion, txtCP, txtTlfFijo, txtFax, txtContacto, txtNIF, txtPoblacion, txtProvincia, txtPais,
            txtEmail, txtFPago, txtImpuesto, txtRecEquiv, txtPago, txtVencimiento1, txtVencimiento2, txtVencimiento3, txtBanco, txtCuenta1,
            txtCuenta2, txtCuenta3, txtCuenta4, txtCuentaBancaria, txtTransporte, txtObservaciones, txtURL;
        internal ComboBox cbDescuento, cb_portes;
        internal PictureBox picColor, picFoto;

        private void InitializeComponent()
        {
            SuspendLayout();
            Name = "frm_Principal";
            ClientSize = new Size(1000, 560);
            lblTitulo = Etiqueta("lblTitulo", "Proveedores", 10, 8);
            lblTitulo.Font = new Font(Font.FontFamily, 14f, FontStyle.Bold);
            grid_Proveedores = new DataGridView { Name = "grid_Proveedores", Location = new Point(10, 40), Size = new Size(330, 390), ReadOnly = true, AllowUserToAddRows = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect };
            grid_Proveedores.CellClick += HandleCellClick;
            Controls.Add(grid_Proveedores);
            cmdPrimero = Boton("cmdPrimero", "|<", 10, 440, 75, SelectFirstRow);
            cmdAnterior = Boton("cmdAnterior", "<", 95, 440, 75, SelectPreviousRow);
            cmdSiguiente = Boton("cmdSiguiente", ">", 180, 440, 75, SelectNextRow);
            cmdUltimo = Boton("cmdUltimo", ">|", 265, 440, 75, SelectLastRow);

            int[] x = { 360, 570, 780 };
            txtcodigo = Caja("txtcodigo", "Código", x[0], 40);
            txtnombre = Caja("txtnombre", "Nombre", x[1], 40, 400);
            txtNIF = Caja("txtNIF", "NIF", x[0], 85);
            txtDireccion = Caja("txtDireccion", "Dirección", x[1], 85, 400);
            txtCP = Caja("txtCP", "CP", x[0], 130);
            txtPoblacion = Caja("txtPoblacion", "Población", x[1], 130);
            txtProvincia = Caja("txtProvincia", "Provincia", x[2], 130);
            txtPais = Caja("txtPais", "País", x[0], 175);
            txtTlfFijo = Caja("txtTlfFijo", "Teléfono", x[1], 175);
            txtFax = Caja("txtFax", "Fax", x[2], 175);
            txtContacto = Caja("txtContacto", "Contacto", x[0], 220);
            txtEmail = Caja("txtEmail", "Email", x[1], 220);
            txtURL = Caja("txtURL", "Web", x[2], 220);
            txtFPago = Caja("txtFPago", "Forma de pago", x[0], 265);
            txtPago = Caja("txtPago", "Pago", x[1], 265);
            txtTransporte = Caja("txtTransporte", "Transporte", x[2], 265);
            txtImpuesto = Caja("txtImpuesto", "Impuesto", x[0], 310, 60);
            txtRecEquiv = Caja("txtRecEquiv", "Rec. equiv.", x[0] + 75, 310, 60);
            txtVencimiento1 = Caja("txtVencimiento1", "Vencimientos", x[1], 310, 40);
            txtVencimiento2 = Caja("txtVencimiento2", "", x[1] + 50, 310, 40);
            txtVencimiento3 = Caja("txtVencimiento3", "", x[1] + 100, 310, 40);
            cbDescuento = Combo("cbDescuento", "Descuento", x[2], 310, ComboBoxStyle.DropDown);
            cb_portes = Combo("cb_portes", "Portes", x[2] + 100, 310, ComboBoxStyle.DropDown);
            txtBanco = Caja("txtBanco", "Banco", x[0], 355);
            txtCuenta1 = Caja("txtCuenta1", "Cuenta", x[1], 355, 45);
            txtCuenta2 = Caja("txtCuenta2", "", x[1] + 50, 355, 45);
            txtCuenta3 = Caja("txtCuenta3", "", x[1] + 100, 355, 30);
            txtCuenta4 = Caja("txtCuenta4", "", x[1] + 135, 355, 60);
            txtCuentaBancaria = Caja("txtCuentaBancaria", "Cuenta bancaria", x[2], 355);
            txtObservaciones = Caja("txtObservaciones", "Observaciones", x[0], 400, 400);
            txtObservaciones.Multiline = true;
            txtObservaciones.Height = 45;
            picColor = new PictureBox { Name = "picColor", Location = new Point(x[2], 416), Size = new Size(40, 30), BorderStyle = BorderStyle.FixedSingle };
            lblEjemploColor = Etiqueta("lblEjemploColor", "", x[2] + 45, 416);
            lblEjemploColor.AutoSize = false;
            lblEjemploColor.Size = new Size(40, 30);
            picFoto = new PictureBox { Name = "picFoto", Location = new Point(x[2] + 100, 400), Size = new Size(90, 70), BorderStyle = BorderStyle.FixedSingle, SizeMode = PictureBoxSizeMode.Zoom };
            Controls.Add(picColor);
            Controls.Add(picFoto);
            lblPos = Etiqueta("lblPos", "0", 300, 20);

            Frame4 = new Panel { Name = "Frame4", Location = new Point(700, 484), Size = new Size(170, 60) };
            cmdConfRegional = Boton("cmdConfRegional", "Regional", 5, 5, 70, HandleConfigClick, Frame4);
            Label22 = Etiqueta("Label22", "", 80, 12, Frame4);
            Controls.Add(Frame4);
            cmdNuevo = Boton("cmdNuevo", "Nuevo", 360, 484, 100, HandleAddClick);
            cmdAyuda = Boton("cmdAyuda", "Ayuda", 470, 484, 100, HandleHelpClick);
            cmdSalir = Boton("cmdSalir", "Salir", 880, 484, 100, HandleExitClick);
            fm_boton = new Panel { Name = "fm_boton", Location = new Point(10, 484), Size = new Size(330, 60), Visible = false };
            cmdAceptar = Boton("cmdAceptar", "Guardar", 0, 5, 100, OnSaveClicked, fm_boton);
            Controls.Add(fm_boton);
            lblMensajeEliminar = Etiqueta("lblMensajeEliminar", "", 580, 490);
            lblMensajeEliminar.Visible = false;

            Load += OnFormLoad;
            ResumeLayout(false);
            PerformLayout();
            anchoOrigen = Width;
            altoOrigen = Height;
        }

        private Label Etiqueta(string nombre, string texto, int x, int y, Control padre = null)
        {
            var etiqueta = new Label { Name = nombre, Text = texto, Location = new Point(x, y), AutoSize = true };
            (padre ?? this).Controls.Add(etiqueta);
            return etiqueta;
        }

        private Button Boton(string nombre, string texto, int x, int y, int ancho, EventHandler pulsar, Control padre = null)
        {
            var boton = new Button { Name = nombre, Text = texto, Location = new Point(x, y), Size = new Size(ancho, 32) };
            boton.Click += pulsar;
            (padre ?? this).Controls.Add(boton);
            return boton;
        }

        /// <summary>A field with its caption above it, wired to the focus colours and the change tracking.</summary>
        private TextBox Caja(string nombre, string rotulo, int x, int y, int ancho = 200)
        {
            var caja = new TextBox { Name = nombre, Location = new Point(x, y + 18), Width = ancho };
            Campo(caja, rotulo, x, y);
            caja.TextChanged += OnFieldTextChanged;
            return caja;
        }

        private ComboBox Combo(string nombre, string rotulo, int x, int y, ComboBoxStyle estilo)
        {
            var combo = new ComboBox { Name = nombre, Location = new Point(x, y + 18), Width = 90, DropDownStyle = estilo };
            Campo(combo, rotulo, x, y);
            combo.TextChanged += OnFieldTextChanged;
            return combo;
        }

        private void Campo(Control campo, string rotulo, int x, int y)
        {
            if (rotulo != "")
                Etiqueta("", rotulo, x, y);
            campo.Enter += ApplyFocusColor;
            campo.Enter += OnFieldEnter;
            campo.Leave += ApplyTextBoxColor;
            campo.Leave += OnFieldLeave;
            campo.Validated += OnFieldValidated;
            Controls.Add(campo);
        }
    }
}
