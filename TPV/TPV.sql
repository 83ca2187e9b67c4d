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

-- 027 ServicioCorreos (e-mail, reminders, mail statistics) and 002 Asistencia (support requests).
-- The company (its e-mail is the sender; its phone goes with a support request).
CREATE TABLE empresa (email_empresa TEXT(255), EMPRESA_TLF TEXT(50));
-- The account of the mail credits, and the log of the mails sent.
CREATE TABLE zConfEnvio (SenEmailEndAddr TEXT(255), SenEmailAddress LONG);
CREATE TABLE MAILS_ENVIOS (EnviosCodigo LONG, EnviosRemite TEXT(255), EnviosDesti MEMO, Enviosmsj TEXT(255), Enviosmsjmail MEMO, EnviosSimpleFech TEXT(20), EnviosSimpleHora TEXT(20), Enviosestado LONG, clicod LONG, tipoenvio TEXT(50));
-- The counters that the mail windows show.
CREATE TABLE emails (id LONG, numero_email LONG, numero_envio LONG);
CREATE TABLE DatosLibres (idempresa TEXT(50), maxCorreos LONG, correosHoy LONG);
CREATE TABLE TbLimitesImportacion (importaciones LONG, importacionesxplan LONG, cantidadcorreos LONG, cantidadcorreosenviados LONG);
CREATE TABLE par_programa (per_tit_correo TEXT(255), par_correos_fecha TEXT(50), par_correos_enviados LONG);
CREATE TABLE programa (nombre TEXT(255), disponibles LONG, max_correos LONG);
-- Templates and groups of mails.
CREATE TABLE Plantillas (id COUNTER PRIMARY KEY, Nombre TEXT(255), CreacionFecha DATETIME);
CREATE TABLE TbEmailsGrupo (nombre TEXT(255), fecha DATETIME);
-- The mails of the statistics (dates as dd/MM/yyyy text) and the monthly mail traffic.
CREATE TABLE mailing (fecha_envio TEXT(10), Remitente TEXT(255), Destinatario TEXT(255), Asunto TEXT(255), Mensaje MEMO, Fecha TEXT(10), Hora TEXT(10), Estado TEXT(10), Promocion TEXT(255));
CREATE TABLE ServicioCorreos_Almacenados_EMails (Trafico TEXT(255), Eq_Num TEXT(50), Ano LONG, Mes LONG);
-- The daily reminders: which are on and how many days ahead, the runs, and the clients they read.
CREATE TABLE TB_Maestro_Correos_Recordatorios (RecordatorioCorreo TEXT(50), prestaticaja LONG);
CREATE TABLE TB_Ejecuciones_Recordtorios (prestaticaja LONG, fecha_ejecucio TEXT(30));
CREATE TABLE TB_Correos_Recordatorios_Cumple (prestaticaja LONG, estado TEXT(20), dias LONG);
CREATE TABLE TB_Correos_Recordatorios_Citas (prestaticaja LONG, estado TEXT(20), dias LONG);
CREATE TABLE TB_Correos_Recordatorios_Bonos (prestaticaja LONG, estado TEXT(20), dias LONG);
CREATE TABLE TB_Clientes (Codigo LONG, Nombre TEXT(255), Apellido1 TEXT(255), Contacto LONG);
CREATE TABLE Datos_Personales (Codigo LONG, Nombre TEXT(255), Apellido1 TEXT(255), Dia LONG, mes LONG, email TEXT(255));
CREATE TABLE Auxiliar_Email (Codigo LONG, email TEXT(255), Tipo TEXT(50));
CREATE TABLE TB_Gestiones_Llamadas (Codigo_Cliente LONG, email TEXT(255), Fecha_llamada TEXT(30), Fecha_Cita TEXT(30), hora TEXT(10), tipo TEXT(50));
CREATE TABLE TB_Fichas (Contacto LONG);
