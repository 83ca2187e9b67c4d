/*
 * A Windows Forms form for entering and editing a book product, with its designer controls exposed
 * as properties. Each property setter detaches this form's handlers from the control it replaces
 * and attaches them to the new one. Text boxes share Campo_GotFocus, Campo_LostFocus and
 * Texto_TextChanged, and combo boxes share the two focus handlers plus Combo_SelectedIndexChanged,
 * so changes to one field go through common code. On Load, the form builds a database connection
 * object from conexion, then a helper built on that connection, and only then calls
 * PantallaInicial.
 */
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
		    /// <summary>
		    /// Cancel button property; its setter keeps cmdCancelar_Click attached to whichever
		    /// Button instance is currently assigned.
		    /// </summary>
		    internal virtual Button cmdCancelar
		    {
			    get
			    {
				    return _cmdCancelar;
			    }

			    // Synchronized makes the setter take a lock on this form instance, so two threads
			    // assigning the property at the same time cannot interleave the detach, store and
			    // attach steps.
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    // Detaching from the old button first stops it from still raising
				    // cmdCancelar_Click after being replaced. It also avoids a second subscription
				    // when the same button is assigned twice.
				    if (_cmdCancelar != null) _cmdCancelar.Click -= cmdCancelar_Click;
				    _cmdCancelar = value;
				    // Assigning null clears the field and attaches nothing, leaving no control
				    // wired to the handler.
				    if (_cmdCancelar != null) _cmdCancelar.Click += cmdCancelar_Click;
			    }
		    }

		    /// <summary>
		    /// Accept button property, using the same detach-then-attach wiring for
		    /// cmdAceptar_Click.
		    /// </summary>
		    internal virtual Button cmdAceptar
		    {
			    get
			    {
				    return _cmdAceptar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cmdAceptar != null) _cmdAceptar.Click -= cmdAceptar_Click;
				    _cmdAceptar = value;
				    if (_cmdAceptar != null) _cmdAceptar.Click += cmdAceptar_Click;
			    }
		    }

		    /// <summary>
		    /// Labels carry no event wiring, so their setters only store the reference under the
		    /// lock.
		    /// </summary>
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

		    /// <summary>
		    /// Same wiring pattern, binding cmdNuevoCodigo_Click to the assigned button.
		    /// </summary>
		    internal virtual Button cmdNuevoCodigo
		    {
			    get
			    {
				    return _cmdNuevoCodigo;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cmdNuevoCodigo != null) _cmdNuevoCodigo.Click -= cmdNuevoCodigo_Click;
				    _cmdNuevoCodigo = value;
				    if (_cmdNuevoCodigo != null) _cmdNuevoCodigo.Click += cmdNuevoCodigo_Click;
			    }
		    }

		    /// <summary>
		    /// Same wiring pattern, binding cmdEliminar_Click to the assigned button.
		    /// </summary>
		    internal virtual Button cmdEliminar
		    {
			    get
			    {
				    return _cmdEliminar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cmdEliminar != null) _cmdEliminar.Click -= cmdEliminar_Click;
				    _cmdEliminar = value;
				    if (_cmdEliminar != null) _cmdEliminar.Click += cmdEliminar_Click;
			    }
		    }

		    /// <summary>
		    /// The search button is wired to two events, Click and ControlRemoved, and both move
		    /// together on reassignment.
		    /// </summary>
		    internal virtual Button cmdBuscar
		    {
			    get
			    {
				    return _cmdBuscar;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cmdBuscar != null)
				    {
					    _cmdBuscar.Click -= cmdBuscar_Click;
					    // Both handlers must be removed from the old button, or the one left
					    // behind would keep firing on a control the form no longer holds.
					    _cmdBuscar.ControlRemoved -= cmdBuscar_ControlRemoved;
				    }
				    _cmdBuscar = value;
				    if (_cmdBuscar != null)
				    {
					    _cmdBuscar.Click += cmdBuscar_Click;
					    _cmdBuscar.ControlRemoved += cmdBuscar_ControlRemoved;
				    }
			    }
		    }

		    /// <summary>
		    /// Same wiring pattern, binding cmdNuevo_Click to the assigned button.
		    /// </summary>
		    internal virtual Button cmdNuevo
		    {
			    get
			    {
				    return _cmdNuevo;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cmdNuevo != null) _cmdNuevo.Click -= cmdNuevo_Click;
				    _cmdNuevo = value;
				    if (_cmdNuevo != null) _cmdNuevo.Click += cmdNuevo_Click;
			    }
		    }

		    /// <summary>
		    /// Each combo box gets the shared focus handlers and Combo_SelectedIndexChanged. The
		    /// handlers receive the combo as sender, so one method serves cbEditorial, cbGenero,
		    /// cbAutor and cbLengua.
		    /// </summary>
		    internal virtual ComboBox cbEditorial
		    {
			    get
			    {
				    return _cbEditorial;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cbEditorial != null)
				    {
					    _cbEditorial.GotFocus -= Campo_GotFocus;
					    _cbEditorial.LostFocus -= Campo_LostFocus;
					    _cbEditorial.SelectedIndexChanged -= Combo_SelectedIndexChanged;
				    }
				    _cbEditorial = value;
				    if (_cbEditorial != null)
				    {
					    _cbEditorial.GotFocus += Campo_GotFocus;
					    _cbEditorial.LostFocus += Campo_LostFocus;
					    _cbEditorial.SelectedIndexChanged += Combo_SelectedIndexChanged;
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

		    /// <summary>
		    /// Genre combo with the same three shared handlers as cbEditorial.
		    /// </summary>
		    internal virtual ComboBox cbGenero
		    {
			    get
			    {
				    return _cbGenero;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cbGenero != null)
				    {
					    _cbGenero.GotFocus -= Campo_GotFocus;
					    _cbGenero.LostFocus -= Campo_LostFocus;
					    _cbGenero.SelectedIndexChanged -= Combo_SelectedIndexChanged;
				    }
				    _cbGenero = value;
				    if (_cbGenero != null)
				    {
					    _cbGenero.GotFocus += Campo_GotFocus;
					    _cbGenero.LostFocus += Campo_LostFocus;
					    _cbGenero.SelectedIndexChanged += Combo_SelectedIndexChanged;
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

		    /// <summary>
		    /// Author combo with the same three shared handlers.
		    /// </summary>
		    internal virtual ComboBox cbAutor
		    {
			    get
			    {
				    return _cbAutor;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cbAutor != null)
				    {
					    _cbAutor.GotFocus -= Campo_GotFocus;
					    _cbAutor.LostFocus -= Campo_LostFocus;
					    _cbAutor.SelectedIndexChanged -= Combo_SelectedIndexChanged;
				    }
				    _cbAutor = value;
				    if (_cbAutor != null)
				    {
					    _cbAutor.GotFocus += Campo_GotFocus;
					    _cbAutor.LostFocus += Campo_LostFocus;
					    _cbAutor.SelectedIndexChanged += Combo_SelectedIndexChanged;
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

		    /// <summary>
		    /// Each text box gets the shared focus handlers and Texto_TextChanged instead of the
		    /// combo selection handler.
		    /// </summary>
		    internal virtual TextBox txtEncuadernacion
		    {
			    get
			    {
				    return _txtEncuadernacion;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_txtEncuadernacion != null)
				    {
					    _txtEncuadernacion.GotFocus -= Campo_GotFocus;
					    _txtEncuadernacion.LostFocus -= Campo_LostFocus;
					    _txtEncuadernacion.TextChanged -= Texto_TextChanged;
				    }
				    _txtEncuadernacion = value;
				    if (_txtEncuadernacion != null)
				    {
					    _txtEncuadernacion.GotFocus += Campo_GotFocus;
					    _txtEncuadernacion.LostFocus += Campo_LostFocus;
					    _txtEncuadernacion.TextChanged += Texto_TextChanged;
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

		    /// <summary>
		    /// txtNroPag is the only text box here that also subscribes to KeyPress, through
		    /// txtNroPag_KeyPress. Its keystrokes therefore pass through that handler as well as
		    /// the shared ones.
		    /// </summary>
		    internal virtual TextBox txtNroPag
		    {
			    get
			    {
				    return _txtNroPag;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_txtNroPag != null)
				    {
					    _txtNroPag.GotFocus -= Campo_GotFocus;
					    _txtNroPag.LostFocus -= Campo_LostFocus;
					    _txtNroPag.TextChanged -= Texto_TextChanged;
					    // KeyPress is removed with the other three handlers, so a replaced box
					    // keeps no subscription to this form.
					    _txtNroPag.KeyPress -= txtNroPag_KeyPress;
				    }
				    _txtNroPag = value;
				    if (_txtNroPag != null)
				    {
					    _txtNroPag.GotFocus += Campo_GotFocus;
					    _txtNroPag.LostFocus += Campo_LostFocus;
					    _txtNroPag.TextChanged += Texto_TextChanged;
					    _txtNroPag.KeyPress += txtNroPag_KeyPress;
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

		    /// <summary>
		    /// Location text box, wired like the other text boxes.
		    /// </summary>
		    internal virtual TextBox txtUbicacion
		    {
			    get
			    {
				    return _txtUbicacion;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_txtUbicacion != null)
				    {
					    _txtUbicacion.GotFocus -= Campo_GotFocus;
					    _txtUbicacion.LostFocus -= Campo_LostFocus;
					    _txtUbicacion.TextChanged -= Texto_TextChanged;
				    }
				    _txtUbicacion = value;
				    if (_txtUbicacion != null)
				    {
					    _txtUbicacion.GotFocus += Campo_GotFocus;
					    _txtUbicacion.LostFocus += Campo_LostFocus;
					    _txtUbicacion.TextChanged += Texto_TextChanged;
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

		    /// <summary>
		    /// ISBN text box, wired like the other text boxes.
		    /// </summary>
		    internal virtual TextBox txtIsbn
		    {
			    get
			    {
				    return _txtIsbn;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_txtIsbn != null)
				    {
					    _txtIsbn.GotFocus -= Campo_GotFocus;
					    _txtIsbn.LostFocus -= Campo_LostFocus;
					    _txtIsbn.TextChanged -= Texto_TextChanged;
				    }
				    _txtIsbn = value;
				    if (_txtIsbn != null)
				    {
					    _txtIsbn.GotFocus += Campo_GotFocus;
					    _txtIsbn.LostFocus += Campo_LostFocus;
					    _txtIsbn.TextChanged += Texto_TextChanged;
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

		    /// <summary>
		    /// Language combo with the shared focus and selection handlers.
		    /// </summary>
		    internal virtual ComboBox cbLengua
		    {
			    get
			    {
				    return _cbLengua;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_cbLengua != null)
				    {
					    _cbLengua.GotFocus -= Campo_GotFocus;
					    _cbLengua.LostFocus -= Campo_LostFocus;
					    _cbLengua.SelectedIndexChanged -= Combo_SelectedIndexChanged;
				    }
				    _cbLengua = value;
				    if (_cbLengua != null)
				    {
					    _cbLengua.GotFocus += Campo_GotFocus;
					    _cbLengua.LostFocus += Campo_LostFocus;
					    _cbLengua.SelectedIndexChanged += Combo_SelectedIndexChanged;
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

		    /// <summary>
		    /// Synopsis text box, wired like the other text boxes.
		    /// </summary>
		    internal virtual TextBox txtSinopsis
		    {
			    get
			    {
				    return _txtSinopsis;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    if (_txtSinopsis != null)
				    {
					    _txtSinopsis.GotFocus -= Campo_GotFocus;
					    _txtSinopsis.LostFocus -= Campo_LostFocus;
					    _txtSinopsis.TextChanged -= Texto_TextChanged;
				    }
				    _txtSinopsis = value;
				    if (_txtSinopsis != null)
				    {
					    _txtSinopsis.GotFocus += Campo_GotFocus;
					    _txtSinopsis.LostFocus += Campo_LostFocus;
					    _txtSinopsis.TextChanged += Texto_TextChanged;
				    }
			    }
		    }

		    /// <summary>
		    /// The ObjetoPanel properties only store a reference under the lock. No handlers are
		    /// attached here, so a reassignment changes no event wiring.
		    /// </summary>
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

	        /// <summary>
	        /// Closing handler that first stores Support.ProductoLibroHolder.LibroForm into
	        /// instancia, then closes the form.
	        /// </summary>
	        private void cmdSalir_Click(object sender, System.EventArgs e)
	        {
		        // The assignment comes before Close, so instancia already holds the holder's value
		        // by the time the closing events run.
		        instancia = Support.ProductoLibroHolder.LibroForm;
		        Close();
	        }

	        /// <summary>
	        /// Load sets up data access in a fixed order, because each step depends on the one
	        /// before it.
	        /// </summary>
	        private void frm_ProductoLibro_Load(object sender, System.EventArgs e)
	        {
		        // conexionBD has to exist before the next line, which passes it into the
		        // Utilidades1 constructor.
		        conexionBD = new Utilidades.ConexionBD(conexion);
		        // The helper receives the connection plus disco, proc, nombreBD and the
		        // executable's startup folder from Application.StartupPath.
		        cc8c8fe2b5c35619ebf858c34c22de56b = new Utilidades.Utilidades1(conexionBD, disco, proc, nombreBD, Application.StartupPath);
		        // PantallaInicial is called last, after both conexionBD and the helper field have
		        // been assigned.
		        PantallaInicial();
	        }
	    }

}
