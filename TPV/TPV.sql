-- The program's data file: the tables and columns that the code reads and writes, and the rows
-- it expects to find. Access types; the start runs it through the OleDb stand-in.

-- The language of the last session (es = the designer's Spanish texts).
CREATE TABLE UltimaConexion (Idioma TEXT(10));
INSERT INTO UltimaConexion (Idioma) VALUES ('es');

-- Utilidades: each form's colour scheme, the per-form change restriction, the size that forms
-- are scaled to (none stored: forms keep their designer size), the translations, the incidents.
CREATE TABLE utlColores (Formulario TEXT(255) PRIMARY KEY, Indice LONG);
CREATE TABLE utlPermisos (Formulario TEXT(255) PRIMARY KEY, RestringirModificar BIT);
CREATE TABLE utlDimensiones (Ancho DOUBLE, Alto DOUBLE);
CREATE TABLE Traducciones (Formulario TEXT(255), Control TEXT(255), Idioma TEXT(10), Texto MEMO);
CREATE TABLE Incidencias (Id COUNTER PRIMARY KEY, Tipo TEXT(255), Descripcion MEMO, Urgencia TEXT(50), CodEmpleado LONG, Detalle MEMO, Fecha DATETIME);

-- ConfRegional: the culture chosen in the regional settings window.
CREATE TABLE ConfiguracionRegional (Cultura TEXT(20));

-- 029 Stock: the articles (stock, internal-use stock, cost, price, supplier, section, lot), the
-- sections and suppliers of the stock screens' tiles, the stock movements of the movement viewer,
-- the employees of the touch menu's tiles, and what starting an inventory writes: a notice, the
-- programmed partial counts it closes and the operators it stops.
CREATE TABLE Articulos (IdArticulo COUNTER PRIMARY KEY, CodArticulo TEXT(50), Descripcion TEXT(255), CodBarra TEXT(50), Stock DOUBLE, StockConsumoInterno DOUBLE, Coste DOUBLE, Precio DOUBLE, PorcentajeIva DOUBLE, CodProveedor LONG, CodSeccion LONG, Lote TEXT(50), NCaducidad TEXT(50), NRegSanitario TEXT(50));
CREATE TABLE Secciones (C_CodigoSecc COUNTER PRIMARY KEY, nombreSeccion TEXT(255), UlGaleria TEXT(50), RutaImg TEXT(255), CerrarSeccion BIT, OrdenSeccion LONG);
CREATE TABLE Proveedores (COD_USUARIO COUNTER PRIMARY KEY, NOM_USUARIO TEXT(255), DOMICILIO TEXT(255), TELEFONO TEXT(50), FAX TEXT(50), COLOR_FAMILIA TEXT(50));
CREATE TABLE LinStock (IdLinea COUNTER PRIMARY KEY, CodMovimientoT LONG, FechaMovimiento DATETIME, CodArticulo TEXT(50), CodCliente TEXT(50), CodAlmacen LONG, NumBultos DOUBLE, DifNumBultos DOUBLE);
CREATE TABLE Empleados (idempleado COUNTER PRIMARY KEY, nombre TEXT(100), apellido1 TEXT(100), apellido2 TEXT(100), telefono TEXT(50), direccion TEXT(255), n_tarjeta TEXT(50), Color_Tactil TEXT(50));
CREATE TABLE AVI_Avisos (AVI_Codigo COUNTER PRIMARY KEY, CLC_Codigo LONG, CORC_Codigo LONG, TAVI_Codigo LONG, AVI_Fecha DATETIME, USU_Codigo LONG, AVI_Observaciones MEMO);
CREATE TABLE GA_ProgramacionInventarioParcial (IdProgramacion COUNTER PRIMARY KEY, Estado TEXT(50), FECHAFIN DATETIME, ASUNNOKEY LONG);
CREATE TABLE OperariosInventario (IdOperario COUNTER PRIMARY KEY, INVENTARIANDO LONG);

-- 007_Clientes: the customers (the customers window lists them by Codigo) and the customers'
-- events, whose highest IDHISTORIAL and Nº comunicación give a new customer's proposed code.
CREATE TABLE Clientes (Codigo LONG PRIMARY KEY, Nombre TEXT(255), Apellidos TEXT(255));
CREATE TABLE EventosClientes (IDHISTORIAL LONG, [Nº comunicación] LONG);
