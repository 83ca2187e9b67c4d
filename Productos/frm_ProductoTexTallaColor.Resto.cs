using System;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Avisos;
using Microsoft.VisualBasic.CompilerServices;
using PanelTactil;
using Utilidades;
using static Productos.Disposicion;

namespace Productos
{
    /// <summary>A size and colour of a textile product, with its code, prices and stock.</summary>
    public class TallaColorRow
    {
        public string Size { get; set; }
        public string Color { get; set; }
        public string Barcode { get; set; } = "";
        public string Description { get; set; } = "";
        public string ColorValue { get; set; } = "";
        public double PurchasePrice { get; set; }
        public double SalePrice { get; set; }
        public double Stock { get; set; }
        public double MinimumStock { get; set; }
        public int Position { get; set; }
    }

    /// <summary>
    /// The rest of the textile product window that its files call and that is missing. Here:
    /// its fields, its layout, its Load and Shown handlers, showing and
    /// saving a product (Productos), the size tiles, the tiles' click handlers (filter the list,
    /// choose the supplier and section, assign and unassign colours and sizes), and the size and
    /// colour list whose prices are saved with the product.
    /// </summary>
    public partial class frm_ProductoTexTallaColor
    {
        private static frm_ProductoTexTallaColor instancia;

        private Principal principal = new Principal();
        private OleDbConnection conexion;
        private string disco, proc, idiomaTrad, discoProc, conexionInformes, nombreBD;
        private Redimensionar tamaño;
        private Colorear colorear;
        private Idiomas idiomas;
        private bool c5f22581ed1d2284c4df9683d766fce69;
        private double anchoForm, altoForm;

        private ConexionBD database;
        private Utilidades1 utilities;
        private bool canModify, isEditing, isNewRecord, b_EsTipoRestaurante, b_HayBDTemp;
        private string productCode = "", currentMode = "";
        private long productId;
        private int decimales, statusCode;
        private Color defaultButtonColor;
        private BindingSource productBindingSource = new BindingSource();
        private readonly List<object> coloresAsignados = new List<object>(), tallasAsignadas = new List<object>();
        private List<TallaColorRow> tallaColorRows = new List<TallaColorRow>();
        private ObjetoPanel objpanel_ProvF, objpanel_Prov, objpanel_SeccF, objpanel_Secc, objpanel_ColorAsignado, objpanel_Color, objpanel_TallaAsignada, objpanel_Talla;

        internal DataGridView grid_Productos, grid_TallasColores;
        internal Label lblTitulo, lblInfoNuevo, lblInfoEliminacion, lblInfoModificacion, lblTemporada, lblNomProveedor, lblNomSeccion, lblEjemploColor;
        internal ComboBox cbTemporada, cbMarca;
        internal TextBox txtcodigo, txtnombre;
        internal Button btTallas, btcolores, btPrecios, btCerrarPrecios, cmdGuardar, cmdColor, cmdImagen;
        internal Panel Frame4, Panel1, frTallas, frColores, frPrecios;
        internal PanelTactil.PanelTactil panelProveedores, panelProveedoresF, panelSecciones, panelSeccionesF, panelColores, panelColoresAsignados, panelTallas, panelTallasAsignadas;
        internal PictureBox picColor, picImagen;

