using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;
using static Productos.Disposicion;

namespace Productos
{
    /// <summary>
    /// The rest of the book window that its file calls and that is missing: the fields behind its
    /// control properties, a constructor that hands it the connection (its Load reads it), its
    /// layout, and the handlers its properties wire. A book (table Libros) has its editorial,
    /// genre, author, language, binding, pages, location, ISBN and synopsis; the window adds,
    /// finds (by ISBN), changes and deletes books, Aceptar confirming what Nuevo, a change or
    /// Eliminar began and Cancelar dropping it.
    /// </summary>
    public partial class frm_ProductoLibro
    {
        private static frm_ProductoLibro instancia;

        private Button _cmdCancelar, _cmdAceptar, _cmdNuevoCodigo, _cmdEliminar, _cmdBuscar, _cmdNuevo;
        private Label _lblMensajeEliminar, _Label15, _Label14, _Label13, _Label12,
            _Label11, _Label8, _Label7, _Label17, _Label18;
        private ComboBox _cbEditorial, _cbGenero, _cbAutor, _cbLengua;
        private TextBox _txtEncuadernacion, _txtNroPag, _txtUbicacion, _txtIsbn, _txtSinopsis;
        private PanelTactil.ObjetoPanel _objpanel_Prov, _objpanel_Secc, _objpanel_ColorAsignado, _objpanel_Color, _objpanel_TallaAsignada, _objpanel_Talla;

        private OleDbConnection conexion;
        private string disco, proc, nombreBD, idiomaTrad;
        private Redimensionar tamaño;
        private ConexionBD conexionBD;
        private Utilidades1 cc8c8fe2b5c35619ebf858c34c22de56b;
        private Colorear colorear;
        private Button cmdSalir;
        private long codLibro;
        private string modo = "";
        private bool cargando;

        public frm_ProductoLibro(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            Load += frm_ProductoLibro_Load;
            this.conexion = conexion;
            this.disco = disco;
            this.proc = proc;
            this.tamaño = tamaño;
            this.idiomaTrad = idiomaTrad;
            nombreBD = new Principal().obtenerNombreBD(conexion);
            lanzarPrincipal();
        }

        /// <summary>Lays the window out, colours it, scales it to the program's stored size and translates it.</summary>
        private void lanzarPrincipal()
        {
            InitializeComponent();
            colorear = new Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + GetType().ToString());
            Form formulario = this;
            colorear.ColorearFormulario(ref formulario);
            double ancho = 0, alto = 0;
            tamaño.ObtenerDimensiones(ref ancho, ref alto);
            tamaño.CambiarTamaño(this, Width, Height, ancho, alto, true);
            if (idiomaTrad != Idiomas.CASTELLANO)
                new Idiomas().TraducirFormulario(conexion, ref formulario);
        }

