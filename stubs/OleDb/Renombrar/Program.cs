// Build-time tool of the Access stand-in: copies System.Data.dll with its System.Data.OleDb
// namespace renamed aside, so the OleDb names resolve to stubs/OleDb instead.
using System.IO;
using Mono.Cecil;

var entrada = args[0];
var salida = args[1];
Directory.CreateDirectory(Path.GetDirectoryName(salida));
var resolver = new DefaultAssemblyResolver();
resolver.AddSearchDirectory(Path.GetDirectoryName(entrada));
using (var ensamblado = AssemblyDefinition.ReadAssembly(entrada, new ReaderParameters { AssemblyResolver = resolver }))
{
    foreach (var tipo in ensamblado.MainModule.Types)
        if (tipo.Namespace == "System.Data.OleDb")
            tipo.Namespace = "System.Data.OleDbApartado";
    ensamblado.Write(salida);
}
