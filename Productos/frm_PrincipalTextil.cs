using System.Data.OleDb;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The product window of the textile shops (and the others that share its layout), as the
    /// maintenance menu (024) names it: the textile product window with sizes and colours.
    /// </summary>
    public class frm_PrincipalTextil : frm_ProductoTexTallaColor
    {
        private static frm_PrincipalTextil instancia;

        public frm_PrincipalTextil(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
            : base(conexion, disco, proc, tamaño, idiomaTrad)
        {
        }

        /// <summary>The window that is open, or a new one.</summary>
        public static new frm_PrincipalTextil Instance(OleDbConnection conexion, string disco, string proc, Redimensionar tamaño, string idiomaTrad)
        {
            if (instancia == null || instancia.IsDisposed)
                instancia = new frm_PrincipalTextil(conexion, disco, proc, tamaño, idiomaTrad);
            else
                instancia.Activate();
            return instancia;
        }
    }
}
