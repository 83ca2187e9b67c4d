// Namespaces of other modules that the supplier window imports and of which it uses nothing here;
// declared empty so that its usings resolve.
namespace Buscar { }
namespace Recuperar { }
