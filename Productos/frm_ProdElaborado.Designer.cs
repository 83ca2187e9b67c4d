namespace Productos
{
	public partial class frm_ProdElaborado : System.Windows.Forms.Form
	{
		public frm_ProdElaborado()
		{
			base.Load += new global::System.EventHandler(frm_ProdElaborado_Load);
			base.Shown += new global::System.EventHandler(frm_ProdElaborado_Shown);
			principal = new Principal();
			variablesIniciales = new Utilidades.VariablesIniciales();
			ca7b8cba6c91d3edb9999d9623a5fcba3 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(11996) != 0);
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12000) != 0);
			ce8187fdbbcd2c81ce3e06648ac7c43a1 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12004) != 0);
			cc594f769789dd1d6768374f8429d0b1c = "";
			ce1d0cbd4785a8585240227742e9656f1 = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12008);
			c0478ff9b4d2b468be3cb50249c48456f = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12012);
			c2ac3e94c3a9082d0bfc84ce123309199 = "";
			bindingSource = new global::System.Windows.Forms.BindingSource();
			principal.ObtenerDisco_Procesador(ref disco, ref proc);
			discoProc = Support.StringConcatenator.Concatenate(disco, proc);
			conexionInformes = principal.AbroConexionInformes();
			conexion = principal.ObtenerConexionManual();
			nombreBD = principal.obtenerNombreBD(conexion);
			tamaño = new Utilidades.Redimensionar(conexion, disco, proc);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public frm_ProdElaborado(global::System.Data.OleDb.OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
		{
			base.Load += new global::System.EventHandler(frm_ProdElaborado_Load);
			base.Shown += new global::System.EventHandler(frm_ProdElaborado_Shown);
			principal = new Principal();
			variablesIniciales = new Utilidades.VariablesIniciales();
			ca7b8cba6c91d3edb9999d9623a5fcba3 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12016) != 0);
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12020) != 0);
			ce8187fdbbcd2c81ce3e06648ac7c43a1 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(12024) != 0);
			cc594f769789dd1d6768374f8429d0b1c = "";
			ce1d0cbd4785a8585240227742e9656f1 = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12028);
			c0478ff9b4d2b468be3cb50249c48456f = Support.ConfigFlagReader.ObtenerNoSerieProcesador(12032);
			c2ac3e94c3a9082d0bfc84ce123309199 = "";
			bindingSource = new global::System.Windows.Forms.BindingSource();
			this.conexion = conexion;
			this.disco = disco;
			this.proc = proc;
			this.tamaño = tamaño;
			this.idiomaTrad = idiomaTrad;
			discoProc = Support.StringConcatenator.Concatenate(disco, proc);
			conexionInformes = principal.AbroConexionInformes();
			nombreBD = principal.obtenerNombreBD(conexion);
			lanzarPrincipal();
			CargarIdiomaSeleccionado();
		}

		public static frm_ProdElaborado get_Instance(global::System.Data.OleDb.OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
		{
			if (instancia == Support.ProdElaboradoHolder.ElaboradoForm)
			{
				instancia = new frm_ProdElaborado(conexion, disco, proc, tamaño, idiomaTrad);
			}
			else
			{
				instancia.Activate();
			}
			return instancia;
		}

		public void lanzarPrincipal()
		{
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5904) != 0);
			InitializeComponent();
			c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5908) != 0);
			colorear = new Utilidades.Colorear(conexion, disco, proc, Support.StringConcatenator3.Concatenate(global::System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, Support.ResourceStrings.GetString(4316), GetType().ToString()));
			global::System.Windows.Forms.Form formulario = this;
			colorear.ColorearFormulario(ref formulario);
			int ancho = checked((int)global::System.Math.Round(anchoForm));
			int alto = checked((int)global::System.Math.Round(altoForm));
			tamaño.ObtenerDimensiones(ref ancho, ref alto);
			altoForm = alto;
			anchoForm = ancho;
			tamaño.CambiarTamaño(this, base.Width, base.Height, anchoForm, altoForm, Support.ConfigFlagReader.ObtenerNoSerieProcesador(5912) != 0);
			anchoForm = base.Width;
			altoForm = base.Height;
		}

		public void CargarIdiomaSeleccionado()
		{
			if ((uint)global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(idiomaTrad, Support.ResourceStrings.GetString(4319), Support.ConfigFlagReader.ObtenerNoSerieProcesador(5916) != 0) > (uint)Support.ConfigFlagReader.ObtenerNoSerieProcesador(5920))
			{
				c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5924) != 0);
				idiomas = new Utilidades.Idiomas();
				global::System.Windows.Forms.Form formulario = this;
				idiomas.TraducirFormulario(conexion, ref formulario);
				c5f22581ed1d2284c4df9683d766fce69 = (Support.ConfigFlagReader.ObtenerNoSerieProcesador(5928) != 0);
			}
		}
	}
}
