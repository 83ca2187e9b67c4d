using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;

namespace Proveedores
{
    /// <summary>
    /// The rest of the supplier window that its files call and that is missing: its fields, the
    /// shared instance that the maintenance menu (024) opens, the start-up helpers, showing and
    /// saving a supplier (table PROVEEDORES), and the closing and resizing handlers.
    /// </summary>
    public partial class frm_Principal
    {
        private static frm_Principal activeInstance;

        private ConexionBD database;
        private OleDbConnection connection;
        private OleDbConnection reportConnection;
        private string diskName, licenseKey, appPath, resolvedDisk, databaseName;
        private Redimensionar resizer;
        private Utilidades1 licenseManager;
        private VariablesIniciales initialVariables;
        private Colorear colorizer;
        private DataSet dataSet;
        private bool isMigrationPending, canModify, hasRegionalConfig, hasExtendedAccess;
        private string defaultStatus, secondaryText, previousStatus, regionalIdentification, currentMode = "";
        private long employeeId, nextNumber;
        private PanelTactil.ObjetoPanel employeePanel;
        private double anchoOrigen, altoOrigen;

        /// <summary>The window that is open, or a new one.</summary>
        public static frm_Principal Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            if (activeInstance == Helpers.MainFormHolder.MainForm || activeInstance.IsDisposed)
                activeInstance = new frm_Principal(conexion, disco, proc, tamaño, idiomaTrad);
            else
                activeInstance.Activate();
            return activeInstance;
        }

        /// <summary>Each field of a supplier and the column of PROVEEDORES that keeps it.</summary>
        private (Control campo, string columna)[] Campos => new (Control, string)[]
        {
            (txtcodigo, "COD_USUARIO"), (txtnombre, "NOM_USUARIO"), (txtDireccion, "DOMICILIO"), (txtTlfFijo, "TELEFONO"), (txtFax, "FAX"),
            (txtCP, "CP"), (txtPoblacion, "POBLACION"), (txtProvincia, "PROVINCIA"), (txtPais, "PAIS"), (txtContacto, "CONTACTO"), (txtNIF, "NIF"),
            (txtEmail, "EMAIL"), (txtURL, "URL"), (txtFPago, "FORMA_PAGO"), (txtPago, "PAGO"), (txtImpuesto, "IMPUESTO"), (txtRecEquiv, "REC_EQUIVALENCIA"),
            (txtVencimiento1, "VENCIMIENTO1"), (txtVencimiento2, "VENCIMIENTO2"), (txtVencimiento3, "VENCIMIENTO3"), (txtBanco, "BANCO"),
            (txtCuenta1, "CUENTA1"), (txtCuenta2, "CUENTA2"), (txtCuenta3, "CUENTA3"), (txtCuenta4, "CUENTA4"), (txtCuentaBancaria, "CUENTA_BANCARIA"),
            (txtTransporte, "TRANSPORTE"), (cbDescuento, "DESCUENTO"), (cb_portes, "PORTES"), (txtObservaciones, "OBSERVACIONES")
        };

        /// <summary>Colours the window (the controls made after it take its colours).</summary>
        private void lanzarPrincipal()
        {
            colorizer = new Colorear(connection, diskName, licenseKey, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + GetType().ToString());
            Form formulario = this;
            colorizer.ColorearFormulario(ref formulario);
        }

        /// <summary>Builds (does not open) the connection to the reports data file beside the program.</summary>
        private void AbroConexionInformes()
        {
            reportConnection = new OleDbConnection(ConexionBD.ObtenerConexionUtilidades(Path.Combine(Application.StartupPath, "Informes.accdb")));
        }

        /// <summary>The data file's name before its first dot, in capitals.</summary>
        private string obtenerNombreBD()
        {
            return Path.GetFileName(connection.DataSource).Split('.')[0].ToUpper();
        }

        private void ObtenerDisco_Procesador(ref string disco, ref string proc)
        {
            disco = initialVariables.localizarProcesador(ref proc);
        }

