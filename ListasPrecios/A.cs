// The part's missing helper class A, as frmAltaTarifa calls it: the program's shared state (connection,
// disk, processor, sizing, language, colours, translation), which the start sets before it opens the
// window, and the readers of the part's hidden strings and numbers. The hidden data is not in the
// source: the readers return the type's empty value ("" and 0) and read nothing.
namespace ListasPrecios
{
    public static class A
    {
        public static class Estado
        {
            public static global::System.Data.OleDb.OleDbConnection conexion;
            public static string disco;
            public static string proc;
            public static global::Utilidades.Redimensionar tamaño;
            public static string idiomaTrad;
            public static global::Utilidades.Colorear colorear;
            public static global::Utilidades.Idiomas idiomas;
        }

        /// <summary>Hidden strings: none can be read here.</summary>
        public static class c8bc10cb5d25b7161c1a6f181b2f5607a
        {
            public static string c2116125bdef47f9f4bdc5304693b00c1(int id)
            {
                return "";
            }
        }

        /// <summary>Hidden numbers: none can be read here.</summary>
        public static class c6cce473baeeae476c9cb7a06e78e132a
        {
            public static int cd6d6f34d2c82c9c9b04e8336c1ee6609(int id)
            {
                return 0;
            }
        }
    }
}