        /// <summary>Instances the textile window's layout.</summary>
        private void cargarInformacion()
        {
            SuspendLayout();
            Name = "frm_ProductoTexTallaColor";
            ClientSize = new Size(1100, 700);
            lblTitulo = Etiqueta(this, "lblTitulo", "Productos", 10, 8);
            lblTitulo.Font = new Font(Font.FontFamily, 14f, FontStyle.Bold);
            panelProveedoresF = Tactil(this, "panelProveedoresF", 10, 40, 530, 80);
            panelSeccionesF = Tactil(this, "panelSeccionesF", 560, 40, 530, 80);
            grid_Productos = new DataGridView { Name = "grid_Productos", Location = new Point(10, 130), Size = new Size(420, 500), ReadOnly = true, AllowUserToAddRows = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect };
            grid_Productos.CellClick += (s, e) => MostrarProducto();
            Controls.Add(grid_Productos);

            txtcodigo = Caja(this, "txtcodigo", "Código", 450, 130, 120);
            txtcodigo.KeyPress += OnDigitsKeyPress;
            txtcodigo.TextChanged += OnFieldChanged;
            txtnombre = Caja(this, "txtnombre", "Nombre", 590, 130, 300);
            txtnombre.TextChanged += OnFieldChanged;
            Etiqueta(this, "", "Proveedor", 450, 175);
            lblNomProveedor = Etiqueta(this, "lblNomProveedor", "", 530, 175);
            Etiqueta(this, "", "Sección", 700, 175);
            lblNomSeccion = Etiqueta(this, "lblNomSeccion", "", 770, 175);
            lblTemporada = Etiqueta(this, "lblTemporada", "Temporada", 450, 200);
            lblTemporada.Visible = false;
            cbTemporada = Colocar(this, new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Visible = false }, "cbTemporada", 450, 218, 180);
            cbTemporada.SelectedIndexChanged += OnFieldChanged;
            cbMarca = Combo(this, "cbMarca", "Marca", 650, 200, 180, ComboBoxStyle.DropDownList);
            cbMarca.SelectedIndexChanged += OnFieldChanged;
            picColor = new PictureBox { Name = "picColor", Location = new Point(850, 218), Size = new Size(30, 24), BorderStyle = BorderStyle.FixedSingle };
            Controls.Add(picColor);
            lblEjemploColor = Etiqueta(this, "lblEjemploColor", "", 885, 222);
            cmdColor = Boton(this, "cmdColor", "Color", 920, 214, OnPickColorClick);
            picImagen = new PictureBox { Name = "picImagen", Location = new Point(960, 130), Size = new Size(120, 70), BorderStyle = BorderStyle.FixedSingle, SizeMode = PictureBoxSizeMode.Zoom };
            picImagen.Click += OnPickImageClick;
            Controls.Add(picImagen);
            btcolores = Boton(this, "btcolores", "Colores", 450, 255, ShowColorPanel);
            btTallas = Boton(this, "btTallas", "Tallas", 560, 255, ShowSizePanel);
            btPrecios = Boton(this, "btPrecios", "Precios", 670, 255, ShowPricePanel);

            Panel1 = Marco(this, "Panel1", 450, 295, 640, 330);
            Etiqueta(Panel1, "", "Proveedor", 0, 0);
            panelProveedores = Tactil(Panel1, "panelProveedores", 0, 18, 640, 140);
            Etiqueta(Panel1, "", "Sección", 0, 165);
            panelSecciones = Tactil(Panel1, "panelSecciones", 0, 183, 640, 140);
            frColores = Marco(this, "frColores", 450, 295, 640, 330, false);
            panelColores = Tactil(frColores, "panelColores", 0, 0, 640, 160);
            panelColoresAsignados = Tactil(frColores, "panelColoresAsignados", 0, 170, 640, 160);
            frTallas = Marco(this, "frTallas", 450, 295, 640, 330, false);
            panelTallas = Tactil(frTallas, "panelTallas", 0, 0, 640, 160);
            panelTallasAsignadas = Tactil(frTallas, "panelTallasAsignadas", 0, 170, 640, 160);
            frPrecios = Marco(this, "frPrecios", 450, 295, 640, 330, false);
            grid_TallasColores = new DataGridView { Name = "grid_TallasColores", Location = new Point(0, 0), Size = new Size(640, 285), AllowUserToAddRows = false };
            frPrecios.Controls.Add(grid_TallasColores);
            btCerrarPrecios = Boton(frPrecios, "btCerrarPrecios", "Cerrar", 540, 292, ClosePricePanel);

            lblInfoNuevo = Etiqueta(this, "lblInfoNuevo", "", 450, 640);
            lblInfoEliminacion = Etiqueta(this, "lblInfoEliminacion", "", 450, 660);
            lblInfoModificacion = Etiqueta(this, "lblInfoModificacion", "", 450, 680);
            lblInfoNuevo.Visible = lblInfoEliminacion.Visible = lblInfoModificacion.Visible = false;
            Frame4 = Marco(this, "Frame4", 10, 640, 300, 50);
            cmdGuardar = Boton(this, "cmdGuardar", "Guardar", 980, 650, SaveClick);
            ResumeLayout(false);
            PerformLayout();
        }

        private void frm_ProductoTexTallaColor_Load(object sender, EventArgs e)
        {
            database = new ConexionBD(conexion);
            utilities = new Utilidades1(database, disco, proc, nombreBD, Application.StartupPath);
            PantallaInicial();
        }

        /// <summary>The licence check: an Individual licence has expired for this module.</summary>
        private void frm_ProductoTexTallaColor_Shown(object sender, EventArgs e)
        {
            if (Conversions.ToString(utilities.ObtenerTipoLic()) == "Individual")
                new frmModCaducado(conexion, disco, proc, tamaño, idiomaTrad).ShowDialog();
        }

        private static readonly Color[] Paleta = { Color.SteelBlue, Color.SeaGreen, Color.IndianRed, Color.Goldenrod, Color.MediumPurple, Color.Teal, Color.Chocolate, Color.SlateGray };

        /// <summary>The tile colour of a position in the palette, for tiles that keep none of their own.</summary>
        private Color ObtenerColorPaleta(object indice)
        {
            return Paleta[Math.Abs(Conversions.ToInteger(indice)) % Paleta.Length];
        }

