// A namespace that the product window's Designer file imports and of which it uses nothing;
// declared empty so that its using resolves.
namespace Utilidades.ColeccionLista { }
