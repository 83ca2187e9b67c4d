namespace Productos
{
	public partial class frm_ProdElaborado : System.Windows.Forms.Form
	{
		public frm_ProdElaborado()
		{
			base.Load += new global::System.EventHandler(cd62d88e40cc39cfdf622431f00fbce76);
			base.Shown += new global::System.EventHandler(c7adfd1f194355a4781891758886cb72b);
			c99c45498711932bb5c7c17dc8ff863ae = new Principal();
			c58d2b07892fed036f78fd1831ce8dd42 = new Utilidades.VariablesIniciales();
			ca7b8cba6c91d3edb9999d9623a5fcba3 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(11996) != 0);
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12000) != 0);
			ce8187fdbbcd2c81ce3e06648ac7c43a1 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12004) != 0);
			cc594f769789dd1d6768374f8429d0b1c = "";
			ce1d0cbd4785a8585240227742e9656f1 = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12008);
			c0478ff9b4d2b468be3cb50249c48456f = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12012);
			c2ac3e94c3a9082d0bfc84ce123309199 = "";
			ce90ad0f70b12ffa56399db3a0f94afa1 = new global::System.Windows.Forms.BindingSource();
			c99c45498711932bb5c7c17dc8ff863ae.ObtenerDisco_Procesador(ref c15b4880dfa85a9a37665ac210beea30f, ref c11f2a664e08cfb0fc71385b86c2bdddf);
			cb0bd2ff60802cf34b86b1f16b6823ac1 = Support.StringConcatenator.Concatenate(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			c7c674758be26e93c39151a671e758909 = c99c45498711932bb5c7c17dc8ff863ae.AbroConexionInformes();
			c16ddb025bab8dd7bed06e7bc6ff5b905 = c99c45498711932bb5c7c17dc8ff863ae.ObtenerConexionManual();
			c43eaf6be8e833062c6cc0ac74d442551 = c99c45498711932bb5c7c17dc8ff863ae.obtenerNombreBD(c16ddb025bab8dd7bed06e7bc6ff5b905);
			c010df4054a3440f976116b4e82a67aac = new Utilidades.Redimensionar(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public frm_ProdElaborado(global::System.Data.OleDb.OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
		{
			base.Load += new global::System.EventHandler(cd62d88e40cc39cfdf622431f00fbce76);
			base.Shown += new global::System.EventHandler(c7adfd1f194355a4781891758886cb72b);
			c99c45498711932bb5c7c17dc8ff863ae = new Principal();
			c58d2b07892fed036f78fd1831ce8dd42 = new Utilidades.VariablesIniciales();
			ca7b8cba6c91d3edb9999d9623a5fcba3 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12016) != 0);
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12020) != 0);
			ce8187fdbbcd2c81ce3e06648ac7c43a1 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12024) != 0);
			cc594f769789dd1d6768374f8429d0b1c = "";
			ce1d0cbd4785a8585240227742e9656f1 = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12028);
			c0478ff9b4d2b468be3cb50249c48456f = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12032);
			c2ac3e94c3a9082d0bfc84ce123309199 = "";
			ce90ad0f70b12ffa56399db3a0f94afa1 = new global::System.Windows.Forms.BindingSource();
			c16ddb025bab8dd7bed06e7bc6ff5b905 = conexion;
			c15b4880dfa85a9a37665ac210beea30f = disco;
			c11f2a664e08cfb0fc71385b86c2bdddf = proc;
			c010df4054a3440f976116b4e82a67aac = tamaño;
			c1f0f05b2cad43004687908cb6a642499 = idiomaTrad;
			cb0bd2ff60802cf34b86b1f16b6823ac1 = Support.StringConcatenator.Concatenate(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf);
			c7c674758be26e93c39151a671e758909 = c99c45498711932bb5c7c17dc8ff863ae.AbroConexionInformes();
			c43eaf6be8e833062c6cc0ac74d442551 = c99c45498711932bb5c7c17dc8ff863ae.obtenerNombreBD(c16ddb025bab8dd7bed06e7bc6ff5b905);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public static frm_ProdElaborado get_Instance(global::System.Data.OleDb.OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
		{
			if ((object)c4c920c32a0a4236fcca610ec869a74c3 == (object)Support.ProdElaboradoHolder.ElaboradoForm)
			{
				c4c920c32a0a4236fcca610ec869a74c3 = new frm_ProdElaborado(conexion, disco, proc, tamaño, idiomaTrad);
			}
			else
			{
				c4c920c32a0a4236fcca610ec869a74c3.Activate();
			}
			return c4c920c32a0a4236fcca610ec869a74c3;
		}

		public void lanzarPrincipal()
		{
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5904) != 0);
			c98ace8eb0e838e49a68d3f51af55b426();
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5908) != 0);
			cd2965f9587991264464a2c52eaa7cb7d = new Utilidades.Colorear(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, Support.StringConcatenator3.Concatenate(global::System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, Support.ResourceStrings.GetString(4316), GetType().ToString()));
			global::System.Windows.Forms.Form formulario = this;
			cd2965f9587991264464a2c52eaa7cb7d.ColorearFormulario(ref formulario);
			int ancho = checked((int)global::System.Math.Round(c33a8c433d046ab22a25aa443f4f16d31));
			int alto = checked((int)global::System.Math.Round(c50e2dff3001f4176618c83ff9f5cab25));
			c010df4054a3440f976116b4e82a67aac.ObtenerDimensiones(ref ancho, ref alto);
			c50e2dff3001f4176618c83ff9f5cab25 = alto;
			c33a8c433d046ab22a25aa443f4f16d31 = ancho;
			c010df4054a3440f976116b4e82a67aac.CambiarTamaño(this, base.Width, base.Height, c33a8c433d046ab22a25aa443f4f16d31, c50e2dff3001f4176618c83ff9f5cab25, Support.ConfigFlagReader.ObtenerNoSerieProcesador(5912) != 0);
			c33a8c433d046ab22a25aa443f4f16d31 = base.Width;
			c50e2dff3001f4176618c83ff9f5cab25 = base.Height;
		}

		public void CargarIdiomaSeleccionado()
		{
			if ((uint)global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(c1f0f05b2cad43004687908cb6a642499, Support.ResourceStrings.GetString(4319), Support.ConfigFlagReader.ObtenerNoSerieProcesador(5916) != 0) > (uint)Support.ConfigFlagReader.ObtenerNoSerieProcesador(5920))
			{
				c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5924) != 0);
				c6c18eb4ed9f9fd842a667463ed4d3d1a = new Utilidades.Idiomas();
				global::System.Windows.Forms.Form formulario = this;
				c6c18eb4ed9f9fd842a667463ed4d3d1a.TraducirFormulario(c16ddb025bab8dd7bed06e7bc6ff5b905, ref formulario);
				c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5928) != 0);
			}
		}
	}
}
