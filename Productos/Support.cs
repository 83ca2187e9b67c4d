using System;

// The part's hidden values and small holders, which its files call and which are missing.
// ConfigFlagReader, ResourceStrings and the Decrypt that VisualBasicStringsHandle names are the
// decoders of the part's hidden numbers and texts; their tables are not in the source, so they
// decode nothing and return the type's empty value (0, "") without reading anything.
namespace Productos.Support
{
    /// <summary>Hidden numbers: each returns 0.</summary>
    internal static class ConfigFlagReader
    {
        internal static int ObtenerNoSerieProcesador(int clave) => 0;
        internal static int ReadInt(int clave) => 0;
        internal static int Read(int clave) => 0;
        internal static float ReadSingle(int clave) => 0f;
    }

    /// <summary>Hidden texts: each returns "".</summary>
    internal static class ResourceStrings
    {
        internal static string GetString(int clave) => "";
        internal static string Get(int clave) => "";
        internal static string c2116125bdef47f9f4bdc5304693b00c1(int clave) => "";
    }

    /// <summary>The hidden-value decoder that estaEnCR calls late-bound: it returns "".</summary>
    public static class Descifrador
    {
        public static string Decrypt(object valor) => "";
    }

    internal static class VisualBasicStringsHandle
    {
        internal static RuntimeTypeHandle GetTypeHandle() => typeof(Descifrador).TypeHandle;
    }

    internal static class StringConcatenator
    {
        internal static string Concatenate(string primero, string segundo) => primero + segundo;
    }

    internal static class StringConcatenator3
    {
        internal static string Concatenate(string primero, string segundo, string tercero) => primero + segundo + tercero;
    }

    /// <summary>The empty values (Nothing) that the files compare and assign through these holders.</summary>
    internal static class ObjectHolder
    {
        internal static object StoredValue;
    }

    internal static class PrincipalHolder
    {
        internal static frm_Principal MainForm;
    }

    internal static class ProdElaboradoHolder
    {
        internal static frm_ProdElaborado ElaboradoForm;
    }

    internal static class ProductoLibroHolder
    {
        internal static frm_ProductoLibro LibroForm;
    }
}
