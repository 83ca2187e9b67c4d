/*
 * Shows the PROVEEDORES table in a grid, lets the user move through its rows and starts adding a
 * supplier when the license limit allows it. One constructor takes the connection, disk, license
 * key, resizer and language from the caller; the other works these out itself and opens its own
 * connection. Both set the same defaults, subscribe the same handlers and build the controls last.
 * On Load, the form builds the database wrapper and license helper, then fills the sequence,
 * migration, grid and regional data before showing the current record. Each navigation handler
 * moves the current cell to column 4 of the target row and then refreshes the displayed record
 * through MostrarEmpleado.
 */
using PanelTactil;
using System;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Linq;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;
using BotonAyuda;
using ConfRegional;
using Avisos;
using Buscar;
using Recuperar;

namespace Proveedores
{
    public partial class frm_Principal : Form
    {
        private void HandleFormLoad(System.Object eventSender, System.EventArgs eventArgs) {
                    // The Load handler runs after either constructor, so this replaces any wrapper
                    // the parameterless constructor opened with one over the same connection.
                    database = new ConexionBD(connection);

                    // The license helper needs the wrapper built just above, so this must follow
                    // it; HandleAddClick relies on it for the item limit check.
                    licenseManager = new Utilidades.Utilidades1(database, diskName, licenseKey, databaseName, System.Windows.Forms.Application.StartupPath);

                    // The calls below use the database wrapper and license helper built above. The
                    // grid must be filled before MostrarEmpleado shows a record from it.
                    LoadEmployeeId();
                    CargarDatosMigracion();
                    cargarGridProveedores();

                    Cargaridentificacionregional();
                    MostrarEmpleado();



                    // This is a substring test, while HandleHelpClick compares the same name for
                    // exact equality.
                    if (databaseName.Contains("ZalreNiaV2"))
                        Frame4.Visible = false;
            }

        /// <summary>
        /// Cuando se abre el formulario
        ///  con unos parametros que vienen desde el panel de ZalreNia, la conexion seria a través de los datos traidos
        /// </summary>
        public frm_Principal(System.Data.OleDb.OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
        {
            // Both constructors subscribe the same form events before setting any state, so the
            // Load, Shown and FormClosing handlers behave the same whichever constructor is used.
            Load += HandleFormLoad;
            Shown += CheckLicenseOnShow;
            FormClosing += Form4_FormClosing;

            ResizeBegin += frm_Principal_RespizeBegin;
            ResizeEnd += frm_Principal_ResizeEnd;
            Resize += frm_Principal_Resize;

            hasExtendedAccess = false;

            dataSet = new DataSet();
            isMigrationPending = false;

            defaultStatus = "";

            employeeId = 0;

            secondaryText = "";

            canModify = false;

            hasRegionalConfig = false;

            previousStatus = "";

            regionalIdentification = "";

            //inicialización de todas las variables

            initialVariables = new VariablesIniciales();

            this.connection = conexion;
            this.diskName = disco;
            this.licenseKey = proc;
            this.resizer = tamaño;
            this.appPath = idiomaTrad;

            // Joins disk name and license key into the suffix of the sequence table name queried
            // in LoadEmployeeId. For example, "A" and "B" give "AB", and the table becomes
            // CONSECUENCIAAB.
            resolvedDisk = diskName + licenseKey;

            AbroConexionInformes();

            this.databaseName = obtenerNombreBD();

            lanzarPrincipal();

            // The controls are created only here, after the steps above, so none of those steps
            // can rely on the designer controls existing.
            InitializeComponent();
        }
        public frm_Principal()
        {
            Load += HandleFormLoad;
            Shown += CheckLicenseOnShow;
            FormClosing += Form4_FormClosing;

            ResizeBegin += frm_Principal_RespizeBegin;
            ResizeEnd += frm_Principal_ResizeEnd;
            Resize += frm_Principal_Resize;

            hasExtendedAccess = false;

            dataSet = new DataSet();
            isMigrationPending = false;

            defaultStatus = "";

            employeeId = 0;

            secondaryText = "";

            canModify = false;

            hasRegionalConfig = false;

            previousStatus = "";

            regionalIdentification = "";

            initialVariables = new VariablesIniciales();

            //cadena de conexion para visual studio
            ObtenerDisco_Procesador(ref diskName, ref licenseKey);

            resolvedDisk = diskName + licenseKey;

            AbroConexionInformes();

            database = Utilidades.ConexionBD.AbrirConexion();
            //abro la conexion
            connection = database._conexion;

            databaseName = obtenerNombreBD();

            // Builds the resizer from the connection just opened, where the other constructor
            // receives one from its caller.
            resizer = new Utilidades.Redimensionar(connection, diskName, licenseKey);

            lanzarPrincipal();

            InitializeComponent();
        }

        internal virtual PanelTactil.ObjetoPanel objPanel_Empleado
        {
            get
            {
                return employeePanel;
            }
            // Synchronized locks the form instance during the set, so concurrent assignments to
            // the panel run one at a time.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                employeePanel = value;
            }
        }




