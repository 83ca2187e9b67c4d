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

-- 014_BaseRestaurarCopiaSeguridad: the Director password (DatoA of the row 'Director'), the
-- employees whose own password may be used instead, and the language of the program.
CREATE TABLE Relaciones_Fijas (indice TEXT(255), DatoA TEXT(255));
-- The employees table is shared: 029's columns are here too.
CREATE TABLE empleados (idempleado COUNTER PRIMARY KEY, nombre TEXT(255), apellido1 TEXT(100), apellido2 TEXT(100), telefono TEXT(50), direccion TEXT(255), n_tarjeta TEXT(50), Color_Tactil TEXT(50), codigo LONG, apellidos TEXT(255), imagen TEXT(255), color LONG, codigocliente LONG, clave TEXT(255), baja BIT);
CREATE TABLE opciones (idioma TEXT(50));
-- 019_Mascotas: the pet record (Mascotas.frm_Principal): one row per pet, with its customer and the paths of its photos.
CREATE TABLE Mascotas (Codigo LONG PRIMARY KEY, CodCliente LONG, Nombre TEXT(255), Especie TEXT(255), Raza TEXT(255), Sexo TEXT(50), FechaNacimiento DATETIME, FechaAlta DATETIME, Peso TEXT(50), Alzada TEXT(50), Color TEXT(255), TipoPelo TEXT(255), Identificacion TEXT(255), Estado BIT, Alergias MEMO, Enfermedades MEMO, Notas MEMO, Foto1 TEXT(255), Foto2 TEXT(255), Foto3 TEXT(255), Foto4 TEXT(255), Foto5 TEXT(255), Foto6 TEXT(255));
-- 029 Stock: the articles (stock, internal-use stock, cost, price, supplier, section, lot), the
-- sections and suppliers of the stock screens' tiles, the stock movements of the movement viewer,
-- the employees of the touch menu's tiles, and what starting an inventory writes: a notice, the
-- programmed partial counts it closes and the operators it stops.
CREATE TABLE Articulos (IdArticulo COUNTER PRIMARY KEY, CodArticulo TEXT(50), Descripcion TEXT(255), CodBarra TEXT(50), Stock DOUBLE, StockConsumoInterno DOUBLE, Coste DOUBLE, Precio DOUBLE, PorcentajeIva DOUBLE, CodProveedor LONG, CodSeccion LONG, Lote TEXT(50), NCaducidad TEXT(50), NRegSanitario TEXT(50));
CREATE TABLE Secciones (C_CodigoSecc COUNTER PRIMARY KEY, nombreSeccion TEXT(255), UlGaleria TEXT(50), RutaImg TEXT(255), CerrarSeccion BIT, OrdenSeccion LONG);
-- Proveedores: see the 026 block (one table for both parts).
CREATE TABLE LinStock (IdLinea COUNTER PRIMARY KEY, CodMovimientoT LONG, FechaMovimiento DATETIME, CodArticulo TEXT(50), CodCliente TEXT(50), CodAlmacen LONG, NumBultos DOUBLE, DifNumBultos DOUBLE);
CREATE TABLE AVI_Avisos (AVI_Codigo COUNTER PRIMARY KEY, CLC_Codigo LONG, CORC_Codigo LONG, TAVI_Codigo LONG, AVI_Fecha DATETIME, USU_Codigo LONG, AVI_Observaciones MEMO);
CREATE TABLE GA_ProgramacionInventarioParcial (IdProgramacion COUNTER PRIMARY KEY, Estado TEXT(50), FECHAFIN DATETIME, ASUNNOKEY LONG);
CREATE TABLE OperariosInventario (IdOperario COUNTER PRIMARY KEY, INVENTARIANDO LONG);
-- 026 Helpers (Proveedores): the suppliers (code, name, address, phone, fax and colour as the stock
-- screens of 029 read them; the sequence and active flag that the list shows, as its 5th and 6th
-- columns; the rest of a supplier's record), and the customers' codes, from which the supplier
-- window proposes a new supplier's code.
CREATE TABLE PROVEEDORES (COD_USUARIO COUNTER PRIMARY KEY, NOM_USUARIO TEXT(255), DOMICILIO TEXT(255), TELEFONO TEXT(50), ID_SECUENCIA LONG, ACTIVO BIT, FAX TEXT(50), COLOR_FAMILIA TEXT(50), CP TEXT(20), POBLACION TEXT(255), PROVINCIA TEXT(255), PAIS TEXT(255), CONTACTO TEXT(255), NIF TEXT(50), EMAIL TEXT(255), URL TEXT(255), FORMA_PAGO TEXT(255), PAGO TEXT(255), IMPUESTO DOUBLE, REC_EQUIVALENCIA DOUBLE, VENCIMIENTO1 LONG, VENCIMIENTO2 LONG, VENCIMIENTO3 LONG, BANCO TEXT(255), CUENTA1 TEXT(10), CUENTA2 TEXT(10), CUENTA3 TEXT(10), CUENTA4 TEXT(20), CUENTA_BANCARIA TEXT(50), TRANSPORTE TEXT(255), DESCUENTO DOUBLE, PORTES TEXT(50), OBSERVACIONES MEMO, FOTO TEXT(255));
CREATE TABLE Clientes (Codigo LONG, Nombre TEXT(255));

-- 025 Productos: the products (the list's id CodProducto; code, name, section, supplier, family,
-- tax, prices, second tax, internal code, stock, unit of measure, season, brand, colour, image;
-- Baja marks a deleted one); the sections, as the stock screens of 029 read them; the families,
-- taxes, seasons, brands and sizes of the combos and tiles; the start-up settings (DatosIni:
-- 1 decimals, 2 restaurant, 3 country (hidden), 4 temporary database, 5 employee); the company's
-- fiscal identification (CONSECUENCIA) that the writes carry; the books.
CREATE TABLE Productos (CodProducto COUNTER PRIMARY KEY, Codigo TEXT(50), Nombre TEXT(255), Seccion LONG, Proveedor LONG, Familia LONG, Impuesto LONG, PrecioCompra DOUBLE, PrecioVenta DOUBLE, SegundoImpuesto DOUBLE, CodigoInterno TEXT(50), Stock DOUBLE, StockMinimo DOUBLE, UnidadMedida TEXT(50), Temporada LONG, Marca LONG, Color TEXT(50), Imagen TEXT(255), Baja BIT);
-- Secciones: see the 029 block.
CREATE TABLE Familias (Codigo LONG, Nombre TEXT(255));
CREATE TABLE Impuestos (Codigo LONG, Nombre TEXT(255));
CREATE TABLE Temporadas (Codigo LONG, Nombre TEXT(255));
CREATE TABLE Marcas (Codigo LONG, Nombre TEXT(255));
CREATE TABLE Tallas (Codigo LONG, Nombre TEXT(50));
CREATE TABLE DatosIni (CodigoIni LONG, Valor TEXT(255));
CREATE TABLE CONSECUENCIA (Cod_consecuencia LONG, TipoIdFiscal TEXT(10), NIF TEXT(50));
CREATE TABLE Libros (CodLibro COUNTER PRIMARY KEY, Isbn TEXT(20), Editorial TEXT(255), Genero TEXT(255), Autor TEXT(255), Lengua TEXT(50), Encuadernacion TEXT(100), NroPaginas LONG, Ubicacion TEXT(255), Sinopsis MEMO);
-- 012_Ticket: the printer of each kind of document (none named: the system's default printer;
-- ModoImpresion 1 = Utilidades.ModoImpresion.NuevaImpresionExterna), the cash drawer's settings
-- (the device, the receipt printer, the opening sequence after a first element that the till
-- skips), the shop's ticket lines, the document lines that tickets, invoices and budgets print
-- and the reprint window lists, the ticket layout, and the reprint window's user options.
CREATE TABLE Impresoras (Documento TEXT(50) PRIMARY KEY, Impresora TEXT(255), NumCaracteres LONG, SecuenciaCorte TEXT(255), ModoImpresion LONG);
INSERT INTO Impresoras (Documento, Impresora, NumCaracteres, SecuenciaCorte, ModoImpresion) VALUES ('TICKET', '', 40, '', 0);
INSERT INTO Impresoras (Documento, Impresora, NumCaracteres, SecuenciaCorte, ModoImpresion) VALUES ('FACTURA', '', 64, '', 0);
CREATE TABLE Configuracion (Id_Tienda LONG, Dispositivo TEXT(255), PosImpresora TEXT(255), CajetinPaginas TEXT(255));
INSERT INTO Configuracion (Id_Tienda, Dispositivo, PosImpresora) VALUES (1, '', '');
CREATE TABLE ticket_datos (descripcion TEXT(255), devolucioneshor TEXT(255), denominacion TEXT(255), direccion TEXT(255), identificador TEXT(50), fveserie TEXT(50));
CREATE TABLE SERIES_VENTAS (SERIE_VENTAS TEXT(50), NUMERO_VENTAS LONG, FRACCION TEXT(50), REFERENCIA TEXT(50), CANTIDAD DOUBLE, DESCRIPCION TEXT(255), VALOR DOUBLE, SUBTOTAL DOUBLE, IVA_VENTAS DOUBLE, CAL_IVA DOUBLE, TOTAL_VENTAS DOUBLE);
CREATE TABLE tDiseñoTicket (Linea LONG, Etiqueta TEXT(50), Texto TEXT(255));
CREATE TABLE ConfiguracionUsuario (TickRegalo BIT, TickTicket BIT, TickFactura BIT, TickFacturaA5 BIT, TickAbono BIT, TickAbonoA4 BIT, TickConsumoBonos BIT, TickConsumoBonosConsul MEMO, VerDll BIT);
INSERT INTO ConfiguracionUsuario (TickRegalo, TickTicket, TickFactura, TickFacturaA5, TickAbono, TickAbonoA4, TickConsumoBonos, VerDll) VALUES (True, True, True, False, True, False, False, False);
-- 011_FichaTecnica: a customer's technical sheet. The colours of the sheet per branch
-- (Delegaciones, joined to the machine's row of Productos), the migration device (Dispositivos),
-- the customer (cliente, the customers of Clientes), the choices of the characteristics combos,
-- the characteristics (codigo numbers them: obtenerCodigo gives MAX(codigo)+1 as the next ID),
-- the moldings (columns in the order the grid reads them), the colour works (Col, the 12 values
-- GrabarColor writes in order), the products a colour work is looked up in (Producto, the
-- articles of the product search), the notes (tbl_ObservacionesTrabajos, kept in chunks of 500;
-- TablaObsClientes lists them with the employee's name), the employees of the note's signature
-- (EMPLEADO, the employees of empleados with their caller number and post) and the setting of
-- their colours (COLORES, one row).
CREATE TABLE Delegaciones (Delegacion LONG, ColorFicha TEXT(50), NumAutomaticoTecnico LONG, ColorDiseño TEXT(50), ColorBase TEXT(50));
ALTER TABLE Productos ADD COLUMN Delegacion LONG;
ALTER TABLE Productos ADD COLUMN Producto TEXT(255);
CREATE TABLE Dispositivos (Dispositivo TEXT(255));
CREATE VIEW cliente AS SELECT Codigo AS id_cliente, Nombre AS Nom_cliente, '' AS cognomsClient FROM Clientes;
CREATE TABLE TC_TexturaColor (Textura TEXT(255), Eliminado BIT);
CREATE TABLE TC_CaracTec (caracteristica TEXT(255), Eliminado BIT);
CREATE TABLE TC_Patologia (Patologia TEXT(255), Eliminado BIT);
CREATE TABLE TC_Color (Color TEXT(255), Eliminado BIT);
CREATE TABLE TC_Caracteristica (codigo COUNTER PRIMARY KEY, ID LONG, ID_Cliente LONG, Textura TEXT(255), Caracteristica TEXT(255), Patologia TEXT(255), Color TEXT(255), Fecha TEXT(50), eliminado LONG);
CREATE TABLE MOLDEADOS (CODIGO LONG, FICHAS_TECNICAS LONG, ZONA LONG, TIPO_DE_MOLDE TEXT(255), TIEMPO_DE_EXPOSICION_S TEXT(50), CON_CALOR BIT, TIEMPO_DE_CALOR TEXT(50), TIPO_DE_CALOR TEXT(255), COLORES_PRODUCTO LONG, OBSERVACIONES MEMO, FECHA_ALTA TEXT(50));
CREATE TABLE Col (codigo LONG, FICHAS_TECNICAS LONG, PRODUCTO TEXT(255), CANTIDAD TEXT(50), RAIZ TEXT(255), MEDIO TEXT(255), PUNTAS TEXT(255), TIEMPO_CALOR TEXT(50), TIPO_CALOR TEXT(255), OBSERVACIONES MEMO, CodigoEmpleado LONG, FECHA TEXT(50));
CREATE VIEW Producto AS SELECT CodArticulo AS Codigo, Descripcion AS TextoVariable FROM Articulos;
ALTER TABLE empleados ADD COLUMN n_llamador LONG;
ALTER TABLE empleados ADD COLUMN tipo_puesto TEXT(50);
ALTER TABLE empleados ADD COLUMN nombre_puesto TEXT(255);
CREATE VIEW EMPLEADO AS SELECT * FROM empleados;
CREATE TABLE COLORES (we BIT, too BIT);
INSERT INTO COLORES (we, too) VALUES (True, True);
CREATE TABLE tbl_ObservacionesTrabajos (CodigoCliente LONG, Fecha DATETIME, CodigoEmpleado TEXT(50), observaciones MEMO, Zona LONG, NumeroObservacion LONG);
CREATE VIEW TablaObsClientes AS SELECT CodigoCliente AS idObsCliente, observaciones AS observacionObsCliente, Fecha AS fechaentradaObsCliente, CodigoEmpleado AS idEmpleadoObsCliente, NULL AS nombreEmpresa, (SELECT nombre FROM EMPLEADO WHERE n_llamador = CodigoEmpleado) AS nombreEmpleado FROM tbl_ObservacionesTrabajos;
