using System;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The product windows' shared work, which their files call and which is missing: the machine
    /// and database they run on, the settings they start from (DatosIni, CONSECUENCIA), the combos
    /// of sections, suppliers, seasons and brands, the product list (Productos) and the code checks.
    /// </summary>
    public class Principal
    {
        /// <summary>What the tile of a supplier or a section carries: its code, its name, two more of its data and its colour.</summary>
        public class Ficha
        {
            public readonly string Codigo, Nombre, Dato, Color, OtroDato;

            public Ficha(string codigo, string nombre, string dato, string color, string otroDato)
            {
                Codigo = codigo;
                Nombre = nombre;
                Dato = dato;
                Color = color;
                OtroDato = otroDato;
            }
        }

        public class Proveedor : Ficha
        {
            public Proveedor(string codigo, string nombre, string direccion, string color, string telefono) : base(codigo, nombre, direccion, color, telefono) { }
        }

        public class Seccion : Ficha
        {
            public Seccion(string codigo, string nombre, string imagen, string color, string orden) : base(codigo, nombre, imagen, color, orden) { }
        }

        public void ObtenerDisco_Procesador(ref string disco, ref string proc)
        {
            disco = new VariablesIniciales().localizarProcesador(ref proc);
        }

        /// <summary>The connection string of the reports data file beside the program.</summary>
        public string AbroConexionInformes()
        {
            return ConexionBD.ObtenerConexionUtilidades(Path.Combine(Application.StartupPath, "Informes.accdb"));
        }

        /// <summary>The program's own database, open.</summary>
        public OleDbConnection ObtenerConexionManual()
        {
            return ConexionBD.AbrirConexion()._conexion;
        }

        /// <summary>The data file's name before its first dot, in capitals.</summary>
        public string obtenerNombreBD(OleDbConnection conexion)
        {
            return Path.GetFileName(conexion.DataSource).Split('.')[0].ToUpper();
        }

        /// <summary>
        /// The fiscal identification that the writes carry: when the company (CONSECUENCIA) is
        /// identified by NIF or DNI, activo is "True" and texto the number; otherwise "False" and "".
        /// </summary>
        public void CargarDatosMigracion(ConexionBD bd, ref string texto, ref string activo)
        {
            texto = "";
            activo = Conversions.ToString(false);
            using (OleDbDataReader lector = bd.ConsultaBD("SELECT TipoIdFiscal, NIF FROM CONSECUENCIA"))
            {
                string tipo = lector.Read() ? lector["TipoIdFiscal"] as string : null;
                if (tipo == "NIF" || tipo == "DNI")
                {
                    activo = Conversions.ToString(true);
                    texto = lector["NIF"] as string ?? "";
                }
            }
        }

        /// <summary>
        /// The start-up settings (DatosIni): the decimals of amounts (code 1), whether the business
        /// is a restaurant, which has a second tax (code 2), whether a temporary database is in use
        /// (code 4) and the employee who works (code 5). A setting with no row keeps its value.
        /// </summary>
        public void CargarDatosIniciales(ConexionBD bd, string discoProc, ref int decimales, ref bool esRestaurante, ref bool hayBDTemp, ref int empleado)
        {
            using (OleDbDataReader lector = bd.ConsultaBD("SELECT CodigoIni, Valor FROM DatosIni WHERE CodigoIni IN (1, 2, 4, 5)"))
            {
                while (lector.Read())
                {
                    string valor = Conversions.ToString(lector["Valor"] is DBNull ? "" : lector["Valor"]);
                    switch (Conversions.ToInteger(lector["CodigoIni"]))
                    {
                        case 1: decimales = Conversions.ToInteger(valor); break;
                        case 2: esRestaurante = Conversions.ToBoolean(valor); break;
                        case 4: hayBDTemp = Conversions.ToBoolean(valor); break;
                        case 5: empleado = Conversions.ToInteger(valor); break;
                    }
                }
            }
        }

        private static void CargarCombo(OleDbConnection conexion, ComboBox combo, string sql, ref bool cargado)
        {
            DataTable tabla = new ConexionBD(conexion).ConsultaBD_DataTable(sql);
            combo.DataSource = tabla;
            combo.DisplayMember = tabla.Columns[1].ColumnName;
            combo.ValueMember = tabla.Columns[0].ColumnName;
            combo.SelectedIndex = -1;
            cargado = true;
        }

        public void CargarComboSecciones(OleDbConnection conexion, ComboBox combo, ref bool cargado)
        {
            CargarCombo(conexion, combo, "SELECT C_CodigoSecc, nombreSeccion FROM Secciones ORDER BY nombreSeccion", ref cargado);
        }

        public void CargarComboProveedores(OleDbConnection conexion, ComboBox combo, ref bool cargado)
        {
            CargarCombo(conexion, combo, "SELECT COD_USUARIO, NOM_USUARIO FROM PROVEEDORES ORDER BY NOM_USUARIO", ref cargado);
        }

        public void CargarComboTemporadas(OleDbConnection conexion, ComboBox combo, ref bool cargado)
        {
            CargarCombo(conexion, combo, "SELECT Codigo, Nombre FROM Temporadas ORDER BY Nombre", ref cargado);
        }

        public void CargarComboMarcas(OleDbConnection conexion, ComboBox combo, ref bool cargado)
        {
            CargarCombo(conexion, combo, "SELECT Codigo, Nombre FROM Marcas ORDER BY Nombre", ref cargado);
        }

        /// <summary>
        /// Fills the list with the products that are not deleted, in code order. It shows the id
        /// (CodProducto), code, name and sale price, and the stock, cost price, unit of measure,
        /// season and brand where asked; the other columns stay, hidden, for the product's fields.
        /// </summary>
        public void cargarGridProductos(OleDbConnection conexion, ref DataGridView grid, ref BindingSource fuente, bool conStock, bool conPrecioCompra, bool conUnidadMedida, bool conTemporada, bool conMarca)
        {
            fuente.DataSource = new ConexionBD(conexion).ConsultaBD_DataTable("SELECT * FROM Productos WHERE Baja = False OR Baja IS NULL ORDER BY Codigo");
            grid.DataSource = fuente;
            string[] vistas = { "CodProducto", "Codigo", "Nombre", "PrecioVenta", conStock ? "Stock" : "", conPrecioCompra ? "PrecioCompra" : "", conUnidadMedida ? "UnidadMedida" : "", conTemporada ? "Temporada" : "", conMarca ? "Marca" : "" };
            foreach (DataGridViewColumn columna in grid.Columns)
                columna.Visible = Array.IndexOf(vistas, columna.Name) >= 0;
        }

        /// <summary>The ZalreNiaV2 program has no configuration buttons: their frame is hidden.</summary>
        public void QuitarBotonesConfiguracion(string nombreBD, Control marco)
        {
            if (nombreBD.Contains("ZalreNiaV2"))
                marco.Visible = false;
        }

        /// <summary>The code, as a number, of another product (not idProducto) that has this code; 0 when none has.</summary>
        public long ExisteCodigo(ConexionBD bd, string codigo, long idProducto)
        {
            var comando = new OleDbCommand("SELECT Codigo FROM Productos WHERE Codigo = ? AND CodProducto <> ? AND (Baja = False OR Baja IS NULL)", bd._conexion);
            comando.Parameters.Add(new OleDbParameter("", codigo));
            comando.Parameters.Add(new OleDbParameter("", idProducto));
            object otro = comando.ExecuteScalar();
            return otro == null ? 0 : (long)Microsoft.VisualBasic.Conversion.Val(otro);
        }

        /// <summary>The name of the product with this code ("" when there is none).</summary>
        public string obtenernomProdXCodigo(ConexionBD bd, string codigo)
        {
            var comando = new OleDbCommand("SELECT Nombre FROM Productos WHERE Codigo = ?", bd._conexion);
            comando.Parameters.Add(new OleDbParameter("", codigo.Trim()));
            object nombre = comando.ExecuteScalar();
            return nombre == null || nombre is DBNull ? "" : Conversions.ToString(nombre);
        }
    }
}