        private void LoadEmployeeId()
        {
            DataTableReader rdTruoyoSecuencia = database.ConsultaBD_DataTableReader("Select Cod_ProveedorSECUENCIA FROM CONSECUENCIA" + resolvedDisk + " Where Cod_consecuencia=");

            // With no matching row, employeeId keeps the 0 set in the constructor.
            if (rdTruoyoSecuencia.Read())
                employeeId = Conversions.ToLong(rdTruoyoSecuencia["Cod_ProveedorSECUENCIA"]);


        }

        /// <summary>
        /// Identificacion Regional
        /// </summary>
        public void Cargaridentificacionregional()
        {

            DataTableReader rdCargaridentificacionregional = database.ConsultaBD_DataTableReader("SELECT  DescRegional FROM  REGIONAL where CodRegional=");

            if (rdCargaridentificacionregional.Read())
            {
                // IIf evaluates both branches, and a DBNull description becomes "(Vacío)".
                regionalIdentification = Conversions.ToString(Interaction.IIf(Information.IsDBNull(rdCargaridentificacionregional["DescRegional"]), "(Vacío)", rdCargaridentificacionregional["DescRegional"]));
            }
            else
            {
                // A missing row gives the same placeholder as a null description, so the label
                // always receives text.
                regionalIdentification = "(Vacío)";
            }
            Label22.Text = regionalIdentification;



        }


        #region DATOS PARA LA MIGRACION A LOS PROVEEDORES

        /// <summary>
        /// La columna TipoIdFiscal contiene la identificación que se esta seleccionando en ese momento para el consecuencia
        /// </summary>
        public void CargarDatosMigracion()
        {
            // The flags are reset first, so a reload that finds no row, or an unlisted
            // TipoIdFiscal value, leaves migration off with an empty default.
            defaultStatus = "";

            isMigrationPending = false;

            DataTableReader rdCargarDatosMigracion = database.ConsultaBD_DataTableReader("Select TipoIdFiscal, NIF from CONSECUENCIA Where Cod_consecuencia=");

            if (rdCargarDatosMigracion.Read())
            {

                if (Information.IsDBNull(rdCargarDatosMigracion["TipoIdFiscal"]))
                {
                    isMigrationPending = false;
                    defaultStatus = "";
                }
                else if (Operators.ConditionalCompareObjectEqual(rdCargarDatosMigracion["TipoIdFiscal"], "", false))
                {
                    isMigrationPending = false;
                    defaultStatus = "";
                }
                else if (Operators.ConditionalCompareObjectEqual(rdCargarDatosMigracion["TipoIdFiscal"], "NIF", false))
                {
                    isMigrationPending = true;
                    // Both the NIF and DNI types take their value from the NIF column, so the two
                    // differ only in which branch matched.
                    defaultStatus = Conversions.ToString(rdCargarDatosMigracion["NIF"]);
                }
                else if (Operators.ConditionalCompareObjectEqual(rdCargarDatosMigracion["TipoIdFiscal"], "DNI", false))
                {
                    isMigrationPending = true;
                    defaultStatus = Conversions.ToString(rdCargarDatosMigracion["NIF"]);
                }



            }





        }


        #endregion

        #region Eventos

        private void HandleExitClick(object eventSender, System.EventArgs eventArgs) {
            // The stored instance reference is dropped before Close, so whatever reads
            // activeInstance afterwards finds no open form.
            activeInstance = null;
            this.Close();
            } 

        public void cargarGridProveedores()
        {
            string Sentencia = "SELECT * FROM PROVEEDORES";
            DataTable Dt_Proveedor = database.ConsultaBD_DataTable(Sentencia);
            grid_Proveedores.DataSource = Dt_Proveedor;


            // checked makes any overflow throw. With zero columns, Max is -1 and the loop does not
            // run.
            int Max = checked(grid_Proveedores.Columns.Count - 1);
            for (int I = 0; I <= Max; I = checked(I + 1))
            {
                grid_Proveedores.Columns[I].Visible = false;
                // Every column is hidden, and then only id_secuencia and activo are shown again.
                // LCase makes the name match ignore case, and the non-short-circuit | evaluates
                // both comparisons.
                if (Operators.CompareString(Strings.LCase(grid_Proveedores.Columns[I].Name), "id_secuencia", false) == 0 | Operators.CompareString(Strings.LCase(grid_Proveedores.Columns[I].Name), "activo", false) == 0)
                    grid_Proveedores.Columns[I].Visible = true;
            }


        }

