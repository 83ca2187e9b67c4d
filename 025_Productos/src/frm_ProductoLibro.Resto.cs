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

        private Button c1bf34aff310d5bc4bfe89de1172ec1a1, c61902c3be6a6779c658129e7c31962be, caf447fbd58a3ae3c31c303610d616f55, cc80e0b35e1fbfb2ab46080797d02f086, c59c0b39f4adcb2d737a40182ee9d5a7e, c1480852b110aa8ae644f85b42325ff06;
        private Label c33a475ca627226d564f598739c2e3437, c54a05cf72b493e9ef43ad62a47f0b9b0, c83d57569544e0c7bfcafbaa678ad0f67, cacc39e474ed1a3d03f214a09828c9e68, cb72e2b61341128367edf48bc83a9f0d9,
            cf2bee091013573ebd5e2201055694357, cbc1aa20907f27454df7f94901932e1ad, c4689f60a3a9202cf20fd394b96a009cc, ceb2b61ce16d44e7001c00319ce2a49ad, c0a13872e7c75d2cbf78c14a19f8ffb92;
        private ComboBox c916c46cc6bb0f322130f3484f1ab7465, c4cffea7e96f106eab3d65e2a9595e252, cf43646ab173ee07b1f212a32fd126e49, cbb1c5d23e959d5cf7cceb87d0f9bbf28;
        private TextBox c433f1ceefbe8799e038025437d3a3ffc, c040f3c3a7c3a93edf7bf4718f2c81835, c221bc7cfb17ea3db041c92f3172b0e9c, caa3e71dbb581aa8e6bda7d2526c0d1a7, c64fb0d041ae3e3e0ee439928de9818bd;
        private PanelTactil.ObjetoPanel c3221c82dffbbc09b6fdc13daccc7c10e, cb25e15a42f9118c719ea59d2ee2f9543, cc2cacdbfd423e84b59e5de1f040b2f52, cea2caef6084ed923215331ff750c0c45, cb9cad29592e6738eca300b2b99ced444, c7b9f2b5f39cd844a632ec21a33636a0c;

        private OleDbConnection conexion;
        private string disco, proc, nombreBD, idiomaTrad;
        private Redimensionar tamaño;
        private ConexionBD c8c325b12392febcfa2a4701dd2b933cf;
        private Utilidades1 cc8c8fe2b5c35619ebf858c34c22de56b;
        private Colorear colorear;
        private Button cmdSalir;
        private long codLibro;
        private string modo = "";
        private bool cargando;

        public frm_ProductoLibro(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            Load += c984aae03832ab59487dfb71272bdc0f6;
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
            cmdSalir = Boton(this, "cmdSalir", "Salir", 590, 410, c9c48a47e7deeadddad616c743f2371c4);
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
                foreach (DataRow fila in c8c325b12392febcfa2a4701dd2b933cf.ConsultaBD_DataTable("SELECT DISTINCT " + columna + " FROM Libros WHERE " + columna + " <> '' ORDER BY " + columna).Rows)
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

        private void c63198f0c388e594fe5e97ca16a9f60cb(object sender, EventArgs e)
        {
            ((Control)sender).BackColor = colorear.ObtenerColor_Foco();
        }

        private void caa732573d403ff054f559431cd0813a5(object sender, EventArgs e)
        {
            ((Control)sender).BackColor = colorear.ObtenercolorTextBox();
        }

        /// <summary>A change to a field: the book shown is being changed, or a new one written.</summary>
        private void cd8fbe8e57329276b1e6814ee36347ec8(object sender, EventArgs e)
        {
            if (!cargando && modo == "")
                modo = codLibro == 0 ? "Nuevo" : "Modificar";
        }

        private void c3732ed33d57093bc1ca66cdb010cb185(object sender, EventArgs e)
        {
            cd8fbe8e57329276b1e6814ee36347ec8(sender, e);
        }

        private void c0744e77888b5c7ea89ea62480b675d05(object sender, KeyPressEventArgs e)
        {
            e.KeyChar = new Comprobaciones().textoSoloNumeros(e.KeyChar);
        }

        /// <summary>Nuevo: empty fields for a new book.</summary>
        private void c620a0ab2828b426d6355c6b6e2975034(object sender, EventArgs e)
        {
            Mostrar(0);
            modo = "Nuevo";
            txtIsbn.Focus();
        }

        /// <summary>Nuevo código: a book with no ISBN of its own gets the next internal number as its code.</summary>
        private void c707866694f1f78550dafd1ea9d2ab0ed(object sender, EventArgs e)
        {
            object mayor = new OleDbCommand("SELECT MAX(CodLibro) FROM Libros", conexion).ExecuteScalar();
            txtIsbn.Text = Conversions.ToString((mayor is DBNull || mayor == null ? 0 : Conversions.ToLong(mayor)) + 1);
        }

        /// <summary>Buscar: shows the book with the ISBN written.</summary>
        private void c57583c60e14f939520ad06edd3940582(object sender, EventArgs e)
        {
            var comando = new OleDbCommand("SELECT CodLibro FROM Libros WHERE Isbn = ?", conexion);
            comando.Parameters.Add(new OleDbParameter("", txtIsbn.Text));
            object libro = comando.ExecuteScalar();
            Mostrar(libro == null ? 0 : Conversions.ToLong(libro));
        }

        /// <summary>A button holds no controls: nothing is ever removed from it.</summary>
        private void c71cf0eac017b5706118b6103f77af6a1(object sender, ControlEventArgs e)
        {
        }

        /// <summary>Eliminar: asks for Aceptar to delete the book shown.</summary>
        private void c6f3c26789f79ca61ab9b35d174b6c264(object sender, EventArgs e)
        {
            if (codLibro == 0)
                return;
            modo = "Eliminar";
            lblMensajeEliminar.Visible = true;
        }

        /// <summary>Aceptar: adds, changes or deletes the book as the pending mode says, and shows the result.</summary>
        private void ca9bd28803fd33613fa676373020a4a81(object sender, EventArgs e)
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
        private void c9416ff912804782e6e8db7b611ed555f(object sender, EventArgs e)
        {
            Mostrar(codLibro);
        }
    }
}
