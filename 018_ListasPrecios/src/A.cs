// The part's missing helper class A, as frmAltaTarifa calls it: the program's shared state (connection,
// disk, processor, sizing, language, colours, translation), which the start sets before it opens the
// window, and the readers of the part's hidden strings and numbers. The hidden data is not in the
// source: the readers return the type's empty value ("" and 0) and read nothing.
namespace ListasPrecios
{
    public static class A
    {
        public static class ce8c856690701f64832462bbc5287cfcc
        {
            public static global::System.Data.OleDb.OleDbConnection c16ddb025bab8dd7bed06e7bc6ff5b905;
            public static string c15b4880dfa85a9a37665ac210beea30f;
            public static string c11f2a664e08cfb0fc71385b86c2bdddf;
            public static global::Utilidades.Redimensionar c010df4054a3440f976116b4e82a67aac;
            public static string c1f0f05b2cad43004687908cb6a642499;
            public static global::Utilidades.Colorear cd2965f9587991264464a2c52eaa7cb7d;
            public static global::Utilidades.Idiomas c6c18eb4ed9f9fd842a667463ed4d3d1a;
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