        private void InitializeComponent()
        {
            SuspendLayout();
            Name = "frm_ProductoLibro";
            ClientSize = new Size(700, 460);
            Label15 = Etiqueta(this, "Label15", "Editorial", 10, 10);
            cbEditorial = Colocar(this, new ComboBox(), "cbEditorial", 10, 28, 210);
            Label14 = Etiqueta(this, "Label14", "Género", 240, 10);
            cbGenero = Colocar(this, new ComboBox(), "cbGenero", 240, 28, 210);
            Label13 = Etiqueta(this, "Label13", "Autor", 470, 10);
            cbAutor = Colocar(this, new ComboBox(), "cbAutor", 470, 28, 210);
            Label17 = Etiqueta(this, "Label17", "Lengua", 10, 60);
            cbLengua = Colocar(this, new ComboBox(), "cbLengua", 10, 78, 210);
            Label12 = Etiqueta(this, "Label12", "Encuadernación", 240, 60);
            txtEncuadernacion = Colocar(this, new TextBox(), "txtEncuadernacion", 240, 78, 210);
            Label11 = Etiqueta(this, "Label11", "Nº de páginas", 470, 60);
            txtNroPag = Colocar(this, new TextBox(), "txtNroPag", 470, 78, 100);
            Label8 = Etiqueta(this, "Label8", "Ubicación", 10, 110);
            txtUbicacion = Colocar(this, new TextBox(), "txtUbicacion", 10, 128, 210);
            Label7 = Etiqueta(this, "Label7", "ISBN", 240, 110);
            txtIsbn = Colocar(this, new TextBox(), "txtIsbn", 240, 128, 210);
            Label18 = Etiqueta(this, "Label18", "Sinopsis", 10, 160);
            txtSinopsis = Colocar(this, new TextBox { Multiline = true, Height = 150 }, "txtSinopsis", 10, 178, 670);
            cmdBuscar = Boton(this, "cmdBuscar", "Buscar", 470, 124, null);
            cmdNuevoCodigo = Boton(this, "cmdNuevoCodigo", "Nuevo código", 580, 124, null);
            lblMensajeEliminar = Etiqueta(this, "lblMensajeEliminar", "", 10, 340);
            lblMensajeEliminar.Visible = false;
            cmdNuevo = Boton(this, "cmdNuevo", "Nuevo", 10, 410, null);
            cmdEliminar = Boton(this, "cmdEliminar", "Eliminar", 120, 410, null);
            cmdAceptar = Boton(this, "cmdAceptar", "Aceptar", 350, 410, null);
            cmdCancelar = Boton(this, "cmdCancelar", "Cancelar", 460, 410, null);
            cmdSalir = Boton(this, "cmdSalir", "Salir", 590, 410, cmdSalir_Click);
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>Each field of a book and the column of Libros that keeps it.</summary>
        private (Control campo, string columna)[] Campos => new (Control, string)[]
        {
            (cbEditorial, "Editorial"), (cbGenero, "Genero"), (cbAutor, "Autor"), (cbLengua, "Lengua"), (txtEncuadernacion, "Encuadernacion"),
            (txtNroPag, "NroPaginas"), (txtUbicacion, "Ubicacion"), (txtIsbn, "Isbn"), (txtSinopsis, "Sinopsis")
        };

        /// <summary>The combos offer the values the books already have; the fields start empty.</summary>
        private void PantallaInicial()
        {
            foreach (var (campo, columna) in Campos.Take(4))
            {
                var combo = (ComboBox)campo;
                combo.Items.Clear();
                foreach (DataRow fila in conexionBD.ConsultaBD_DataTable("SELECT DISTINCT " + columna + " FROM Libros WHERE " + columna + " <> '' ORDER BY " + columna).Rows)
                    combo.Items.Add(fila[0]);
            }
            Mostrar(0);
        }

        /// <summary>Shows the book with that number (none: empty fields) and leaves any pending change.</summary>
        private void Mostrar(long libro)
        {
            var comando = new OleDbCommand("SELECT * FROM Libros WHERE CodLibro = ?", conexion);
            comando.Parameters.Add(new OleDbParameter("", libro));
            var tabla = new DataTable();
            using (OleDbDataReader lector = comando.ExecuteReader())
                tabla.Load(lector);
            DataRow fila = tabla.Rows.Count > 0 ? tabla.Rows[0] : null;
            cargando = true;
            foreach (var (campo, columna) in Campos)
                campo.Text = fila == null || fila[columna] is DBNull ? "" : Conversions.ToString(fila[columna]);
            cargando = false;
            codLibro = fila == null ? 0 : libro;
            modo = "";
            lblMensajeEliminar.Visible = false;
        }

        private void Campo_GotFocus(object sender, EventArgs e)
        {
            ((Control)sender).BackColor = colorear.ObtenerColor_Foco();
        }

        private void Campo_LostFocus(object sender, EventArgs e)
        {
            ((Control)sender).BackColor = colorear.ObtenercolorTextBox();
        }

        /// <summary>A change to a field: the book shown is being changed, or a new one written.</summary>
        private void Combo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!cargando && modo == "")
                modo = codLibro == 0 ? "Nuevo" : "Modificar";
        }

        private void Texto_TextChanged(object sender, EventArgs e)
        {
            Combo_SelectedIndexChanged(sender, e);
        }

        private void txtNroPag_KeyPress(object sender, KeyPressEventArgs e)
        {
            e.KeyChar = new Comprobaciones().textoSoloNumeros(e.KeyChar);
        }

        /// <summary>Nuevo: empty fields for a new book.</summary>
        private void cmdNuevo_Click(object sender, EventArgs e)
        {
            Mostrar(0);
            modo = "Nuevo";
            txtIsbn.Focus();
        }

        /// <summary>Nuevo código: a book with no ISBN of its own gets the next internal number as its code.</summary>
        private void cmdNuevoCodigo_Click(object sender, EventArgs e)
        {
            object mayor = new OleDbCommand("SELECT MAX(CodLibro) FROM Libros", conexion).ExecuteScalar();
            txtIsbn.Text = Conversions.ToString((mayor is DBNull || mayor == null ? 0 : Conversions.ToLong(mayor)) + 1);
        }

        /// <summary>Buscar: shows the book with the ISBN written.</summary>
        private void cmdBuscar_Click(object sender, EventArgs e)
        {
            var comando = new OleDbCommand("SELECT CodLibro FROM Libros WHERE Isbn = ?", conexion);
            comando.Parameters.Add(new OleDbParameter("", txtIsbn.Text));
            object libro = comando.ExecuteScalar();
            Mostrar(libro == null ? 0 : Conversions.ToLong(libro));
        }

        /// <summary>A button holds no controls: nothing is ever removed from it.</summary>
        private void cmdBuscar_ControlRemoved(object sender, ControlEventArgs e)
        {
        }

        /// <summary>Eliminar: asks for Aceptar to delete the book shown.</summary>
        private void cmdEliminar_Click(object sender, EventArgs e)
        {
            if (codLibro == 0)
                return;
            modo = "Eliminar";
            lblMensajeEliminar.Visible = true;
        }

        /// <summary>Aceptar: adds, changes or deletes the book as the pending mode says, and shows the result.</summary>
        private void cmdAceptar_Click(object sender, EventArgs e)
        {
            string sql;
            if (modo == "Nuevo")
                sql = "INSERT INTO Libros (" + string.Join(", ", Campos.Select(c => c.columna)) + ") VALUES (" + string.Join(", ", Campos.Select(c => "?")) + ")";
            else if (modo == "Modificar")
                sql = "UPDATE Libros SET " + string.Join(", ", Campos.Select(c => c.columna + " = ?")) + " WHERE CodLibro = ?";
            else if (modo == "Eliminar")
                sql = "DELETE FROM Libros WHERE CodLibro = ?";
            else
                return;
            var comando = new OleDbCommand(sql, conexion);
            if (modo != "Eliminar")
                foreach (var (campo, _) in Campos)
                    comando.Parameters.Add(new OleDbParameter("", campo.Text == "" ? (object)DBNull.Value : campo.Text));
            if (modo != "Nuevo")
                comando.Parameters.Add(new OleDbParameter("", codLibro));
            comando.ExecuteNonQuery();
            long libro = modo == "Nuevo" ? Conversions.ToLong(new OleDbCommand("SELECT MAX(CodLibro) FROM Libros", conexion).ExecuteScalar()) : modo == "Eliminar" ? 0 : codLibro;
            PantallaInicial();
            Mostrar(libro);
        }

        /// <summary>Cancelar: drops the pending change and shows the book as it is kept.</summary>
        private void cmdCancelar_Click(object sender, EventArgs e)
        {
            Mostrar(codLibro);
        }
    }
}