        /// <summary>Shows the product of the list's current row with its assigned colours and sizes.</summary>
        private void MostrarProducto()
        {
            DataRowView fila = grid_Productos.CurrentRow?.DataBoundItem as DataRowView;
            productId = fila == null ? 0 : Conversions.ToLong(fila["CodProducto"]);
            txtcodigo.Text = Texto(fila, "Codigo");
            txtnombre.Text = Texto(fila, "Nombre");
            lblNomProveedor.Tag = Texto(fila, "Proveedor");
            lblNomProveedor.Text = Nombre("SELECT NOM_USUARIO FROM PROVEEDORES WHERE COD_USUARIO = ?", lblNomProveedor.Tag);
            lblNomSeccion.Tag = Texto(fila, "Seccion");
            lblNomSeccion.Text = Nombre("SELECT nombreSeccion FROM Secciones WHERE C_CodigoSecc = ?", lblNomSeccion.Tag);
            cbTemporada.SelectedValue = fila?["Temporada"] ?? DBNull.Value;
            cbMarca.SelectedValue = fila?["Marca"] ?? DBNull.Value;
            picColor.Tag = Texto(fila, "Color");
            picColor.BackColor = Conversions.ToString(picColor.Tag) == "" ? Color.Transparent : Color.FromArgb(Conversions.ToInteger(picColor.Tag));
            lblEjemploColor.BackColor = picColor.BackColor;
            picImagen.Tag = Texto(fila, "Imagen");
            picImagen.Image = File.Exists(Conversions.ToString(picImagen.Tag)) ? Image.FromFile(Conversions.ToString(picImagen.Tag)) : null;
            CargarColoresAsignados();
            CargarTallasAsignadas();
            EndEditMode();
        }

        private static string Texto(DataRowView fila, string columna)
        {
            return fila == null || fila[columna] is DBNull ? "" : Conversions.ToString(fila[columna]);
        }

        private string Nombre(string sql, object codigo)
        {
            var comando = new OleDbCommand(sql, conexion);
            comando.Parameters.Add(new OleDbParameter("", codigo));
            return Conversions.ToString(comando.ExecuteScalar() ?? "");
        }

        /// <summary>The size tiles (Tallas); a click assigns the size to the product.</summary>
        private void CargarTallas()
        {
            var lista = new List<object>();
            foreach (DataRow talla in database.ConsultaBD_DataTable("SELECT Codigo, Nombre FROM Tallas ORDER BY Codigo").Rows)
            {
                ObjetoPanel panel = objpanel_Talla;
                CrearPanelDesdeCadena(ref panel, "", Conversions.ToString(talla["Nombre"]), "", talla["Codigo"]);
                objpanel_Talla = panel;
                objpanel_Talla.ClickBoton += Talla_ClickBoton;
                lista.Add(objpanel_Talla);
            }
            panelTallas.MostrarLista(lista);
        }

        /// <summary>Adds the product in the fields (or writes it over the one shown), then its sizes and colours; the list is reloaded.</summary>
        private bool guardar_datos()
        {
            object[] valores = { txtcodigo.Text, txtnombre.Text, lblNomProveedor.Tag, lblNomSeccion.Tag, cbTemporada.SelectedValue, cbMarca.SelectedValue, picColor.Tag, picImagen.Tag };
            var comando = new OleDbCommand(productId == 0
                ? "INSERT INTO Productos (Codigo, Nombre, Proveedor, Seccion, Temporada, Marca, Color, Imagen, Baja) VALUES (?, ?, ?, ?, ?, ?, ?, ?, False)"
                : "UPDATE Productos SET Codigo = ?, Nombre = ?, Proveedor = ?, Seccion = ?, Temporada = ?, Marca = ?, Color = ?, Imagen = ? WHERE CodProducto = ?", conexion);
            foreach (object valor in valores)
                comando.Parameters.Add(new OleDbParameter("", valor ?? DBNull.Value));
            if (productId != 0)
                comando.Parameters.Add(new OleDbParameter("", productId));
            comando.ExecuteNonQuery();
            if (productId == 0)
                productId = Conversions.ToLong(new OleDbCommand("SELECT MAX(CodProducto) FROM Productos", conexion).ExecuteScalar());
            MuestraGridListaTallasColores(false);
            guardar_TallaColores();
            principal.cargarGridProductos(conexion, ref grid_Productos, ref productBindingSource, false, false, false, false, false);
            return true;
        }

        /// <summary>Leaves the change mode: no pending changes, no notice.</summary>
        private void EndEditMode()
        {
            isEditing = false;
            currentMode = "";
            lblInfoNuevo.Visible = lblInfoEliminacion.Visible = lblInfoModificacion.Visible = false;
        }

