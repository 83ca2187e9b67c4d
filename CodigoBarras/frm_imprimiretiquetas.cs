/*
 * Holds the constructor and fields of a Windows Forms window for choosing products and printing
 * labels for them. The constructor stores the connection, path parts, resize helper and language
 * it is given, and seeds the counters and text state. It then calls the report-connection,
 * database-name and startup routines before building the controls. After InitializeComponent it
 * resets idActual and checks the connection string to switch on an Access mode, which also sets a
 * label style string. The underscore fields hold the form's controls, and the other fields keep
 * the selection, position and print state that the rest of the class shares.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.OleDb;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CodigoBarras
{
	[DesignerGenerated]
	public partial class frm_imprimiretiquetas : Form
	{
		/// <summary>
		/// Every parameter is stored in a field before any helper method runs, so the helpers
		/// called below can already read disco, proc and the connection.
		/// </summary>
		public frm_imprimiretiquetas(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
			: base()
		{
			// Attaches frm_imprimiretiquetas_Load to the Load event, which fires when the form is
			// first shown, after this constructor has returned.
			this.Load += new EventHandler(this.frm_imprimiretiquetas_Load);
			this.estiloEtiqueta = "";
			this.esAccess = false;
			this.banderaInicial = true;
			this.banderaActiva = true;
			this.datos = new DataSet();
			this.modificado = false;
			this.filtro = "";
			this.idProducto = -1L;
			this.cantidadTotal = 0L;
			this.filaActual = 1;
			this.columnaActual = 0;
			this.filaInicial = 1;
			this.columnaInicial = 0;
			this.posicionX = 0;
			this.posicionY = 0;
			this.textoEntrada = "";
			this.medida1 = 0;
			this.medida2 = 0;
			this.separador = "";
			this.contador1 = 0;
			this.contador2 = 0;
			this.secuenciaCorte = "";
			this.puerto = "";
			this.conexionOle = conexion;
			// Wraps the same OleDbConnection that was passed in, so conexionOle and conexionBD
			// point at one database; the Access check below reads the connection string through
			// conexionBD._conexion.
			this.conexionBD = new ConexionBD(this.conexionOle);
			this.disco = disco;
			this.proc = proc;
			this.tamaño = tamaño;
			this.idiomaTrad = idiomaTrad;
			// Plain concatenation with no separator added: disco "D:\" and proc "Datos\" give
			// "D:\Datos\", but "D:" and "Datos" give "D:Datos".
			this.discoProc = this.disco + this.proc;
			// These three calls run before InitializeComponent, so any of their work that relies
			// on the designer-built controls would run before those controls exist.
			this.AbroConexionInformes();
			// Runs after AbroConexionInformes, so the name lookup follows the opening of the
			// report connection; keep this order when rearranging.
			this.nombreBD = this.obtenerNombreBD();
			this.lanzarPrincipal();
			this.InitializeComponent();
			// idActual is not set in the block above, so it holds 0 until this line sets it to -1
			// once the controls are built.
			this.idActual = -1L;
			// LCase lowers the whole connection string first, so the match ignores case. The
			// non-short-circuit | evaluates both Contains calls even when the first one already
			// matched.
			if (Strings.LCase(this.conexionBD._conexion.ConnectionString).Contains("access") | Strings.LCase(this.conexionBD._conexion.ConnectionString).Contains("<cadena_no_disponible>"))
			{
				this.esAccess = true;
				// Only Access connections get this style; for any other connection estiloEtiqueta
				// stays the empty string set at the start of the constructor.
				this.estiloEtiqueta = "babel { font-size: 1.0em;   }; caracter { data-dynamic: 'false'; }";
			}
		}

		/// <summary>
		/// Public and set to "" by the constructor, so code outside the form can read or assign it
		/// directly.
		/// </summary>
		public string secuenciaCorte;
		public string puerto;

		private OleDbConnection conexionOle;
		private OleDbConnection conexionInformes;
		private Redimensionar tamaño;
		private Colorear colorear;
		private string disco;
		private string proc;
		private double anchoForm;
		private double altoForm;
		private string idiomaTrad;
		private string discoProc;
		private string nombreBD;
		private Idiomas idiomas;
		private long idActual;
		private int valorEntero;
		private string estiloEtiqueta;
		private bool esAccess;
		private bool banderaInicial;
		/// <summary>
		/// Static, so a single value is shared by every instance of this form rather than each
		/// instance having its own.
		/// </summary>
		private static frm_imprimiretiquetas instancia;
		private bool banderaActiva;
		private IContainer components;

		/// <summary>
		/// Each underscore field holds a control for the property named in its
		/// AccessedThroughProperty attribute, and DebuggerBrowsable hides the raw field from the
		/// debugger views.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Panel1")]
		private Panel _Panel1;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("lblTitulo")]
		private Label _lblTitulo;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bt_salir_imprimir")]
		private Button _bt_salir_imprimir;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label4")]
		private Label _Label4;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("GroupBox2")]
		private GroupBox _GroupBox2;
		/// <summary>
		/// grid_seleccion_2 and grid_seleccion are declared with matching column sets further down:
		/// code, name, size, colour, price, quantity, program code, an image column and internal
		/// code.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("grid_seleccion_2")]
		private DataGridView _grid_seleccion_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("grid_seleccion")]
		private DataGridView _grid_seleccion;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bt_confirmarcantidad")]
		private Button _bt_confirmarcantidad;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("txt_cantidadetiquetas")]
		private TextBox _txt_cantidadetiquetas;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("lb_cantidad")]
		private Label _lb_cantidad;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("lb_nombreproducto")]
		private Label _lb_nombreproducto;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("GroupBox1")]
		private GroupBox _GroupBox1;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bt_ver_todos")]
		private Button _bt_ver_todos;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bt_buscarnombre")]
		private Button _bt_buscarnombre;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bt_buscarcodigo")]
		private Button _bt_buscarcodigo;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("txt_nombreproducto")]
		private TextBox _txt_nombreproducto;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("txt_codigoproducto")]
		private TextBox _txt_codigoproducto;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label3")]
		private Label _Label3;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label2")]
		private Label _Label2;
		/// <summary>
		/// The six columns declared after this field follow the same code, name, size, colour,
		/// price and internal-code pattern as the selection grids, but without quantity.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("grid_productos")]
		private DataGridView _grid_productos;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("fr_horizontal")]
		private Panel _fr_horizontal;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("lb_titulogrid")]
		private Label _lb_titulogrid;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Codigo")]
		private DataGridViewTextBoxColumn _Codigo;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Nombre_Producto")]
		private DataGridViewTextBoxColumn _Nombre_Producto;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Talla")]
		private DataGridViewTextBoxColumn _Talla;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Color")]
		private DataGridViewTextBoxColumn _Color;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("PVP")]
		private DataGridViewTextBoxColumn _PVP;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("CodigoInterno")]
		private DataGridViewTextBoxColumn _CodigoInterno;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("panelEtiquetas")]
		private PanelTactil.PanelTactil _panelEtiquetas;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("lblNomEtiqueta")]
		private Label _lblNomEtiqueta;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("frImprimirAPartir")]
		private Panel _frImprimirAPartir;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("txt_empezar")]
		private TextBox _txt_empezar;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label5")]
		private Label _Label5;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label1")]
		private Label _Label1;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label6")]
		private Label _Label6;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("LocucionVoz1")]
		private LocucionVoz.LocucionVoz _LocucionVoz1;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("codigo_sel_2")]
		private DataGridViewTextBoxColumn _codigo_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("nombre_sel_2")]
		private DataGridViewTextBoxColumn _nombre_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("talla_sel_2")]
		private DataGridViewTextBoxColumn _talla_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("color_sel_2")]
		private DataGridViewTextBoxColumn _color_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("pvp_sel_2")]
		private DataGridViewTextBoxColumn _pvp_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("cantidad_sel_2")]
		private DataGridViewTextBoxColumn _cantidad_sel_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("CodigoPrograma_2")]
		private DataGridViewTextBoxColumn _CodigoPrograma_2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Borrar")]
		private DataGridViewImageColumn _Borrar;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("CodigoInterno_sel2")]
		private DataGridViewTextBoxColumn _CodigoInterno_sel2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("codigo_sel")]
		private DataGridViewTextBoxColumn _codigo_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("nombre_sel")]
		private DataGridViewTextBoxColumn _nombre_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("talla_sel")]
		private DataGridViewTextBoxColumn _talla_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("color_sel")]
		private DataGridViewTextBoxColumn _color_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("pvp_sel")]
		private DataGridViewTextBoxColumn _pvp_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("cantidad_sel")]
		private DataGridViewTextBoxColumn _cantidad_sel;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("CodigoPrograma")]
		private DataGridViewTextBoxColumn _CodigoPrograma;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Borrar2")]
		private DataGridViewImageColumn _Borrar2;
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("CodigoInterno_sel")]
		private DataGridViewTextBoxColumn _CodigoInterno_sel;

		private ConexionBD conexionBD;
		/// <summary>
		/// Each form instance creates its own empty DataSet in the constructor, and it is not
		/// shared between windows.
		/// </summary>
		private DataSet datos;
		private bool modificado;
		private string filtro;
		private long idProducto;
		/// <summary>
		/// The constructor never assigns this field or the other auxiliary and label-data strings,
		/// so they start as null rather than "". Code that concatenates them or calls methods on
		/// them must allow for that.
		/// </summary>
		private string textoAuxiliar1;
		private long cantidadTotal;
		private string textoAuxiliar2;
		private int indiceFila;
		private string datoEtiqueta1;
		private string datoEtiqueta2;
		private string datoEtiqueta3;
		private string datoEtiqueta4;
		private Etiqueta etiqueta;
		/// <summary>
		/// The row counters start at 1 while the column counters start at 0, so the first position
		/// is row 1, column 0. Keep that difference in mind when comparing or resetting them.
		/// </summary>
		private int filaActual;
		private int columnaActual;
		private int filaInicial;
		private int columnaInicial;
		/// <summary>
		/// Both coordinates start at 0 in the constructor.
		/// </summary>
		private int posicionX;
		private int posicionY;
		private string cadenaAuxiliar1;
		private string cadenaAuxiliar2;
		/// <summary>
		/// Internal, so other code in the same assembly can read and set the panel location and
		/// size directly.
		/// </summary>
		internal Point ubicacionPanel;
		internal Size tamañoPanel;
		private string textoEntrada;
		private int medida1;
		private int medida2;
		private string separador;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("objpanel_Imp")]
		private ObjetoPanel _objpanel_Imp;

		/// <summary>
		/// Both counters are reset to 0 in the constructor.
		/// </summary>
		private int contador1;
		private int contador2;
	}
}