        private void HandleHelpClick(object sender, EventArgs e)
        {
            string Frame = "";

            if (Operators.CompareString(databaseName, "ZalreNiaV2", false) == 0)
                Frame = "popUpProv_";

            // With the prefix set, every occurrence of it is removed from the title before
            // lowercasing. For example, a title of "popUpProv_Proveedores" gives
            // Ayuda\proveedores_0.htm under the startup path.
            resizer.AbrirAyuda(Frame, Path.Combine(System.Windows.Forms.Application.StartupPath, "Ayuda", Strings.LCase(Strings.Replace(lblTitulo.Text, Frame, "", 1, -1, CompareMethod.Binary)) + "_0.htm"));

        }

        private void HandleConfigClick(object sender, System.EventArgs eventArgs)
        {
            // Passes on the same connection, disk, license key, resizer and language that this
            // form holds, so the regional form works on the same database.
            ConfRegional.frm_Principal frminstal = ConfRegional.frm_Principal.get_Instance(connection, diskName, licenseKey, resizer, appPath);
            frminstal.Show();
        }

        private void SelectNextRow(object sender, EventArgs eventArgs)
        {

            if (grid_Proveedores.RowCount > 0)
            {
                long indice;
                if (grid_Proveedores.CurrentRow == null)
                    indice = 0;
                else
                    indice = checked(grid_Proveedores.CurrentRow.Index + 1);

                // Clamps at the last row. With 5 rows and the current row at index 4, indice
                // becomes 5 and is set back to 4, so the selection stays put.
                if (indice >= grid_Proveedores.Rows.Count)
                    indice = checked(grid_Proveedores.Rows.Count - 1);

                grid_Proveedores.ClearSelection();
                // Column index 4 is the fifth column, so the grid must have at least five columns.
                grid_Proveedores.CurrentCell = grid_Proveedores.Rows[checked((int)indice)].Cells[4];

                grid_Proveedores.Refresh();
                MostrarEmpleado();

            }
        }

        private void SelectLastRow(object eventSender, System.EventArgs eventArgs)
        {
            if (grid_Proveedores.RowCount > 0)
            {
                grid_Proveedores.ClearSelection();

                grid_Proveedores.CurrentCell = grid_Proveedores.Rows[checked(grid_Proveedores.RowCount - 1)].Cells[4];

                grid_Proveedores.Refresh();
                // MostrarEmpleado runs after the current cell moves, so it shows the newly
                // selected row.
                MostrarEmpleado();
            }

        }

        private void SelectPreviousRow(object eventSender, System.EventArgs eventArgs)
        {
            long indice;


            if (grid_Proveedores.RowCount > 0)
            {
                if (grid_Proveedores.CurrentRow == null)
                    indice = 0;
                else
                {
                    // Moving back from row 0 gives -1, which the next lines clamp to 0, so the
                    // first row stays selected.
                    indice = checked(grid_Proveedores.CurrentRow.Index - 1);
                    if (indice < 0)
                        indice = 0;
                }

                grid_Proveedores.ClearSelection();
                grid_Proveedores.CurrentCell = grid_Proveedores.Rows[(int)indice].Cells[4];

                grid_Proveedores.Refresh();
                MostrarEmpleado();
            }

        }

        private void SelectFirstRow(object eventSender, System.EventArgs eventArgs)
        {
            if (grid_Proveedores.RowCount > 0)
            {
                grid_Proveedores.ClearSelection();

                grid_Proveedores.CurrentCell = grid_Proveedores.Rows[0].Cells[4];

                grid_Proveedores.Refresh();
                MostrarEmpleado();
            }

        }

        private void HandleCellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
        {
            long indice;

            indice = e.RowIndex;
            // A click on a header gives a RowIndex of -1, which this check turns into row 0.
            if (indice < 0 | (indice >= grid_Proveedores.Rows.Count))
                indice = 0;


            grid_Proveedores.ClearSelection();
            grid_Proveedores.CurrentCell = grid_Proveedores.Rows[(int)indice].Cells[4];

            grid_Proveedores.Refresh();
            MostrarEmpleado();

        }

        private void HandleAddClick(object eventSender, System.EventArgs eventArgs)
        {

            // The license helper decides from its item count for "proveedores" whether another
            // supplier may be added.
            if (licenseManager.ComprobarLimiteItems("proveedores") == true)
            {
                // canModify and the "Nuevo" mode mark the form as editing a new record. The mode
                // is set only after the fields are cleared and the next code is loaded.
                canModify = true;

                lblMensajeEliminar.Visible = false;

                ClearFields();
                LoadNextCode();
                txtnombre.Focus();

                currentMode = "Nuevo";

            }
            else
            {
                // When the limit is reached, a modal notice opens with the same connection data
                // instead, and the form stays in its previous mode.
                var banco = new frmAvisoLimite(connection, diskName, licenseKey, resizer, appPath, "proveedores");

                banco.ShowDialog();
            }


        }

        #endregion

    }
}
