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

		public frm_ProductoTexTallaColor()
		{
			Load += frm_ProductoTexTallaColor_Load;
			Shown += frm_ProductoTexTallaColor_Shown;
			c99c45498711932bb5c7c17dc8ff863ae.ObtenerDisco_Procesador(ref c15b4880dfa85a9a37665ac210beea30f, ref c11f2a664e08cfb0fc71385b86c2bdddf);
			cfd2c65622062bdc3fe60a316b92fd346 = StringConcatenator.Concatenate(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			c7c674758be26e93c39151a671e758909 = c99c45498711932bb5c7c17dc8ff863ae.AbroConexionInformes();
			c16ddb025bab8dd7bed06e7bc6ff5b905 = c99c45498711932bb5c7c17dc8ff863ae.ObtenerConexionManual();
			c43eaf6be8e833062c6cc0ac74d442551 = c99c45498711932bb5c7c17dc8ff863ae.obtenerNombreBD(c16ddb025bab8dd7bed06e7bc6ff5b905);
			c010df4054a3440f976116b4e82a67aac = new Redimensionar(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public frm_ProductoTexTallaColor(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
		{
			Load += frm_ProductoTexTallaColor_Load;
			Shown += frm_ProductoTexTallaColor_Shown;
			c16ddb025bab8dd7bed06e7bc6ff5b905 = conexion;
			c15b4880dfa85a9a37665ac210beea30f = disco;
			c11f2a664e08cfb0fc71385b86c2bdddf = proc;
			c010df4054a3440f976116b4e82a67aac = tamaño;
			c1f0f05b2cad43004687908cb6a642499 = idiomaTrad;
			cfd2c65622062bdc3fe60a316b92fd346 = StringConcatenator.Concatenate(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			c7c674758be26e93c39151a671e758909 = c99c45498711932bb5c7c17dc8ff863ae.AbroConexionInformes();
			c43eaf6be8e833062c6cc0ac74d442551 = c99c45498711932bb5c7c17dc8ff863ae.obtenerNombreBD(c16ddb025bab8dd7bed06e7bc6ff5b905);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public static frm_ProductoTexTallaColor Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
		{
			if (c4c920c32a0a4236fcca610ec869a74c3 == null)
			{
				c4c920c32a0a4236fcca610ec869a74c3 = new frm_ProductoTexTallaColor(conexion, disco, proc, tamaño, idiomaTrad);
			}
			else
				c4c920c32a0a4236fcca610ec869a74c3.Activate();
			return c4c920c32a0a4236fcca610ec869a74c3;
		}
		#endregion

		#region Metodos
		public void CargarIdiomaSeleccionado()
		{
			if (String.CompareOrdinal(c1f0f05b2cad43004687908cb6a642499, "es-ES") != 0)
			{
				c5f22581ed1d2284c4df9683d766fce69 = true;
				c6c18eb4ed9f9fd842a667463ed4d3d1a = new Idiomas();
				Form formulario = this;
				c6c18eb4ed9f9fd842a667463ed4d3d1a.TraducirFormulario(c16ddb025bab8dd7bed06e7bc6ff5b905, ref formulario);
				c5f22581ed1d2284c4df9683d766fce69 = false;
			}
		}

		public void lanzarPrincipal()
		{
			c5f22581ed1d2284c4df9683d766fce69 = true;
			cargarInformacion();
			c5f22581ed1d2284c4df9683d766fce69 = true;
			// colorear la aplicación
			cd2965f9587991264464a2c52eaa7cb7d = new Colorear(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, Assembly.GetExecutingAssembly().GetName().Name + ResourceStrings.c2116125bdef47f9f4bdc5304693b00c1(4316) + this.GetType().ToString());
			Form formulario = this;
			cd2965f9587991264464a2c52eaa7cb7d.ColorearFormulario(ref formulario);
			// redimensiona los datos
			int ancho = checked((int)Math.Round(c33a8c433d046ab22a25aa443f4f16d31));
			int alto = checked((int)Math.Round(c50e2dff3001f4176618c83ff9f5cab25));
			c010df4054a3440f976116b4e82a67aac.ObtenerDimensiones(ref ancho, ref alto);
			c50e2dff3001f4176618c83ff9f5cab25 = alto;
			c33a8c433d046ab22a25aa443f4f16d31 = ancho;
			c010df4054a3440f976116b4e82a67aac.CambiarTamaño(this, this.Width, this.Height, c33a8c433d046ab22a25aa443f4f16d31, c50e2dff3001f4176618c83ff9f5cab25, true);
			// guardo los valores actuales
			c33a8c433d046ab22a25aa443f4f16d31 = this.Width;
			c50e2dff3001f4176618c83ff9f5cab25 = this.Height;
		}
		#endregion
	}
}