        /// <summary>Enters the change mode: the product has changes to save.</summary>
        private void ModoCambios()
        {
            isEditing = true;
            lblInfoModificacion.Visible = true;
        }

        private void ClosePricePanel(object sender, EventArgs e)
        {
            frPrecios.Visible = false;
            Panel1.Visible = true;
        }

        /// <summary>Marks the button of the panel on show (0 colours, 1 sizes, 2 prices).</summary>
        private void HighlightPanelButton(int indice)
        {
            Button[] botones = { btcolores, btTallas, btPrecios };
            for (int i = 0; i < botones.Length; i++)
                botones[i].BackColor = i == indice ? colorear.ObtenerColor_Resalto() : colorear.ObtenercolorFondoBoton();
        }

        /// <summary>
        /// Rebuilds the list of the product's sizes and colours, one row for each assigned size with
        /// each assigned colour (the rows already there keep their prices and stock), and shows it.
        /// </summary>
        private void MuestraGridListaTallasColores(bool mostrar)
        {
            var filas = new List<TallaColorRow>();
            foreach (ObjetoPanel talla in tallasAsignadas)
                foreach (ObjetoPanel color in coloresAsignados)
                {
                    TallaColorRow fila = tallaColorRows.FirstOrDefault(f => f.Size == Conversions.ToString(talla.Valor) && f.Color == Conversions.ToString(color.Valor))
                        ?? new TallaColorRow { Size = Conversions.ToString(talla.Valor), Color = Conversions.ToString(color.Valor), Description = talla.TextoBoton + " " + color.TextoBoton, ColorValue = Conversions.ToString(color.ColorBoton.ToArgb()) };
                    fila.Position = filas.Count + 1;
                    filas.Add(fila);
                }
            tallaColorRows = filas;
            grid_TallasColores.DataSource = filas;
            grid_TallasColores.Visible = mostrar;
        }

        private void ProveedorFiltro_ClickBoton(object sender, ObjetoPanel e)
        {
            productBindingSource.Filter = e.Valor is Principal.Proveedor proveedor ? "Proveedor = " + proveedor.Codigo : "";
        }

        private void SeccionFiltro_ClickBoton(object sender, ObjetoPanel e)
        {
            productBindingSource.Filter = e.Valor is Principal.Seccion seccion ? "Seccion = " + seccion.Codigo : "";
        }

        private void Proveedor_ClickBoton(object sender, ObjetoPanel e)
        {
            var proveedor = (Principal.Proveedor)e.Valor;
            lblNomProveedor.Text = proveedor.Nombre;
            lblNomProveedor.Tag = proveedor.Codigo;
            OnFieldChanged(sender, EventArgs.Empty);
        }

        private void Seccion_ClickBoton(object sender, ObjetoPanel e)
        {
            var seccion = (Principal.Seccion)e.Valor;
            lblNomSeccion.Text = seccion.Nombre;
            lblNomSeccion.Tag = seccion.Codigo;
            OnFieldChanged(sender, EventArgs.Empty);
        }

        private void Color_ClickBoton(object sender, ObjetoPanel e)
        {
            Asignar(coloresAsignados, e, ColorAsignado_ClickBoton, panelColoresAsignados);
        }

        private void Talla_ClickBoton(object sender, ObjetoPanel e)
        {
            Asignar(tallasAsignadas, e, TallaAsignada_ClickBoton, panelTallasAsignadas);
        }

        private void ColorAsignado_ClickBoton(object sender, ObjetoPanel e)
        {
            Quitar(coloresAsignados, e, panelColoresAsignados);
        }

        private void TallaAsignada_ClickBoton(object sender, ObjetoPanel e)
        {
            Quitar(tallasAsignadas, e, panelTallasAsignadas);
        }

        /// <summary>Adds a tile like the one clicked to the assigned ones, unless its value is there already.</summary>
        private void Asignar(List<object> asignados, ObjetoPanel origen, ObjetoPanel.ClickBotonEventHandler quitar, PanelTactil.PanelTactil panel)
        {
            if (asignados.Cast<ObjetoPanel>().Any(p => Equals(p.Valor, origen.Valor)))
                return;
            var asignado = new ObjetoPanel { ColorBoton = origen.ColorBoton, TextoBoton = origen.TextoBoton, VisibleLabel = false, Valor = origen.Valor };
            asignado.ClickBoton += quitar;
            asignados.Add(asignado);
            panel.MostrarLista(asignados);
            OnFieldChanged(origen, EventArgs.Empty);
        }

        private void Quitar(List<object> asignados, ObjetoPanel asignado, PanelTactil.PanelTactil panel)
        {
            asignados.Remove(asignado);
            panel.MostrarLista(asignados);
            OnFieldChanged(asignado, EventArgs.Empty);
        }
    }
}