        /// <summary>Shows the supplier of the list's current row; with none, the fields stay as they are.</summary>
        private void MostrarEmpleado()
        {
            if (!(grid_Proveedores.CurrentRow?.DataBoundItem is DataRowView fila))
                return;
            foreach (var (campo, columna) in Campos)
                campo.Text = Conversions.ToString(fila[columna] is DBNull ? "" : fila[columna]);
            string color = Conversions.ToString(fila["COLOR_FAMILIA"] is DBNull ? "" : fila["COLOR_FAMILIA"]);
            picColor.Tag = color;
            picColor.BackColor = color == "" ? Color.Transparent : Color.FromArgb(Conversions.ToInteger(color));
            lblEjemploColor.BackColor = picColor.BackColor;
            lblEjemploColor.Visible = color != "";
            string foto = Conversions.ToString(fila["FOTO"] is DBNull ? "" : fila["FOTO"]);
            picFoto.Tag = foto;
            picFoto.Image = File.Exists(foto) ? Image.FromFile(foto) : Helpers.ImageHolder.Picture;
            lblPos.Text = Conversions.ToString(grid_Proveedores.CurrentRow.Index + 1);
        }

        /// <summary>Adds the supplier in the fields, active, with the sequence read at start, and reloads the list.</summary>
        private bool guardar_datos()
        {
            var columnas = Campos.Select(c => c.columna).Concat(new[] { "COLOR_FAMILIA", "FOTO", "ID_SECUENCIA", "ACTIVO" }).ToArray();
            var comando = new OleDbCommand("INSERT INTO PROVEEDORES (" + string.Join(", ", columnas) + ") VALUES (" + string.Join(", ", columnas.Select(c => "?")) + ")", connection);
            foreach (var valor in Valores().Concat(new object[] { employeeId, true }))
                comando.Parameters.Add(new OleDbParameter("", valor));
            comando.ExecuteNonQuery();
            cargarGridProveedores();
            return true;
        }

        /// <summary>Writes the fields over the supplier with the code shown, and reloads the list.</summary>
        private void ApplyChanges()
        {
            var comando = new OleDbCommand("UPDATE PROVEEDORES SET " + string.Join(", ", Campos.Select(c => c.columna + " = ?")) + ", COLOR_FAMILIA = ?, FOTO = ? WHERE COD_USUARIO = ?", connection);
            foreach (var valor in Valores().Concat(new object[] { txtcodigo.Text }))
                comando.Parameters.Add(new OleDbParameter("", valor));
            comando.ExecuteNonQuery();
            cargarGridProveedores();
        }

        /// <summary>The fields' values (an empty field is no value), then the colour and the photo.</summary>
        private object[] Valores()
        {
            return Campos.Select(c => c.campo.Text == "" ? DBNull.Value : (object)c.campo.Text)
                .Concat(new object[] { Conversions.ToString(picColor.Tag), Conversions.ToString(picFoto.Tag) }).ToArray();
        }

        /// <summary>A code as the messages show it (Str leaves a leading space).</summary>
        private string FormatCode(string codigo)
        {
            return codigo.Trim();
        }

        private void Form4_FormClosing(object sender, FormClosingEventArgs e)
        {
            activeInstance = Helpers.MainFormHolder.MainForm;
        }

        private void frm_Principal_RespizeBegin(object sender, EventArgs e)
        {
            anchoOrigen = Width;
            altoOrigen = Height;
        }

        /// <summary>After a drag, the controls are scaled from the size at its start to the new one.</summary>
        private void frm_Principal_ResizeEnd(object sender, EventArgs e)
        {
            resizer.ReescalarHijos(this, ref anchoOrigen, ref altoOrigen);
        }

        /// <summary>Maximizing (no drag) scales the controls the same way.</summary>
        private void frm_Principal_Resize(object sender, EventArgs e)
        {
            if (WindowState == FormWindowState.Maximized)
                resizer.ReescalarHijos(this, ref anchoOrigen, ref altoOrigen);
        }
    }
}
