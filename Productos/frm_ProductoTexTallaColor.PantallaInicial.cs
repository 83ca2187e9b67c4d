/*
 * Builds the starting state of a product form that shows suppliers, sections, colors and sizes as
 * touch-panel buttons. PantallaInicial loads migration and initial settings, then fills the
 * supplier and section panels, the brand and season combos, the product grid, and the color and
 * size catalogs. Each loader reads a query row by row and turns each row into an ObjetoPanel
 * through CrearPanelConColor or CrearPanelDesdeCadena. It wires a click handler to each panel and
 * passes the collected list to MostrarLista. Layout, visibility and font values come from
 * ConfigFlagReader, and text and queries come from ResourceStrings.
 */
using Avisos;
using PanelTactil;
using System;
using System.Collections.Generic;
using System.Data.OleDb;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Utilidades;
using Productos;
using Productos.Support;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Productos
{
	public partial class frm_ProductoTexTallaColor : Form
	{
		public void PantallaInicial()
		{
			// This must run before any color loader, because CrearPanelDesdeCadena falls back to
			// defaultButtonColor when a color string is too short.
			this.defaultButtonColor = colorear.ObtenerColor_MarcoBoton();
			grid_Productos.BorderStyle = (BorderStyle)ConfigFlagReader.ReadInt(30616);
			lblInfoEliminacion.Location = lblInfoNuevo.Location;
			lblInfoModificacion.Location = lblInfoNuevo.Location;
			// CargarDatosMigracion takes a string by reference, so the bool goes through a string
			// and is converted back afterwards to keep any change the call makes.
			string nuevoRegistro = Conversions.ToString(isNewRecord);
			principal.CargarDatosMigracion(database, ref productCode, ref nuevoRegistro);
			isNewRecord = Conversions.ToBoolean(nuevoRegistro);
            // decimales, the restaurant and temp-database flags and statusCode are all filled here
            // by reference for later use.
            principal.CargarDatosIniciales(database, discoProc, ref decimales, ref b_EsTipoRestaurante, ref b_HayBDTemp, ref statusCode);
            this.CargarProveedores();
            this.CargarSecciones();
            // Only nombreBD is upper-cased, so a resource marker matches only if it is itself
            // written in upper case.
            if (nombreBD.ToUpper().Contains(ResourceStrings.Get(16556)) || nombreBD.ToUpper().Contains(ResourceStrings.Get(16577)) || nombreBD.ToUpper().Contains(ResourceStrings.Get(16592)) || nombreBD.ToUpper().Contains(ResourceStrings.Get(9095)))
			{
				lblTemporada.Visible = (ConfigFlagReader.ReadInt(30620) != 0);
				cbTemporada.Visible = (ConfigFlagReader.ReadInt(30624) != 0);
				principal.CargarComboTemporadas(conexion, cbTemporada, ref isEditing);
			}
			principal.CargarComboMarcas(conexion, cbMarca, ref isEditing);
			// The fourth marker also picks a separate set of grid column flags and a different
			// title and sizes-button text; the window caption repeats the same test further down.
			if (nombreBD.ToUpper().Contains(ResourceStrings.Get(9095)))
			{
				principal.cargarGridProductos(conexion, ref this.grid_Productos, ref productBindingSource, ConfigFlagReader.ReadInt(30628) != 0, ConfigFlagReader.ReadInt(30632) != 0, ConfigFlagReader.ReadInt(30636) != 0, ConfigFlagReader.ReadInt(30640) != 0, ConfigFlagReader.ReadInt(30644) != 0);
				lblTitulo.Text = ResourceStrings.Get(18954);
				btTallas.Text = ResourceStrings.Get(19011);
			}
			else
			{
				principal.cargarGridProductos(conexion, ref this.grid_Productos, ref productBindingSource, ConfigFlagReader.ReadInt(30648) != 0, ConfigFlagReader.ReadInt(30652) != 0, ConfigFlagReader.ReadInt(30656) != 0, ConfigFlagReader.ReadInt(30660) != 0, ConfigFlagReader.ReadInt(30664) != 0);
			}
			// MostrarProducto runs after the grid and combos are filled and before the color and
			// size catalogs are built.
			this.MostrarProducto();
			this.CargarColores();
			this.CargarTallas();
			btcolores.Visible = (ConfigFlagReader.ReadInt(30668) != 0);
			btPrecios.Visible = (ConfigFlagReader.ReadInt(30672) != 0);
			btTallas.Visible = (ConfigFlagReader.ReadInt(30676) != 0);
			this.Text = (nombreBD.ToUpper().Contains(ResourceStrings.Get(9095)) ? ResourceStrings.Get(18954) : ResourceStrings.Get(15148));
			this.canModify = colorear.ObtenerRestriccionModificar(this.Name);
			principal.QuitarBotonesConfiguracion(nombreBD, Frame4);
		}

		/// <summary>
		/// Builds two lists from one query. The filter list for panelProveedoresF starts with one
		/// extra button holding ObjectHolder.StoredValue; the selection list for panelProveedores
		/// has no such button. For each row, both lists get their own ObjetoPanel, sharing one
		/// Proveedor object and one color but using different click handlers.
		/// </summary>
		public void CargarProveedores()
		{
			// num is a running counter; on each row, modulo a configured size, it picks a palette
			// color.
			int num = ConfigFlagReader.ReadInt(30956);
			List<object> list = new List<object>();
			List<object> list2 = new List<object>();
			OleDbDataReader oleDbDataReader = database.ConsultaBD(ResourceStrings.Get(3147));
			Color color;
			ObjetoPanel panel = this.objpanel_ProvF;
			// CrearPanelConColor replaces the reference with a new instance, so the field is
			// passed through a local and assigned back before its handler is attached.
			this.CrearPanelConColor(ref panel, this.ObtenerColorPaleta(ConfigFlagReader.ReadInt(30960)), ResourceStrings.Get(3359), "", ObjectHolder.StoredValue);
			this.objpanel_ProvF = panel;
			this.objpanel_ProvF.ClickBoton += this.ProveedorFiltro_ClickBoton;
			list.Add(this.objpanel_ProvF);
			while (oleDbDataReader.Read())
			{
				// A row whose color column is longer than the configured threshold uses its stored
				// integer. Any other row takes a palette color: with num at 7 and a modulus of 5,
				// it takes palette entry 2.
				if (oleDbDataReader[ResourceStrings.Get(1445)].ToString().Length > ConfigFlagReader.ReadInt(30964))
				{
					// FromArgb(alpha, baseColor) keeps the stored RGB and replaces only the alpha
					// with the configured value; Conversions.ToInteger throws if the column is not
					// numeric.
					color = Color.FromArgb(ConfigFlagReader.ReadInt(30968), Color.FromArgb(Conversions.ToInteger(oleDbDataReader[ResourceStrings.Get(1445)])));
				}
				else
				{
					color = this.ObtenerColorPaleta(num % ConfigFlagReader.ReadInt(30972));
				}
                Principal.Proveedor proveedores = new Principal.Proveedor(oleDbDataReader[ResourceStrings.Get(1052)].ToString(), oleDbDataReader[ResourceStrings.Get(931)].ToString(), oleDbDataReader[ResourceStrings.Get(1370)].ToString(), oleDbDataReader[ResourceStrings.Get(1434)].ToString(), oleDbDataReader[ResourceStrings.Get(1065)].ToString());
				panel = this.objpanel_ProvF;
				this.CrearPanelConColor(ref panel, color, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", proveedores);
				this.objpanel_ProvF = panel;
				this.objpanel_ProvF.ClickBoton += this.ProveedorFiltro_ClickBoton;
				list.Add(this.objpanel_ProvF);
				panel = this.objpanel_Prov;
				this.CrearPanelConColor(ref panel, color, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", proveedores);
				this.objpanel_Prov = panel;
				this.objpanel_Prov.ClickBoton += this.Proveedor_ClickBoton;
				list2.Add(this.objpanel_Prov);
				// With checked arithmetic, overflow throws OverflowException instead of wrapping
				// to a negative index.
				num = checked(num + ConfigFlagReader.ReadInt(30976));
			}
			// The reader is closed before the lists are handed to the panels, so the panels never
			// touch the open connection.
			oleDbDataReader.Close();
			this.panelProveedoresF.MostrarLista(list);
			this.panelProveedores.MostrarLista(list2);
		}

        /// <summary>
        /// Uses the same two-list pattern as CargarProveedores, with Seccion objects, its own
        /// query, its own leading filter button and its own config keys.
        /// </summary>
        private void CargarSecciones()
        {
            int num = ConfigFlagReader.ReadInt(30980);
            List<object> list = new List<object>();
            List<object> list2 = new List<object>();
            OleDbDataReader oleDbDataReader = database.ConsultaBD(ResourceStrings.Get(3370));
            Color color;
            ObjetoPanel panel = this.objpanel_SeccF;
            this.CrearPanelConColor(ref panel, this.ObtenerColorPaleta(ConfigFlagReader.ReadInt(30984)), ResourceStrings.Get(3574), "", ObjectHolder.StoredValue);
            this.objpanel_SeccF = panel;
            this.objpanel_SeccF.ClickBoton += this.SeccionFiltro_ClickBoton;
            list.Add(this.objpanel_SeccF);
            while (oleDbDataReader.Read())
            {
                if (oleDbDataReader[ResourceStrings.Get(1445)].ToString().Length > ConfigFlagReader.ReadInt(30988))
                {
                    color = Color.FromArgb(ConfigFlagReader.ReadInt(30992), Color.FromArgb(Conversions.ToInteger(oleDbDataReader[ResourceStrings.Get(1445)])));
                }
                else
                {
                    color = this.ObtenerColorPaleta(num % ConfigFlagReader.ReadInt(30996));
                }
                Principal.Seccion secciones = new Principal.Seccion(oleDbDataReader[ResourceStrings.Get(1052)].ToString(), oleDbDataReader[ResourceStrings.Get(931)].ToString(), oleDbDataReader[ResourceStrings.Get(1370)].ToString(), oleDbDataReader[ResourceStrings.Get(1434)].ToString(), oleDbDataReader[ResourceStrings.Get(1065)].ToString());
                panel = this.objpanel_SeccF;
                this.CrearPanelConColor(ref panel, color, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", secciones);
                this.objpanel_SeccF = panel;
                this.objpanel_SeccF.ClickBoton += this.SeccionFiltro_ClickBoton;
                list.Add(this.objpanel_SeccF);
                panel = this.objpanel_Secc;
                this.CrearPanelConColor(ref panel, color, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", secciones);
                this.objpanel_Secc = panel;
                this.objpanel_Secc.ClickBoton += this.Seccion_ClickBoton;
                list2.Add(this.objpanel_Secc);
                num = checked(num + ConfigFlagReader.ReadInt(31000));
            }
            oleDbDataReader.Close();
            this.panelSeccionesF.MostrarLista(list);
            this.panelSecciones.MostrarLista(list2);
        }

		/// <summary>
		/// Takes the color as text. A long enough string is read as a number, and a short one, such
		/// as the empty string used for sizes, gives defaultButtonColor.
		/// </summary>
		private void CrearPanelDesdeCadena(ref ObjetoPanel panel, string color, string texto, string descripcion, object valor)
		{
			panel = new ObjetoPanel();
			panel.VisibleLabel = (ConfigFlagReader.ReadInt(31004) != 0);
			if (color.Length > ConfigFlagReader.ReadInt(31008))
			{
				// Compares a configured slice of the string with a resource prefix, using a
				// configured compare mode. A match parses the whole string as an ARGB integer; any
				// other value goes through ColorTranslator.FromOle as a Windows OLE color.
				if (Operators.CompareString(color.Substring(ConfigFlagReader.ReadInt(31012), ConfigFlagReader.ReadInt(31016)), ResourceStrings.Get(4316), ConfigFlagReader.ReadInt(31020) != 0) == ConfigFlagReader.ReadInt(31024))
				{
					panel.ColorBoton = Color.FromArgb(Conversions.ToInteger(color));
				}
				else
				{
					panel.ColorBoton = ColorTranslator.FromOle(Conversions.ToInteger(color));
				}
			}
			else
			{
				panel.ColorBoton = this.defaultButtonColor;
			}
			// Apart from the color choice, this styling matches CrearPanelConColor, but it draws
			// on a separate range of config keys.
			panel.AlineacionTextoLabel = (ContentAlignment)ConfigFlagReader.ReadInt(31028);
			panel.ColorLetraLabel = lblTitulo.ForeColor;
			panel.ColorMarcoBoton = this.defaultButtonColor;
			panel.ModoTamañoImagenPictureBox = (PictureBoxSizeMode)ConfigFlagReader.ReadInt(31032);
			panel.FuenteTextoBoton = new Font(ResourceStrings.Get(212), ConfigFlagReader.ReadSingle(31036), (FontStyle)ConfigFlagReader.ReadInt(31040));
			panel.TextoBoton = texto;
			panel.Anchor = (AnchorStyles)ConfigFlagReader.ReadInt(31044);
			panel.Valor = RuntimeHelpers.GetObjectValue(valor);
		}

		/// <summary>
		/// Takes a ready-made Color. The frame color is fetched from colorear on every call rather
		/// than taken from defaultButtonColor.
		/// </summary>
		private void CrearPanelConColor(ref ObjetoPanel panel, Color color, string texto, string descripcion, object valor)
		{
			panel = new ObjetoPanel();
			panel.VisibleLabel = (ConfigFlagReader.ReadInt(31048) != 0);
			panel.ColorBoton = color;
			panel.AlineacionTextoLabel = (ContentAlignment)ConfigFlagReader.ReadInt(31052);
			panel.ColorLetraLabel = lblTitulo.ForeColor;
			panel.ModoTamañoImagenPictureBox = (PictureBoxSizeMode)ConfigFlagReader.ReadInt(31056);
			panel.FuenteTextoBoton = new Font(ResourceStrings.Get(212), ConfigFlagReader.ReadSingle(31060), (FontStyle)ConfigFlagReader.ReadInt(31064));
			panel.TextoBoton = texto;
			panel.ColorMarcoBoton = colorear.ObtenerColor_MarcoBoton();
			panel.Anchor = (AnchorStyles)ConfigFlagReader.ReadInt(31068);
			panel.Valor = RuntimeHelpers.GetObjectValue(valor);
		}

		/// <summary>
		/// Clears the shared coloresAsignados list first, so a repeated call rebuilds it instead of
		/// appending. The query is built by placing the current productId between two resource
		/// fragments, so productId must be set before this is called.
		/// </summary>
		private void CargarColoresAsignados()
		{
			this.coloresAsignados.Clear();
			OleDbDataReader oleDbDataReader = this.database.ConsultaBD(StringConcatenator3.Concatenate(ResourceStrings.Get(19042), Conversions.ToString(this.productId), ResourceStrings.Get(19262)));
			while (oleDbDataReader.Read())
			{
				ObjetoPanel panel = this.objpanel_ColorAsignado;
				// The panel value here is the column read with key 11156, while CargarColores uses
				// the column read with key 1052.
				this.CrearPanelDesdeCadena(ref panel, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(1434)]), Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", RuntimeHelpers.GetObjectValue(oleDbDataReader[ResourceStrings.Get(11156)]));
				this.objpanel_ColorAsignado = panel;
				this.objpanel_ColorAsignado.ClickBoton += this.ColorAsignado_ClickBoton;
				this.coloresAsignados.Add(this.objpanel_ColorAsignado);
			}
			oleDbDataReader.Close();
			this.panelColoresAsignados.MostrarLista(this.coloresAsignados);
		}

		/// <summary>
		/// Builds the full color catalog into a local list, independent of productId, with each
		/// button carrying the row's key column as its value.
		/// </summary>
		private void CargarColores()
		{
			List<object> list = new List<object>();
			OleDbDataReader oleDbDataReader = this.database.ConsultaBD(ResourceStrings.Get(19265));
			while (oleDbDataReader.Read())
			{
				ObjetoPanel panel = this.objpanel_Color;
				this.CrearPanelDesdeCadena(ref panel, Conversions.ToString(oleDbDataReader[ResourceStrings.Get(1434)]), Conversions.ToString(oleDbDataReader[ResourceStrings.Get(931)]), "", RuntimeHelpers.GetObjectValue(oleDbDataReader[ResourceStrings.Get(1052)]));
				this.objpanel_Color = panel;
				this.objpanel_Color.ClickBoton += this.Color_ClickBoton;
				list.Add(this.objpanel_Color);
			}
			oleDbDataReader.Close();
			this.panelColores.MostrarLista(list);
		}

		/// <summary>
		/// Works like CargarColoresAsignados but for sizes. It clears tallasAsignadas first, then
		/// queries with productId embedded.
		/// </summary>
		private void CargarTallasAsignadas()
		{
			this.tallasAsignadas.Clear();
			OleDbDataReader oleDbDataReader = this.database.ConsultaBD(StringConcatenator3.Concatenate(ResourceStrings.Get(19320), Conversions.ToString(this.productId), ResourceStrings.Get(19526)));
			while (oleDbDataReader.Read())
			{
				ObjetoPanel panel = this.objpanel_TallaAsignada;
				// An empty color string is passed, so the button color depends only on the length
				// check in CrearPanelDesdeCadena.
				this.CrearPanelDesdeCadena(ref panel, "", Conversions.ToString(oleDbDataReader[ResourceStrings.Get(19531)]), "", RuntimeHelpers.GetObjectValue(oleDbDataReader[ResourceStrings.Get(11156)]));
				this.objpanel_TallaAsignada = panel;
				this.objpanel_TallaAsignada.ClickBoton += this.TallaAsignada_ClickBoton;
				this.tallasAsignadas.Add(this.objpanel_TallaAsignada);
			}
			oleDbDataReader.Close();
			this.panelTallasAsignadas.MostrarLista(this.tallasAsignadas);
		}
	}
}
