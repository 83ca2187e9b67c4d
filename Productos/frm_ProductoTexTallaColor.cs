/*
 * Sets up a product form: each constructor stores or obtains the connection, disk and processor
 * strings and a Redimensionar, opens the reports connection, reads the database name, then calls
 * lanzarPrincipal and CargarIdiomaSeleccionado in that order. lanzarPrincipal loads data, colours
 * the form and resizes it, keeping the applied size in anchoForm and altoForm. Instance hands out
 * one shared form.
 */
using System;
using System.Data.OleDb;
using System.Reflection;
using System.Windows.Forms;
using Productos.Support;
using Utilidades;

namespace Productos
{
	public partial class frm_ProductoTexTallaColor : Form
	{

		#region Constructores

		/// <summary>
		/// Parameterless path gets the connection from principal and builds its own Redimensionar
		/// from the disk and processor values.
		/// </summary>
		public frm_ProductoTexTallaColor()
		{
			Load += frm_ProductoTexTallaColor_Load;
			Shown += frm_ProductoTexTallaColor_Shown;
			principal.ObtenerDisco_Procesador(ref disco, ref proc);
			discoProc = StringConcatenator.Concatenate(disco, proc);
			conexionInformes = principal.AbroConexionInformes();
			conexion = principal.ObtenerConexionManual();
			nombreBD = principal.obtenerNombreBD(conexion);
			tamaño = new Redimensionar(conexion, disco, proc);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		/// <summary>
		/// Loading, colouring and translation all run here during construction, before Load or
		/// Shown fire.
		/// </summary>
		public frm_ProductoTexTallaColor(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
		{
			Load += frm_ProductoTexTallaColor_Load;
			Shown += frm_ProductoTexTallaColor_Shown;
			this.conexion = conexion;
			this.disco = disco;
			this.proc = proc;
			this.tamaño = tamaño;
			this.idiomaTrad = idiomaTrad;
			discoProc = StringConcatenator.Concatenate(disco, proc);
			conexionInformes = principal.AbroConexionInformes();
			nombreBD = principal.obtenerNombreBD(conexion);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public static frm_ProductoTexTallaColor Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
		{
			// Once instancia exists, later calls ignore their arguments and only bring that form
			// to the front.
			if (instancia == null)
			{
				instancia = new frm_ProductoTexTallaColor(conexion, disco, proc, tamaño, idiomaTrad);
			}
			else
				instancia.Activate();
			return instancia;
		}
		#endregion

		#region Metodos
		public void CargarIdiomaSeleccionado()
		{
			// Ordinal comparison, so only the exact string "es-ES" skips translation; any other
			// value, null included, translates the form.
			if (String.CompareOrdinal(idiomaTrad, "es-ES") != 0)
			{
				c5f22581ed1d2284c4df9683d766fce69 = true;
				idiomas = new Idiomas();
				Form formulario = this;
				idiomas.TraducirFormulario(conexion, ref formulario);
				c5f22581ed1d2284c4df9683d766fce69 = false;
			}
		}

		public void lanzarPrincipal()
		{
			c5f22581ed1d2284c4df9683d766fce69 = true;
			cargarInformacion();
			c5f22581ed1d2284c4df9683d766fce69 = true;
			// colorear la aplicación
			colorear = new Colorear(conexion, disco, proc, Assembly.GetExecutingAssembly().GetName().Name + ResourceStrings.c2116125bdef47f9f4bdc5304693b00c1(4316) + this.GetType().ToString());
			Form formulario = this;
			colorear.ColorearFormulario(ref formulario);
			// redimensiona los datos
			int ancho = checked((int)Math.Round(anchoForm));
			int alto = checked((int)Math.Round(altoForm));
			// ObtenerDimensiones may replace both values through ref before they are written back.
			tamaño.ObtenerDimensiones(ref ancho, ref alto);
			altoForm = alto;
			anchoForm = ancho;
			tamaño.CambiarTamaño(this, this.Width, this.Height, anchoForm, altoForm, true);
			// guardo los valores actuales
			anchoForm = this.Width;
			altoForm = this.Height;
		}
		#endregion
	}
}
