using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Data.OleDb;

namespace Productos
{
	    public partial class frm_ProductoLibro : Form
	    {
		    internal virtual Button cmdCancelar
		    {
			    get
			    {
				    return _cmdCancelar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdCancelar_Click);
				    Button c = _cmdCancelar;
				    if (c != null) c.Click -= b;
				    _cmdCancelar = value;
				    c = _cmdCancelar;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdAceptar
		    {
			    get
			    {
				    return _cmdAceptar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdAceptar_Click);
				    Button c = _cmdAceptar;
				    if (c != null) c.Click -= b;
				    _cmdAceptar = value;
				    c = _cmdAceptar;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Label lblMensajeEliminar
		    {
			    get
			    {
				    return _lblMensajeEliminar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _lblMensajeEliminar = value;
			    }
		    }

		    internal virtual Button cmdNuevoCodigo
		    {
			    get
			    {
				    return _cmdNuevoCodigo;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdNuevoCodigo_Click);
				    Button c = _cmdNuevoCodigo;
				    if (c != null) c.Click -= b;
				    _cmdNuevoCodigo = value;
				    c = _cmdNuevoCodigo;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdEliminar
		    {
			    get
			    {
				    return _cmdEliminar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdEliminar_Click);
				    Button c = _cmdEliminar;
				    if (c != null) c.Click -= b;
				    _cmdEliminar = value;
				    c = _cmdEliminar;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdBuscar
		    {
			    get
			    {
				    return _cmdBuscar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdBuscar_Click);
				    ControlEventHandler c = new ControlEventHandler(cmdBuscar_ControlRemoved);
				    Button d = _cmdBuscar;
				    if (d != null)
				    {
					    d.Click -= b;
					    d.ControlRemoved -= c;
				    }
				    _cmdBuscar = value;
				    d = _cmdBuscar;
				    if (d != null)
				    {
					    d.Click += b;
					    d.ControlRemoved += c;
				    }
			    }
		    }

		    internal virtual Button cmdNuevo
		    {
			    get
			    {
				    return _cmdNuevo;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(cmdNuevo_Click);
				    Button c = _cmdNuevo;
				    if (c != null) c.Click -= b;
				    _cmdNuevo = value;
				    c = _cmdNuevo;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual ComboBox cbEditorial
		    {
			    get
			    {
				    return _cbEditorial;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Combo_SelectedIndexChanged);
				    ComboBox e = _cbEditorial;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    _cbEditorial = value;
				    e = _cbEditorial;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label15
		    {
			    get
			    {
				    return _Label15;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label15 = value;
			    }
		    }

		    internal virtual ComboBox cbGenero
		    {
			    get
			    {
				    return _cbGenero;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Combo_SelectedIndexChanged);
				    ComboBox e = _cbGenero;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    _cbGenero = value;
				    e = _cbGenero;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label14
		    {
			    get
			    {
				    return _Label14;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label14 = value;
			    }
		    }

		    internal virtual ComboBox cbAutor
		    {
			    get
			    {
				    return _cbAutor;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Combo_SelectedIndexChanged);
				    ComboBox e = _cbAutor;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    _cbAutor = value;
				    e = _cbAutor;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label13
		    {
			    get
			    {
				    return _Label13;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label13 = value;
			    }
		    }

		    internal virtual TextBox txtEncuadernacion
		    {
			    get
			    {
				    return _txtEncuadernacion;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Texto_TextChanged);
				    TextBox e = _txtEncuadernacion;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    _txtEncuadernacion = value;
				    e = _txtEncuadernacion;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label12
		    {
			    get
			    {
				    return _Label12;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label12 = value;
			    }
		    }

		    internal virtual TextBox txtNroPag
		    {
			    get
			    {
				    return _txtNroPag;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Texto_TextChanged);
				    KeyPressEventHandler e = new KeyPressEventHandler(txtNroPag_KeyPress);
				    TextBox f = _txtNroPag;
				    if (f != null)
				    {
					    f.GotFocus -= b;
					    f.LostFocus -= c;
					    f.TextChanged -= d;
					    f.KeyPress -= e;
				    }
				    _txtNroPag = value;
				    f = _txtNroPag;
				    if (f != null)
				    {
					    f.GotFocus += b;
					    f.LostFocus += c;
					    f.TextChanged += d;
					    f.KeyPress += e;
				    }
			    }
		    }

		    internal virtual Label Label11
		    {
			    get
			    {
				    return _Label11;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label11 = value;
			    }
		    }

		    internal virtual TextBox txtUbicacion
		    {
			    get
			    {
				    return _txtUbicacion;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Texto_TextChanged);
				    TextBox e = _txtUbicacion;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    _txtUbicacion = value;
				    e = _txtUbicacion;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label8
		    {
			    get
			    {
				    return _Label8;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label8 = value;
			    }
		    }

		    internal virtual TextBox txtIsbn
		    {
			    get
			    {
				    return _txtIsbn;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Texto_TextChanged);
				    TextBox e = _txtIsbn;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    _txtIsbn = value;
				    e = _txtIsbn;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label7
		    {
			    get
			    {
				    return _Label7;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label7 = value;
			    }
		    }

		    internal virtual ComboBox cbLengua
		    {
			    get
			    {
				    return _cbLengua;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Combo_SelectedIndexChanged);
				    ComboBox e = _cbLengua;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    _cbLengua = value;
				    e = _cbLengua;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label17
		    {
			    get
			    {
				    return _Label17;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label17 = value;
			    }
		    }

		    internal virtual Label Label18
		    {
			    get
			    {
				    return _Label18;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _Label18 = value;
			    }
		    }

		    internal virtual TextBox txtSinopsis
		    {
			    get
			    {
				    return _txtSinopsis;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(Campo_GotFocus);
				    EventHandler c = new EventHandler(Campo_LostFocus);
				    EventHandler d = new EventHandler(Texto_TextChanged);
				    TextBox e = _txtSinopsis;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    _txtSinopsis = value;
				    e = _txtSinopsis;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Prov
		    {
			    get
			    {
				    return _objpanel_Prov;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_Prov = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Secc
		    {
			    get
			    {
				    return _objpanel_Secc;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_Secc = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_ColorAsignado
		    {
			    get
			    {
				    return _objpanel_ColorAsignado;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_ColorAsignado = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Color
		    {
			    get
			    {
				    return _objpanel_Color;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_Color = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_TallaAsignada
		    {
			    get
			    {
				    return _objpanel_TallaAsignada;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_TallaAsignada = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Talla
		    {
			    get
			    {
				    return _objpanel_Talla;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    _objpanel_Talla = value;
			    }
		    }

	        private void cmdSalir_Click(object sender, System.EventArgs e)
	        {
		        instancia = Support.ProductoLibroHolder.LibroForm;
		        Close();
	        }

	        private void frm_ProductoLibro_Load(object sender, System.EventArgs e)
	        {
		        conexionBD = new Utilidades.ConexionBD(conexion);
		        cc8c8fe2b5c35619ebf858c34c22de56b = new Utilidades.Utilidades1(conexionBD, disco, proc, nombreBD, Application.StartupPath);
		        PantallaInicial();
	        }
	    }

}
