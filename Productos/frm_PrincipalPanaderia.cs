using System.Data.OleDb;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The product window of the bakeries and pastry shops, as the maintenance menu (024) names it:
    /// the prepared product window.
    /// </summary>
    public class frm_PrincipalPanaderia : frm_ProdElaborado
    {
        private static frm_PrincipalPanaderia instancia;

        public frm_PrincipalPanaderia(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
            : base(conexion, disco, proc, tamaño, idiomaTrad)
        {
        }

        /// <summary>The window that is open, or a new one.</summary>
        public static frm_PrincipalPanaderia Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            if (instancia == null || instancia.IsDisposed)
                instancia = new frm_PrincipalPanaderia(conexion, disco, proc, tamaño, idiomaTrad);
            else
                instancia.Activate();
            return instancia;
        }
    }
}
