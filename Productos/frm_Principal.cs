/*
 * Product maintenance form. Each constructor wires the form events, resets its state fields and
 * obtains the database connection, disk and processor identifiers and database name, either from
 * `Principal` or from its arguments. It then calls `lanzarPrincipal` and
 * `CargarIdiomaSeleccionado`. On Load it builds the `ConexionBD` and `Utilidades1` helpers, then
 * `PantallaInicial` fills the settings, combos and product grid. `PantallaInicial` also shows or
 * hides controls according to the database name. The navigation handlers move the grid's current
 * row and call `MostrarProducto` to show the new selection.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Productos.Support;
using Utilidades;

namespace Productos
{
	public partial class frm_Principal : Form
	{
		/// <summary>
		/// Stand-alone constructor that gets the disk serial, processor id, report connection,
		/// manual connection and database name from `Principal` itself, in that order, because the
		/// resizer and database name depend on the connection and identifiers.
		/// </summary>
		public frm_Principal()
			: base()
		{
			Load += new global::System.EventHandler(this.OnFormLoad);
			Shown += new global::System.EventHandler(this.frm_Principal_Shown);
			this.ResizeBegin += new global::System.EventHandler(this.frm_Principal_ResizeBegin);
			this.ResizeEnd += new global::System.EventHandler(this.frm_Principal_ResizeEnd);
			this.Resize += new global::System.EventHandler(this.frm_Principal_Resize);
			this.featureFlagA = false;
			this.featureFlagB = false;
			this.featureFlagC = false;
			this.decimales = 0;
			this.cachedData = new DataSet();
			this.migrationPending = false;
			this.migrationFile = "";
			this.migrationNote = "";
			this.restrictModify = false;
			this.sectionsLoaded = false;
			this.lastCode = "";
			this.rawSettingA = Conversions.ToString(0);
			this.rawSettingB = Conversions.ToString(0);
			this.rawSettingC = 0;
			this.inCostaRica = false;
			this.productBindingSource = new BindingSource();
			this.principalLogic = new Principal();
			this.initialVars = new VariablesIniciales();
			this.principalLogic.ObtenerDisco_Procesador(ref this.diskSerial, ref this.processorId);
			// Concatenated disk and processor identifiers are later passed to
			// `CargarDatosIniciales`.
			this.discoProc = this.diskSerial + this.processorId;
			this.reportConnectionString = this.principalLogic.AbroConexionInformes();
			this.dbConnection = this.principalLogic.ObtenerConexionManual();
			this.databaseName = this.principalLogic.obtenerNombreBD(this.dbConnection);
			this.resizer = new Redimensionar(this.dbConnection, this.diskSerial, this.processorId);
			this.lanzarPrincipal();
			this.CargarIdiomaSeleccionado();
		}

		/// <summary>
		/// Constructor for opening from another form, reusing that caller's connection, hardware
		/// identifiers, resizer and translation language instead of querying them again.
		/// </summary>
		public frm_Principal(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
			: base()
		{
			Load += new global::System.EventHandler(this.OnFormLoad);
			Shown += new global::System.EventHandler(this.frm_Principal_Shown);
			this.ResizeBegin += new global::System.EventHandler(this.frm_Principal_ResizeBegin);
			this.ResizeEnd += new global::System.EventHandler(this.frm_Principal_ResizeEnd);
			this.Resize += new global::System.EventHandler(this.frm_Principal_Resize);
			this.featureFlagA = false;
			this.featureFlagB = false;
			this.featureFlagC = false;
			this.decimales = 0;
			this.cachedData = new DataSet();
			this.migrationPending = false;
			this.migrationFile = "";
			this.migrationNote = "";
			this.restrictModify = false;
			this.sectionsLoaded = false;
			this.lastCode = "";
			this.rawSettingA = Conversions.ToString(0);
			this.rawSettingB = Conversions.ToString(0);
			this.rawSettingC = 0;
			this.inCostaRica = false;
			this.productBindingSource = new BindingSource();
			this.principalLogic = new Principal();
			this.initialVars = new VariablesIniciales();
			this.dbConnection = conexion;
			this.diskSerial = disco;
			this.processorId = proc;
			this.resizer = tamaño;
			this.translationLanguage = idiomaTrad;
			this.discoProc = this.diskSerial + this.processorId;
			this.reportConnectionString = this.principalLogic.AbroConexionInformes();
			this.databaseName = this.principalLogic.obtenerNombreBD(this.dbConnection);
			this.lanzarPrincipal();
			this.CargarIdiomaSeleccionado();
		}

		internal virtual PanelTactil.ObjetoPanel objpanel_Prov
		{
			get
			{
				return this.provPanel;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this.provPanel = value;
			}
		}

		internal virtual PanelTactil.ObjetoPanel objpanel_Secc
		{
			get
			{
				return this.seccPanel;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this.seccPanel = value;
			}
		}

		private void OnCloseClick(object sender, EventArgs e)
		{
			this.dialogResult = PrincipalHolder.MainForm;
			Close();
		}

		/// <summary>
		/// `dbHelper` is created only here, so `PantallaInicial` and `estaEnCR`, which use it, must
		/// not run before the form has loaded.
		/// </summary>
		private void OnFormLoad(object sender, EventArgs e)
		{
			this.dbHelper = new ConexionBD(this.dbConnection);
			this.utilities = new Utilidades1(this.dbHelper, this.diskSerial, this.processorId, this.databaseName, Application.StartupPath);
			this.PantallaInicial();
		}

		public void PantallaInicial()
		{
			this.marcoButtonColor = this.colorizer.ObtenerColor_MarcoBoton();
			// `CargarDatosMigracion` takes the flag as a string by ref, so the boolean is passed
			// as "False" or "True" and converted back after the call.
			string migrationFlag = Conversions.ToString(this.migrationPending);
			this.principalLogic.CargarDatosMigracion(this.dbHelper, ref this.migrationFile, ref migrationFlag);
			this.migrationPending = Conversions.ToBoolean(migrationFlag);
			// Fills the decimal count, the restaurant-type flag, the temporary-database flag and
			// `rawSettingC` from stored settings, so the restaurant branch below depends on this
			// call.
			this.principalLogic.CargarDatosIniciales(this.dbHelper, this.discoProc, ref this.decimales, ref this.b_EsTipoRestaurante, ref this.b_HayBDTemp, ref this.rawSettingC);
			this.CargarComboFamilias();
			this.CargarComboImpuestos();
			// Both combo loaders write into the same `sectionsLoaded` flag, so its value after
			// these two lines reflects the provider load.
			this.principalLogic.CargarComboSecciones(this.dbConnection, this.cbSeccion, ref this.sectionsLoaded);
			this.principalLogic.CargarComboProveedores(this.dbConnection, this.cbProveedor, ref this.sectionsLoaded);
			// The fifth boolean argument is true only when the database name is exactly
			// "Hosteleria" or "Docta", compared case-sensitively.
			this.principalLogic.cargarGridProductos(this.dbConnection, ref this.grid_Productos, ref this.productBindingSource, false, false, Operators.CompareString(this.databaseName, "Hosteleria", false) == 0 | Operators.CompareString(this.databaseName, "Docta", false) == 0, false, false);
			this.CambiosPrograma();
			this.MostrarProducto();
			if (this.b_EsTipoRestaurante)
			{
				this.Label8.Visible = true;
				this.txtSegundoImpuesto.Visible = true;
				this.Label7.Visible = true;
			}
			else
			{
				this.Label8.Visible = false;
				this.txtSegundoImpuesto.Visible = false;
				this.Label7.Visible = false;
			}
			// The modify restriction is looked up by this form's `Name`.
			this.restrictModify = this.colorizer.ObtenerRestriccionModificar(this.Name);
			this.principalLogic.QuitarBotonesConfiguracion(this.databaseName, this.Frame4);
			// The CR check only runs for database names containing "CR90"; when it passes, the
			// grid gives up exactly the CR panel's height so that panel can show.
			if (this.databaseName.Contains("CR90"))
			{
				this.inCostaRica = this.estaEnCR();
				if (this.inCostaRica)
				{
					this.panelCR.Visible = true;
					this.grid_Productos.Height = checked(this.grid_Productos.Height - this.panelCR.Height);
				}
			}
		}

		/// <summary>
		/// Returns true only when the first `DatosIni` row with `CodigoIni` 3 has a non-null
		/// `Valor` whose decrypted text equals "EsCR". No row or a null value gives false.
		/// </summary>
		public bool estaEnCR()
		{
			bool flag = false;
			OleDbDataReader oleDbDataReader = this.dbHelper.ConsultaBD("SELECT Valor FROM DatosIni WHERE CodigoIni = 3");
			if (oleDbDataReader.Read())
			{
				if ((!Information.IsDBNull(RuntimeHelpers.GetObjectValue(oleDbDataReader["Valor"]))))
				{
					// `Decrypt` is called by late binding on the type obtained from the handle, so
					// it is resolved at run time rather than checked when compiled.
					Type decryptorType = Type.GetTypeFromHandle(VisualBasicStringsHandle.GetTypeHandle());
					object[] obj = new object[] { oleDbDataReader["Valor"] };
					if ((Operators.ConditionalCompareObjectEqual(NewLateBinding.LateGet(null, decryptorType, "Decrypt", obj, null, null, null), "EsCR", false)))
					{
						flag = true;
					}
				}
			}
			oleDbDataReader.Close();
			return flag;
		}

		public void CambiosPrograma()
		{
			// "BelriTo" must match the whole name, while the other names match as substrings, so
			// "Docta2" would also qualify.
			if (Operators.CompareString(this.databaseName, "BelriTo", false) == 0 | this.databaseName.Contains("Docta") | this.databaseName.Contains("CR90") | this.databaseName.Contains("Hosteleria") | this.databaseName.Contains("Pastelería Gallavia"))
			{
				this.picImagen.Top = 120;
				this.picImagen.Left = 480;
				this.picImagen.Visible = true;
				if (Operators.CompareString(this.databaseName, "BelriTo", false) == 0)
				{
					this.cmdNuevoCodigo.Visible = true;
				}
				this.Panel5.Visible = true;
				this.Panel2.Visible = true;
				this.Label15.Visible = true;
				this.txtCI.Visible = true;
				this.Panel3.Visible = true;
				// The TPV frame takes over `Panel3`'s position.
				this.frTPV.Location = this.Panel3.Location;
				this.frTPV.Visible = true;
			}
			// Unlike the earlier check, "Hosteleria" and "Docta" must match exactly here to show
			// the unit-of-measure frame.
			if ((Operators.CompareString(this.databaseName, "Hosteleria", false) == 0 | Operators.CompareString(this.databaseName, "Docta", false) == 0))
			{
				this.frUnidadMedida.Visible = true;
			}
		}

		private void OnHelpClick(object sender, EventArgs e)
		{
			string archivo = "";
			if (Operators.CompareString(this.databaseName, "Normerio", false) == 0)
			{
				archivo = "Normerio";
			}
			// The help path is the startup path, then the title text with "Manten. " removed and
			// lowercased, wrapped in the two placeholder segments.
			this.resizer.AbrirAyuda(archivo, Application.StartupPath + "{HelpFolder}" + Strings.LCase(Strings.Replace(this.lblTitulo.Text, "Manten. ", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary)) + "{HelpExtension}");
		}

		private void OnRegionalClick(object sender, EventArgs e)
		{
			new ConfRegional.frm_Principal(this.dbConnection, this.diskSerial, this.processorId, this.resizer, this.translationLanguage).Show();
		}

		/// <summary>
		/// Moves to the row after the current one, or to row 0 when there is none. An index past
		/// the end is set to `Rows.Count - 2`. For example, with 5 rows and the cursor on index 4,
		/// `num` becomes 5, which is not less than 5, so it becomes 3.
		/// </summary>
		private void SelectNextRow(object sender, EventArgs e)
		{
			// With one row or fewer nothing happens, which also keeps the `Count - 2` fallback
			// from going negative.
			if (this.grid_Productos.RowCount > 1)
			{
				int num;
				if (this.grid_Productos.CurrentRow == null)
				{
					num = 0;
				}
				else
				{
					num = checked(this.grid_Productos.CurrentRow.Index + 1);
				}
				if (num >= this.grid_Productos.Rows.Count)
				{
					num = checked(this.grid_Productos.Rows.Count - 2);
				}
				this.grid_Productos.ClearSelection();
				this.grid_Productos.CurrentCell = this.grid_Productos.Rows[num].Cells["CodProducto"];
				this.grid_Productos.Refresh();
				this.MostrarProducto();
			}
		}

		/// <summary>
		/// Unlike `SelectNextRow`, this targets index `RowCount - 1`, and then refreshes the
		/// displayed product the same way.
		/// </summary>
		private void SelectLastRow(object sender, EventArgs e)
		{
			if (this.grid_Productos.RowCount > 1)
			{
				this.grid_Productos.ClearSelection();
				this.grid_Productos.CurrentCell = this.grid_Productos.Rows[checked(this.grid_Productos.RowCount - 1)].Cells["CodProducto"];
				this.grid_Productos.Refresh();
				this.MostrarProducto();
			}
		}
	}
}
