/*
 * Declares the private state of one part of the frmDiseñoFolio Windows Forms partial class. This
 * state comprises two OLE DB connections, helper objects, a DataSet, a run of generically named
 * string, numeric and flag fields, and the controls that make up the form. No field here is given
 * an initializer, so each one starts at its type's default until other code assigns it. That
 * default is null for references and strings, zero for numbers and false for flags. Every member
 * is private, so other types can reach this state only through members of the class.
 */
namespace CodigoBarras {
    using System.ComponentModel;
    using System.Data;
    using System.Data.OleDb;
    using System.Net.Http;
    using System.Windows.Forms;
    using BotonAyuda;
    using LocucionVoz;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Newtonsoft.Json;
    using Microsoft.Reporting.WinForms;

    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmDiseñoFolio : System.Windows.Forms.Form {
        /// <summary>
        /// Both connections are declared without a value, so each stays null until code creates
        /// one. Any use before that point fails with a NullReferenceException.
        /// </summary>
        private System.Data.OleDb.OleDbConnection cnConexion;

        private System.Data.OleDb.OleDbConnection cnConexion2;

        private Redimensionar objRedimensionar;

        private Colorear objColorear;

        private string strValor1;

        private string strValor2;

        private double dblValor1;

        private double dblValor2;

        private string strValor3;

        private string strValor4;

        private string strValor5;

        private Idiomas objIdiomas;

        private long lngValor1;

        private int intValor1;

        private string strValor6;

        private bool blnBandera1;

        /// <summary>
        /// This is a static field, so a single slot is shared by every frmDiseñoFolio object rather
        /// than held per form. It stays null until something stores an instance in it.
        /// </summary>
        private static frmDiseñoFolio instanciaPredeterminada;

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        private System.Windows.Forms.TextBox _txt_a;

        private System.Windows.Forms.CheckBox _check_talla_cen;

        private System.Windows.Forms.GroupBox _Group_datos;

        private System.Windows.Forms.CheckBox _check_color_cen;

        private System.Windows.Forms.CheckBox _check_codigo_cen;

        private System.Windows.Forms.CheckBox _check_pvp_cen;

        private System.Windows.Forms.CheckBox _check_nombre_cen;

        private System.Windows.Forms.CheckBox _check_talla_neg;

        private System.Windows.Forms.CheckBox _check_color_neg;

        private System.Windows.Forms.CheckBox _check_codigo_neg;

        private System.Windows.Forms.CheckBox _check_pvp_neg;

        private System.Windows.Forms.CheckBox _check_nombre_neg;

        private System.Windows.Forms.Label _Label13;

        private System.Windows.Forms.Label _Label12;

        private System.Windows.Forms.Label _Label11;

        private System.Windows.Forms.Label _Label5;

        private System.Windows.Forms.Label _Label6;

        private System.Windows.Forms.TextBox _txtLinea_pvp;

        private System.Windows.Forms.TextBox _txtCodBarras;

        private System.Windows.Forms.TextBox _txt_f;

        private System.Windows.Forms.TextBox _txt_e;

        private System.Windows.Forms.TextBox _txtLinea_color;

        private System.Windows.Forms.TextBox _txtLinea_talla;

        private System.Windows.Forms.TextBox _txtLinea_nombre;

        private System.Windows.Forms.TextBox _txt_d;

        private System.Windows.Forms.TextBox _txt_c;

        private System.Windows.Forms.TextBox _txt_b;

        private System.Windows.Forms.GroupBox _Group_diseno;

        private System.Windows.Forms.Label _Label21;

        private System.Windows.Forms.Panel _fr_horizontal;

        private System.Windows.Forms.Button _cmd_Salir;

        private System.Windows.Forms.Button _cmdGuardarDiseño;

        private System.Windows.Forms.Button _bt_imprimir;

        private System.Windows.Forms.Button _Button1;

        private System.Windows.Forms.Label _Label20;

        private System.Windows.Forms.Timer _tmrIdiomas;

        private System.Windows.Forms.GroupBox _GroupBox2;

        private System.Windows.Forms.Label _Label8;

        private System.Windows.Forms.Label _Label10;

        private System.Windows.Forms.TextBox _txt_anchoetiqueta;

        private System.Windows.Forms.Label _Label9;

        private System.Windows.Forms.TextBox _txt_etixcol;

        private System.Windows.Forms.TextBox _txt_altoetiqueta;

        private System.Windows.Forms.Label _lb_impresora;

        private System.Windows.Forms.Label _Label1;

        private System.Windows.Forms.Label _lb_codigoetiqueta;

        private System.Windows.Forms.Button _cmd_modificar;

        private System.Windows.Forms.TextBox _txt_nombreetiqueta;

        private System.Windows.Forms.Label _lblTitulo;

        private System.Windows.Forms.GroupBox _Group_impresora;

        private System.Windows.Forms.PictureBox _PictureBox2;

        private System.Windows.Forms.Panel _Panel1;

        private System.Windows.Forms.Label _lb_nombreetiqueta;

        private System.Windows.Forms.GroupBox _Group_tamano;

        private System.Windows.Forms.GroupBox _GroupBox1;

        private System.Windows.Forms.TextBox _txt_anchopapel;

        private System.Windows.Forms.Label _Label14;

        private System.Windows.Forms.TextBox _txt_altopapel;

        private System.Windows.Forms.Label _Label22;

        private System.Windows.Forms.Label _Label7;

        private System.Windows.Forms.TextBox _txt_etiqxfila;

        private System.Windows.Forms.Panel _fr_cabecera;

        private System.Windows.Forms.Panel _Panel_datos;

        private System.Windows.Forms.GroupBox _Group_margenes;

        private System.Windows.Forms.Label _Label19;

        private System.Windows.Forms.Label _Label18;

        private System.Windows.Forms.Label _Label17;

        private System.Windows.Forms.Label _Label16;

        private System.Windows.Forms.PictureBox _PictureBox1;

        private System.Windows.Forms.Label _Label15;

        /// <summary>
        /// These five fields use the btnOnOff type from outside System.Windows.Forms. Their
        /// ordering in this list does not set their layout or tab order on the form.
        /// </summary>
        private btnOnOff _bt_on_color;

        private btnOnOff _bt_on_talla;

        private btnOnOff _bt_on_pvp;

        private btnOnOff _bt_on_codigobarras;

        private btnOnOff _bt_on_nombre;

        private System.Windows.Forms.GroupBox _GroupNumEtiquetas;

        private System.Windows.Forms.Button _cmd40;

        private System.Windows.Forms.Button _cmd60;

        private System.Windows.Forms.Button _cmd80;

        /// <summary>
        /// The type is written with its namespace in full, PanelTactil.PanelTactil, because no
        /// using directive at the top imports PanelTactil.
        /// </summary>
        private PanelTactil.PanelTactil _panel_impresoras;

        /// <summary>
        /// The global:: prefix makes the compiler resolve LocucionVoz.LocucionVoz from the root
        /// namespace. Without it, the name could bind to the imported LocucionVoz namespace or to a
        /// same-named member in scope and fail to compile or pick the wrong symbol.
        /// </summary>
        private global::LocucionVoz.LocucionVoz _LocucionVoz1;

        private System.Windows.Forms.GroupBox _GroupBox3;

        private System.Windows.Forms.Button _cmd33;

        private System.Windows.Forms.Button _cmd44;

        private System.Windows.Forms.Button _cmd27;

        private System.Windows.Forms.Label _Label3;

        private System.Windows.Forms.Label _Label4;

        private System.Windows.Forms.Label _Label2;

        private System.Windows.Forms.Label _Label24;

        private System.Windows.Forms.Label _Label23;

        /// <summary>
        /// From here on the fields are plain state again, declared after the controls. The bool
        /// flags start as false and the long and int counters start as zero.
        /// </summary>
        private bool blnBandera2;

        private bool blnBandera3;

        private bool blnBandera4;

        private ConexionBD objConexionBD;

        /// <summary>
        /// The DataSet is null until created. Any code reading its tables must run after it is
        /// assigned.
        /// </summary>
        private System.Data.DataSet dsDatos;

        private bool blnBandera5;

        private string strValor7;

        private long lngValor2;

        private string strValor8;

        private bool blnBandera6;

        private bool blnBandera7;

        private long lngValor3;

        private string strValor9;

        private string strValor10;

        private string strValor11;

        /// <summary>
        /// This ObjetoPanel field and the one further down each start null. They are separate
        /// references, so assigning one does not affect the other.
        /// </summary>
        private ObjetoPanel _objPanel_Empleado;

        private int intValor2;

        private int intValor3;

        private int intValor4;

        private string strValor12;

        private string strValor13;

        private int intValor5;

        private long lngValor4;

        private ObjetoPanel _objpanel_Imp;

        private string strValor14;

        private string strValor15;

        /// <summary>
        /// This is the last of the string fields. Like the others, it is null rather than empty
        /// until set, so comparisons or method calls on it need a value first.
        /// </summary>
        private string strValor16;
    }
}
