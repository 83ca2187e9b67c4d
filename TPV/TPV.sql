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

-- BaseRestaurarCopiaSeguridad: the Director password (DatoA of the row 'Director'), the
-- employees whose own password may be used instead, and the language of the program.
CREATE TABLE Relaciones_Fijas (indice TEXT(255), DatoA TEXT(255));
-- The employees table is shared: 029's columns are here too.
CREATE TABLE empleados (idempleado COUNTER PRIMARY KEY, nombre TEXT(255), apellido1 TEXT(100), apellido2 TEXT(100), telefono TEXT(50), direccion TEXT(255), n_tarjeta TEXT(50), Color_Tactil TEXT(50), codigo LONG, apellidos TEXT(255), imagen TEXT(255), color LONG, codigocliente LONG, clave TEXT(255), baja BIT);
CREATE TABLE opciones (idioma TEXT(50));
-- Mascotas: the pet record (Mascotas.frm_Principal): one row per pet, with its customer and the paths of its photos.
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
-- Clientes: see the 013 block (one customers table).

-- 025 Productos: the products (the list's id CodProducto; code, name, section, supplier, family,
-- tax, prices, second tax, internal code, stock, unit of measure, season, brand, colour, image;
-- Baja marks a deleted one); the sections, as the stock screens of 029 read them; the families,
-- taxes, seasons, brands and sizes of the combos and tiles; the start-up settings (DatosIni:
-- 1 decimals, 2 restaurant, 3 country (hidden), 4 temporary database, 5 employee); the company's
-- fiscal identification (CONSECUENCIA) that the writes carry; the books.
CREATE TABLE Productos (CodProducto COUNTER PRIMARY KEY, Codigo TEXT(50), Nombre TEXT(255), Seccion LONG, Proveedor LONG, Familia LONG, Impuesto LONG, PrecioCompra DOUBLE, PrecioVenta DOUBLE, SegundoImpuesto DOUBLE, CodigoInterno TEXT(50), Stock DOUBLE, StockMinimo DOUBLE, UnidadMedida TEXT(50), Temporada LONG, Marca LONG, Color TEXT(50), Imagen TEXT(255), Baja BIT);
-- Secciones: see the 029 block.
-- Familias: see the 013 block.
CREATE TABLE Impuestos (Codigo LONG, Nombre TEXT(255));
CREATE TABLE Temporadas (Codigo LONG, Nombre TEXT(255));
-- Marcas: see the 013 block.
CREATE TABLE Tallas (Codigo LONG, Nombre TEXT(50));
CREATE TABLE DatosIni (CodigoIni LONG, Valor TEXT(255));
CREATE TABLE CONSECUENCIA (Cod_consecuencia LONG, TipoIdFiscal TEXT(10), NIF TEXT(50));
CREATE TABLE Libros (CodLibro COUNTER PRIMARY KEY, Isbn TEXT(20), Editorial TEXT(255), Genero TEXT(255), Autor TEXT(255), Lengua TEXT(50), Encuadernacion TEXT(100), NroPaginas LONG, Ubicacion TEXT(255), Sinopsis MEMO);
-- Ticket: the printer of each kind of document (none named: the system's default printer;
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

-- Listados_Estadisticas_Stock_Agenda_Bonos: what the statistics, appointment and voucher listings
-- read: the company heading (opciones); appointments, customers, services and their families;
-- vouchers and their use; invoices (also the auxiliary and the voided ones) with their lines,
-- payment methods, pending payments and their collection; credit notes; the opening cash,
-- expenses and withdrawals; products with their suppliers, authors, brands, sizes and colours;
-- repairs with their workshops. A voucher names the invoice it was sold on.
ALTER TABLE opciones ADD COLUMN nombre TEXT(255);
ALTER TABLE opciones ADD COLUMN direccion TEXT(255);
ALTER TABLE opciones ADD COLUMN CIF TEXT(50);
ALTER TABLE opciones ADD COLUMN modulofacturas BIT;
ALTER TABLE empleados ADD COLUMN tienda TEXT(50);
ALTER TABLE Proveedores ADD COLUMN codigo LONG;
ALTER TABLE Proveedores ADD COLUMN nombre TEXT(255);
ALTER TABLE Proveedores ADD COLUMN tienda TEXT(50);
CREATE TABLE agenda (num_cita COUNTER PRIMARY KEY, empleado LONG, cliente LONG, servicio LONG, fecha DATETIME, hora_inicio DATETIME, motivo TEXT(255), anulado BIT, tienda TEXT(50));
CREATE TABLE clientes (codigo LONG PRIMARY KEY, nombre TEXT(255), apellidos TEXT(255), ultimavisita DATETIME, tienda TEXT(50));
CREATE TABLE familias (codigo LONG PRIMARY KEY, nombre TEXT(255));
CREATE TABLE servicios (codigo LONG PRIMARY KEY, nombre TEXT(255), familia LONG);
CREATE TABLE cabecera_bonos (numbono LONG PRIMARY KEY, cliente LONG, servicio LONG, familia LONG, fecha_alta DATETIME, fecha_desde DATETIME, fecha_hasta DATETIME, num_sesiones LONG, estado BIT, num_factura LONG, tienda TEXT(50));
CREATE TABLE detalle_bono (num_bono LONG, fecha_consumo DATETIME, empleado LONG, tienda TEXT(50));
CREATE TABLE cabecera_factura (numero LONG, fechaventa DATETIME, hora DATETIME, total DOUBLE, cliente LONG, pago LONG, empleado LONG, impuestoincluido BIT, borrar BIT, tienda TEXT(50));
CREATE TABLE cabecera_factura_1 (numero LONG, fechaventa DATETIME, hora DATETIME, total DOUBLE, cliente LONG, pago LONG, empleado LONG, impuestoincluido BIT, borrar BIT, tienda TEXT(50));
CREATE TABLE cabecera_factura_anulaciones (numero LONG, fechaventa DATETIME, hora DATETIME, total DOUBLE, cliente LONG, pago LONG, empleado LONG, impuestoincluido BIT, borrar BIT, tienda TEXT(50));
CREATE TABLE detalle_factura (num_factura LONG, codigo LONG, producto TEXT(255), unidades DOUBLE, precio DOUBLE, precio_unit DOUBLE, descuento DOUBLE, impuesto DOUBLE, impuesto_2 DOUBLE, tipoimpuesto DOUBLE, tipo_venta TEXT(10), codEmpleado LONG, NombreEmpleado TEXT(255), codproductotextil TEXT(50), Num_Arreglo LONG, tienda TEXT(50));
CREATE TABLE detalle_factura_1 (num_factura LONG, codigo LONG, producto TEXT(255), unidades DOUBLE, precio DOUBLE, precio_unit DOUBLE, descuento DOUBLE, impuesto DOUBLE, impuesto_2 DOUBLE, tipoimpuesto DOUBLE, tipo_venta TEXT(10), codEmpleado LONG, NombreEmpleado TEXT(255), codproductotextil TEXT(50), Num_Arreglo LONG, tienda TEXT(50));
CREATE TABLE detalle_factura_anulaciones (num_factura LONG, codigo LONG, producto TEXT(255), unidades DOUBLE, precio DOUBLE, precio_unit DOUBLE, descuento DOUBLE, impuesto DOUBLE, impuesto_2 DOUBLE, tipoimpuesto DOUBLE, tipo_venta TEXT(10), codEmpleado LONG, NombreEmpleado TEXT(255), codproductotextil TEXT(50), Num_Arreglo LONG, tienda TEXT(50));
CREATE TABLE formapago (codigo LONG, nombre TEXT(255), tienda TEXT(50));
CREATE TABLE cabecera_pago (num_factura LONG, importe DOUBLE, estado LONG, tienda TEXT(50));
CREATE TABLE detalle_pago (importe DOUBLE, fecha DATETIME, tienda TEXT(50));
CREATE TABLE cabecera_abono (numero LONG, fechaventa DATETIME, cliente LONG, pago LONG, empleado LONG, num_factura LONG, tienda TEXT(50));
CREATE TABLE detalle_abono (num_abono LONG, num_factura LONG, codigo LONG, producto TEXT(255), unidades DOUBLE, precio DOUBLE, impuesto DOUBLE, impuesto_2 DOUBLE, tipo_venta TEXT(10), NombreEmpleado TEXT(255), codproductotextil TEXT(50), tienda TEXT(50));
CREATE TABLE caja_inicial (empleado LONG, importe DOUBLE, fecha DATETIME, tienda TEXT(50));
CREATE TABLE gastos (fecha DATETIME, empleado LONG, motivo TEXT(255), importe DOUBLE, tienda TEXT(50));
CREATE TABLE retiradas (importe DOUBLE, fecha DATETIME, tienda TEXT(50));
-- productos is 025's table; the listings' columns are added to it.
ALTER TABLE productos ADD COLUMN codigobarras TEXT(50);
ALTER TABLE productos ADD COLUMN codigocliente TEXT(50);
ALTER TABLE productos ADD COLUMN isbn TEXT(50);
ALTER TABLE productos ADD COLUMN coste DOUBLE;
ALTER TABLE productos ADD COLUMN autor LONG;
ALTER TABLE productos ADD COLUMN eslibro BIT;
ALTER TABLE productos ADD COLUMN tienda TEXT(50);
CREATE TABLE productos_tallacolor (codigo LONG, codproducto LONG, talla TEXT(50), color TEXT(50), coste DOUBLE);
CREATE TABLE marcas (codigo LONG PRIMARY KEY, nombre TEXT(255), tienda TEXT(50));
CREATE TABLE autor (codigo LONG PRIMARY KEY, nombre TEXT(255), apellidos TEXT(255), tienda TEXT(50));
CREATE TABLE Talleres (Codigo LONG PRIMARY KEY, Nombre TEXT(255));
CREATE TABLE Arreglos (Codigo LONG PRIMARY KEY, Nombre TEXT(255));
CREATE TABLE Arreglos_Productos (Num_Arreglo LONG, cod_Arreglo LONG, cod_taller LONG, Telefono_recogida TEXT(50), Nom_cliente_recogida TEXT(255));

-- Graficos: the company of the sales charts and the sales they add up per employee, day or
-- month: tickets (TiquetsT, their headers cabeceraTicket), rectifying tickets (TiquetsE,
-- CabeceraTicketE) and restaurant tickets (TPVCabecera, TPVTickets).
CREATE TABLE Empresa (Empresa TEXT(255), Nif TEXT(50), email_empresa TEXT(255), EMPRESA_TLF TEXT(50));
CREATE TABLE TiquetsT (Ticket LONG, Fecha DATETIME, Empleado LONG, Base DOUBLE);
CREATE TABLE cabeceraTicket (Ticket LONG);
CREATE TABLE TiquetsE (Ticket LONG, Fecha DATETIME, Empleado LONG, Base DOUBLE);
CREATE TABLE CabeceraTicketE (Ticket LONG);
CREATE TABLE TPVCabecera (Ticket LONG, Fecha DATETIME, Empleado LONG, Base DOUBLE);
CREATE TABLE TPVTickets (Ticket LONG);

-- Clientes: the customers (the customers window lists them by Codigo) and the customers'
-- events, whose highest IDHISTORIAL and Nº comunicación give a new customer's proposed code.
-- Clientes: see the 013 block (one customers table).
CREATE TABLE EventosClientes (IDHISTORIAL LONG, [Nº comunicación] LONG);
-- Configuracion: the settings rows of the COMUN table (code, description, value; the scale's
-- barcode row also its tick), the eight background colour schemes ("R,G,B"), each user's chosen
-- scheme, and the services table, which the import fills and the demo-data removal empties
-- (as it does the Productos and Clientes tables of the 025 and 026 blocks).
CREATE TABLE COMUN (Codigo TEXT(50), Descripcion TEXT(255), Valor LONG, Activo LONG);
CREATE TABLE colores (id_color LONG PRIMARY KEY, valor_color TEXT(50), comando TEXT(50));
INSERT INTO colores (id_color, valor_color) VALUES (1, '39,45,74');
INSERT INTO colores (id_color, valor_color) VALUES (2, '73,79,108');
INSERT INTO colores (id_color, valor_color) VALUES (3, '210,210,215');
INSERT INTO colores (id_color, valor_color) VALUES (4, '20,70,110');
INSERT INTO colores (id_color, valor_color) VALUES (5, '30,95,60');
INSERT INTO colores (id_color, valor_color) VALUES (6, '110,40,40');
INSERT INTO colores (id_color, valor_color) VALUES (7, '90,60,120');
INSERT INTO colores (id_color, valor_color) VALUES (8, '60,60,60');
CREATE TABLE USUARIO (ID_USUARIO TEXT(255) PRIMARY KEY, COLOR_FONDO TEXT(50));
-- Servicios: see the 013 block; 009's column is added to it.
ALTER TABLE Servicios ADD COLUMN Descripcion TEXT(255);

-- 027 ServicioCorreos (e-mail, reminders, mail statistics) and 002 Asistencia (support requests).
-- The company (its e-mail is the sender; its phone goes with a support request).
-- empresa: see the 015 block (one company table, with 027's columns).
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
-- 010 ConteoCierreCaja: the cash count and the till closing. The language setting, the decimals
-- (a column of Configuracion) and the company (Empresa, by its code Cgemp), the payment types of
-- the count, the coin and note values (CajaVentasTemp), the opening cash (caja_cod 10), the day's
-- invoices by payment form, the closings (caja_diaria: code, date, time, counted total, employee,
-- company) with their coins and who closed, the main company, and the employees with their
-- passwords (the query qempleados over the employees table).
CREATE TABLE Configuracion_Idiomas (idiom_cod LONG, idiom_val TEXT(10));
ALTER TABLE Configuracion ADD COLUMN conf_decim LONG;
ALTER TABLE Empresa ADD COLUMN Cgemp LONG;
ALTER TABLE Empresa ADD COLUMN nom_empr TEXT(255);
CREATE TABLE configuracion_tarjeta_efectivo (ctrend_formaPago TEXT(10));
CREATE TABLE CajaVentasTemp (Valor DOUBLE, Subida_Bajada LONG, emp_cod LONG, cjd_Valor2 DOUBLE, cjd_Cantidad DOUBLE, fact_fecha DATETIME, con_datos TEXT(1));
CREATE TABLE configuracionCajaInicial (caja_fecha DATETIME, caja_hora DATETIME, caja_cod LONG, caja_Empleado LONG, caja_precio DOUBLE, emp_cod LONG, con_datos TEXT(1));
CREATE TABLE Facturas (fact_totalPrimeraForma DOUBLE, fact_totalSegundaForma DOUBLE, ctrend_codigoPrimeraForma LONG, ctrend_codigoSegundaForma LONG, emp_cod LONG, fact_fecha DATETIME, con_datos TEXT(1));
CREATE TABLE caja_diaria (cjd_codigo LONG, cjd_fecha DATETIME, cjd_hora DATETIME, cjd_total DOUBLE, cjd_empleado LONG, cjd_empresa TEXT(255));
CREATE TABLE MonedasCierreCaja (emp_cod LONG, codApunte LONG, valor DOUBLE, cantidadTotal DOUBLE, fact_fecha DATETIME, con_datos TEXT(1));
CREATE TABLE Quien_cierreCaja (emp_cod LONG, codApunte LONG, caja_Empleado LONG, con_datos TEXT(1), fact_fecha DATETIME);
CREATE TABLE qEmpresaPrincipal (Nombre TEXT(255));
CREATE VIEW qempleados AS SELECT idempleado AS IdEmpleado, nombre, apellidos AS Descr, imagen AS ImagenCat, color AS ColorCruz, '' AS margenlcd, clave AS PW FROM empleados;

-- 022 Listados_Caja_Ventas_Tpv: what the cash and sales listings read. Till withdrawals, tickets
-- by payment form, shift and closing, their tax shares, the shifts, the tax rates; the cash
-- count's refunds and collections; the vouchers, gift cards and credit notes; the accounting
-- summary's tickets, invoices and customers.
CREATE TABLE [03_00_Retiradas_de_caja] (Fechoraretirada DATETIME, Turno TEXT(10), IdCierre LONG, prefijo TEXT(10), Usuario TEXT(50), Cajero TEXT(50), idticket LONG, cantidad DOUBLE, Propina DOUBLE, Iva LONG, Cuota DOUBLE, Descuento DOUBLE, neto DOUBLE);
CREATE TABLE Tickets ([Forma Pago] TEXT(50), Fechaastic DATETIME, fechapago DATETIME, Turno TEXT(10), Turnocobro TEXT(10), IdCierre LONG, prefijo TEXT(10), Usuario TEXT(50), Cajero TEXT(50), Hora DATETIME, idticket LONG, cantidad DOUBLE, Propina DOUBLE, Iva LONG, Cuota DOUBLE);
CREATE TABLE cuotasiva (idticket LONG, Tipoiva TEXT(50), Total DOUBLE);
CREATE TABLE Turnos_Mov (Turno LONG, Horaaper TEXT(20), fondocaja DOUBLE, horacierre TEXT(20));
ALTER TABLE Impuestos ADD COLUMN Valor DOUBLE;
CREATE TABLE TiketDescTemporada (IdtiketTemporada LONG, FecCac DATETIME, NomTrab TEXT(100), ApeTrab TEXT(100), NumTarj TEXT(50), CantVale DOUBLE, ValeCobrado DOUBLE, VendRea DOUBLE, VendPar DOUBLE, ValEmi DOUBLE, ValCanj DOUBLE, ValRest DOUBLE, ValImpDet DOUBLE, ValEnvDevol DOUBLE, ValFalDevol DOUBLE, Motivo TEXT(255));
CREATE TABLE TARJETA_REGALO (IdTarjReg LONG, ImporteEntr DOUBLE, GastGestion DOUBLE, ValorTotalEntr DOUBLE, FechaEmision DATETIME, Codigo LONG, Motivo TEXT(255), Nombre TEXT(100), Apelidos TEXT(100), NumTarjeta TEXT(50), importeRecup DOUBLE, Estado TEXT(50));
CREATE TABLE LIN_FACTURA_CLI (UNIDADES DOUBLE, IMPORTE DOUBLE, IVA DOUBLE, CODARTICULO LONG, NUMSERIE TEXT(50), OBSERVACIONES MEMO, IDTIKET_2 LONG, REFERENCIA_PARTICULAR TEXT(50), FECACTUALIZACION DATETIME, Abonado TEXT(1));
ALTER TABLE Articulos ADD COLUMN DESCRIPCIO TEXT(255);
CREATE TABLE CABECERA_FACTURA_CLI (NUMFACTURA LONG, TIPOIVA DOUBLE, NOMFPAGO TEXT(50), NUMABONO LONG, IMPORTE DOUBLE, OBSERVACIONES MEMO, TIPOFACTURA TEXT(1));
CREATE TABLE IVADEV_FICTICIO_CLI (IdTiket_2 LONG, FECACTUALIZACION DATETIME, Vale TEXT(1));
CREATE TABLE FPAGO (N_ABONO LONG, FPAGO TEXT(50), FECHA DATETIME);
CREATE TABLE devoluciones (fecha DATETIME, local LONG, cinterno LONG, fyhoraentrada DATETIME, nombre TEXT(100), total DOUBLE, iva DOUBLE, saldo DOUBLE);
CREATE TABLE cobros (total DOUBLE, nombre TEXT(100), fecha DATETIME, local LONG, cinterno LONG, tr LONG, pagovale TEXT(100));
CREATE TABLE cobros_sin_vale (total DOUBLE, fecha DATETIME, local LONG);
CREATE TABLE cobros_aplazados (total DOUBLE, emision DATETIME);
CREATE TABLE cobros_deudas (numventa LONG, fecha DATETIME, local LONG, cinterno LONG, nombre TEXT(100), total DOUBLE, saldo DOUBLE);
CREATE TABLE FaTArtHor (FecFra DATETIME, CodFra LONG, ClienteId LONG);
CREATE TABLE FaCrApCe (FecFra DATETIME, CodFra LONG, ClienteId LONG);
CREATE TABLE ClientesVarios (CodCta LONG, CtaVen DOUBLE, TipoIva1 DOUBLE, TipoIva3 DOUBLE, NIF TEXT(20), NombreFiscal TEXT(255), Nombre TEXT(255), Contacto TEXT(255), Cuenta TEXT(50));
-- FichaTecnica: a customer's technical sheet. The colours of the sheet per branch
-- (Delegaciones, joined to the machine's row of Productos), the migration device (Dispositivos),
-- the customer (cliente, the customers of Clientes), the choices of the characteristics combos,
-- the characteristics (codigo numbers them: obtenerCodigo gives MAX(codigo)+1 as the next ID),
-- the moldings (MOLDEADOS, columns in the order the grid reads them; listed and deleted under the
-- name TABLA_MOLDEADOS, a view whose delete deletes in MOLDEADOS), the colour works (Col, the 12
-- values GrabarColor writes in order; deleted by ID_RALLADORc, the row's codigo), the products a
-- colour work is looked up in (Producto, the articles of the product search), the notes
-- (tbl_ObservacionesTrabajos, kept in chunks of 500; TablaObsClientes lists them with the
-- employee's name), the employees of the note's signature (EMPLEADO, the employees of empleados
-- with their caller number and post) and the setting of their colours (COLORES, one row).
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
CREATE VIEW TABLA_MOLDEADOS AS SELECT * FROM MOLDEADOS;
CREATE TRIGGER TABLA_MOLDEADOS_Borrar INSTEAD OF DELETE ON TABLA_MOLDEADOS BEGIN DELETE FROM MOLDEADOS WHERE CODIGO = OLD.CODIGO; END;
CREATE TABLE Col (codigo LONG, FICHAS_TECNICAS LONG, PRODUCTO TEXT(255), CANTIDAD TEXT(50), RAIZ TEXT(255), MEDIO TEXT(255), PUNTAS TEXT(255), TIEMPO_CALOR TEXT(50), TIPO_CALOR TEXT(255), OBSERVACIONES MEMO, CodigoEmpleado LONG, FECHA TEXT(50), ID_RALLADORc LONG AS (codigo));
CREATE VIEW Producto AS SELECT CodArticulo AS Codigo, Descripcion AS TextoVariable FROM Articulos;
ALTER TABLE empleados ADD COLUMN n_llamador LONG;
ALTER TABLE empleados ADD COLUMN tipo_puesto TEXT(50);
ALTER TABLE empleados ADD COLUMN nombre_puesto TEXT(255);
CREATE VIEW EMPLEADO AS SELECT * FROM empleados;
-- COLORES is 009's colores table: 011's settings row (the one with we = True) is added to it.
ALTER TABLE colores ADD COLUMN we BIT;
ALTER TABLE colores ADD COLUMN too BIT;
INSERT INTO colores (id_color, we, too) VALUES (0, True, True);
CREATE TABLE tbl_ObservacionesTrabajos (CodigoCliente LONG, Fecha DATETIME, CodigoEmpleado TEXT(50), observaciones MEMO, Zona LONG, NumeroObservacion LONG);
CREATE VIEW TablaObsClientes AS SELECT CodigoCliente AS idObsCliente, observaciones AS observacionObsCliente, Fecha AS fechaentradaObsCliente, CodigoEmpleado AS idEmpleadoObsCliente, NULL AS nombreEmpresa, (SELECT nombre FROM EMPLEADO WHERE n_llamador = CodigoEmpleado) AS nombreEmpleado FROM tbl_ObservacionesTrabajos;

-- Servicios: the services are 013's table servicios (codigo, nombre) with the columns of the
-- services window (Estado False marks a deleted one; a service added elsewhere is in use), and
-- codigo_servicio and id_servicio, which the window reads, are its code. The window's grid reads
-- them through the view TPV_SER (the first seven letters of the data file's name, then _SER). Also
-- the sections, and the settings rows the window reads (tipoiva NULL: the default decimals).
ALTER TABLE servicios ADD COLUMN Precio DOUBLE;
ALTER TABLE servicios ADD COLUMN Impuesto DOUBLE;
ALTER TABLE servicios ADD COLUMN SegundoImpuesto DOUBLE;
ALTER TABLE servicios ADD COLUMN Margen DOUBLE;
ALTER TABLE servicios ADD COLUMN Duracion LONG;
ALTER TABLE servicios ADD COLUMN Seccion LONG;
ALTER TABLE servicios ADD COLUMN Color TEXT(20);
ALTER TABLE servicios ADD COLUMN Imagen TEXT(255);
ALTER TABLE servicios ADD COLUMN MostrarEnCaja BIT;
ALTER TABLE servicios ADD COLUMN Posicion LONG;
ALTER TABLE servicios ADD COLUMN Estado BIT DEFAULT True;
ALTER TABLE servicios ADD COLUMN codigo_servicio LONG AS (codigo);
ALTER TABLE servicios ADD COLUMN id_servicio LONG AS (codigo);
CREATE TABLE Seccion (Código LONG, Descripción TEXT(255), Nombre_Archivo TEXT(255), Ruta_Archivo TEXT(255), Color TEXT(20));
CREATE VIEW TPV_SER AS SELECT s.codigo AS CodigoCliente, s.nombre AS Nombre, s.Precio, s.codigo AS Código, s.Seccion, c.Descripción AS NombreSeccion, s.Impuesto, s.SegundoImpuesto, s.Margen, s.Duracion, s.Color, s.Imagen, s.MostrarEnCaja, s.Posicion, s.id_servicio FROM servicios AS s LEFT JOIN Seccion AS c ON c.Código = s.Seccion WHERE s.Estado = True ORDER BY s.codigo;
CREATE TABLE configuracion_migracion (tipo_impuesto_oad TEXT(50), nombre_impuesto_oad TEXT(50));
CREATE TABLE configuracion_servicios (biva BIT, bimporteimpuestoseguro BIT, tipoiva LONG);
INSERT INTO configuracion_servicios VALUES (False, False, NULL);
CREATE TABLE migracion_facturar (varios_impuestos BIT, nombre_impuesto_pro TEXT(50));

-- PackServicios: the packs and the services they are made of (PackServicios: Tipo 'Pack',
-- 'Servicio' or 'Subpack'; Estado False = deleted), each pack's services with their share of the
-- commission (DatosPack), the packs as the code proposal reads them (view TPACKSERVICIOS: ID and
-- IDPACKSERVICIO are both the pack's code), and
-- the settings the window reads (no rows: the code's defaults).
CREATE TABLE PackServicios (Id COUNTER PRIMARY KEY, IdServicio LONG, Tipo TEXT(20), Servicio TEXT(255), Estado BIT, Numerosincant LONG, ModificadoLocal TEXT(2), Precio DOUBLE, Impuesto DOUBLE, SegundoImpuesto DOUBLE, Color TEXT(20), Foto TEXT(255), MostrarEnCaja BIT, Posicion LONG, Seccion LONG);
CREATE TABLE DatosPack (Id COUNTER PRIMARY KEY, IdServicio LONG, CodigoServicio LONG, Porcentaje DOUBLE, Manual BIT);
CREATE VIEW TPACKSERVICIOS AS SELECT IdServicio AS IDPACKSERVICIO, Servicio AS DESCRIPCION, Precio AS PRECIO, Impuesto AS IMPUESTO, SegundoImpuesto AS IVA2, Estado AS ACTIVO, IdServicio AS ID FROM PackServicios WHERE Tipo = 'Pack';
CREATE TABLE parametrosaplicacion (id LONG, simbolomenos TEXT(5), cadenanegativos TEXT(20), OPC_MandarPedido_Almacen BIT, Nom_AlmacenPedido TEXT(255));
CREATE TABLE ubicacionempresa (actual BIT, Codigo_PAIS LONG);
CREATE TABLE semaforofactura (campoenlace TEXT(255), NumArticulos LONG);
-- The articles' code and name that 023 shows in its reserved-code message.
ALTER TABLE Articulos ADD COLUMN codigoArti LONG;
ALTER TABLE Articulos ADD COLUMN nombreArti TEXT(255);

-- Caja: the till's sections (TPVSecciones: the first column holds the section's code, which
-- the till adds to its item query; ItemFamilia 0 services, 1 products, 2 packs, 3 families; the
-- tenth column is the tile's border colour), the customer card's columns, the language of the
-- till's second start (parametros), the vouchers whose items a voucher sale expands into (Bono),
-- and the shared-line employee amounts.
CREATE TABLE TPVSecciones (Codigo TEXT(255), Nombre TEXT(255), Imagen TEXT(255), ColorBotones TEXT(50), Categoria TEXT(50), ItemFamilia LONG, Orden LONG, Descripcion TEXT(255), Activa BIT, ColorBorde TEXT(50));
CREATE TABLE parametros (idioma TEXT(50));
ALTER TABLE Clientes ADD COLUMN Ciudad LONG;
ALTER TABLE Clientes ADD COLUMN Barrio TEXT(255);
ALTER TABLE Clientes ADD COLUMN DatosFactElec BIT;
ALTER TABLE Clientes ADD COLUMN PorcDescuento DOUBLE;
CREATE TABLE Bono (CodItem LONG, DescrProducto TEXT(255), Referencia TEXT(50), CodigoBarras TEXT(50), DescrFamilia TEXT(255), PrecioSinIva DOUBLE, Producto DOUBLE, CodFamilia DOUBLE);
CREATE TABLE EmpleadoVentaArticulo (Codigo_Empleado TEXT(50), NumVenta LONG, Codigo_Articulo TEXT(50), Importe DOUBLE);
CREATE TABLE Venta (CODIGO_VENTA COUNTER PRIMARY KEY, Estado TEXT(50), IdSucursal TEXT(50), IDENTIFICADOR_NOMBRE_CLIENTE TEXT(255), OPERADOR_1 TEXT(50), OPERADOR_2 TEXT(50), OPERADOR_3 TEXT(50), ID_ESTADO LONG, ID_TIENDA LONG);

-- ClientesConDeuda: customers with debt. Deudas: a customer's debts (the customer; the series
-- and number the debt is filed under, which for the debts window is the customer's code; what was
-- sold, the date, the amount, what is owed, the seller); pagos: the payments against them (the
-- customer, date, amount, employee, series, payment method and the payment's number, in the order
-- of the window's payment record); T_MotivosDeuda: the reasons of a customer's debt (id_deuda: the
-- customer's code); usuarios: the sellers' identity numbers (cédula). The list's customers are the
-- program's (clientes, the 013 block), the employees those of the 014 block.
CREATE TABLE Deudas (id_cliente LONG, serieFactura TEXT(50), factura LONG, producto TEXT(255), fecha DATETIME, importe DOUBLE, totaldeuda DOUBLE, vendedor LONG);
CREATE TABLE pagos (id_cliente LONG, fecha DATETIME, totalPago DOUBLE, codempleado LONG, serieFactura TEXT(50), forma_pago TEXT(50), num_pago COUNTER PRIMARY KEY);
CREATE TABLE T_MotivosDeuda (id_deuda LONG, producto TEXT(255), motivo TEXT(255), fecha DATETIME, Empleado TEXT(255));
CREATE TABLE usuarios (cod_vendedor LONG, cedula TEXT(50));
-- Bonos: the language the classic menu keeps (Version, one row); the desk's settings (view of
-- the services, EXTRAS row 1), its services (TiposServicios), the vouchers sold (Bonos: Código,
-- customer, type, dates, uses, service), their types (TiposBonos: 'Bono Ventas' or 'Bono
-- Servicio') and uses (BonosUtilizados), and the customers' code as the desk reads it (Código);
-- the sale's settings (_confTPV, bonos_VentaTratamiento, the till's tax setting datosfiscales),
-- payment types (TiposFpagos), employees (GBEMPL) and items (the PACK and SERVICIOS tables that
-- the desk's mode names); the refund's settings, invoices, used sessions, employees, credit-note
-- counter (valores_maestros) and the vouchers it cancels (bono_medio); the deletion's links and
-- incidents. The payment types, tax setting and counter ship empty: their rows are read by hidden
-- column names.
CREATE TABLE Version (Idioma TEXT(50));
INSERT INTO Version (Idioma) VALUES (NULL);
CREATE TABLE Configuraciones (VisualizacionProductos LONG);
INSERT INTO Configuraciones (VisualizacionProductos) VALUES (0);
CREATE TABLE EXTRAS (Codigoextra LONG, contenido TEXT(255), contenido_text TEXT(255));
CREATE TABLE TiposServicios ([Código] LONG PRIMARY KEY, NombreServicio TEXT(255), Foto TEXT(255), Color TEXT(50), [El tipo requiere cita] TEXT(10), Mostrar TEXT(10), [Sección] LONG, [Especial Bonos] TEXT(10), Orden LONG);
CREATE TABLE Bonos ([Código] LONG PRIMARY KEY, Cliente LONG, [Tipo Bono] LONG, [Fecha de compra] DATETIME, [Fecha inicio uso] DATETIME, [Fecha Lím. Uso] DATETIME, Cantidad LONG, Servicio LONG);
CREATE TABLE TiposBonos ([Código] LONG PRIMARY KEY, tipo TEXT(50), Precio DOUBLE, [Nombre Servicio] TEXT(255));
CREATE TABLE BonosUtilizados (Bono LONG);
ALTER TABLE clientes ADD COLUMN [Código] LONG;
CREATE TABLE _confTPV (bonos_impFPago TEXT(255), bonos_numVale LONG, bonos_logoVales TEXT(255), bonos_textoDatosCabeceraVales TEXT(255), bonos_pieVales TEXT(255));
CREATE TABLE bonos_VentaTratamiento (bonos_codCliente TEXT(50));
CREATE TABLE datosfiscales (impincido BIT);
CREATE TABLE TiposFpagos (txt_Formapago TEXT(50), orden LONG, Cod_Color TEXT(50));
CREATE TABLE GBEMPL (EMPEMP LONG, COEMP LONG, CHST0 TEXT(50), ControlPulsera TEXT(255), COLORGB TEXT(50), NOMBRE TEXT(255), ANULADO TEXT(10), Aliasempleado TEXT(50));
CREATE TABLE PACK (codigo LONG PRIMARY KEY, nombre TEXT(255), importe_servicio DOUBLE, Precio DOUBLE);
ALTER TABLE servicios ADD COLUMN importe_servicio DOUBLE;
-- configuracion_migracion is 006's table; 004's columns are added to it.
ALTER TABLE configuracion_migracion ADD COLUMN regularizar_ticket TEXT(50);
ALTER TABLE configuracion_migracion ADD COLUMN instituto_regularizar_ticket TEXT(50);
ALTER TABLE Configuracion ADD COLUMN decimales_presupuesto LONG;
-- facturas is 010's table; 004's column is added to it.
ALTER TABLE facturas ADD COLUMN Id_factura LONG;
CREATE TABLE lin_fac_lineas_facturas (Id_Bono LONG, Id_factura LONG, EmpleadoID LONG, numfac LONG);
CREATE TABLE facturas_rectificativas (Id_factura_rectificada LONG, Id_factura_rectificativa LONG);
CREATE TABLE presupuestos (num_sesion LONG);
ALTER TABLE empleados ADD COLUMN activo BIT;
ALTER TABLE empleados ADD COLUMN logo TEXT(255);
ALTER TABLE empleados ADD COLUMN NIF TEXT(50);
ALTER TABLE empleados ADD COLUMN EmpleadoID LONG;
ALTER TABLE empleados ADD COLUMN Abreviatura TEXT(50);
ALTER TABLE empleados ADD COLUMN pin TEXT(50);
CREATE TABLE valores_maestros (ultnumabono LONG);
CREATE TABLE bono_medio (id_bono_medio LONG PRIMARY KEY, estado TEXT(10));
CREATE TABLE bonos_conexiones (nincidencia LONG);
CREATE TABLE BI_articulos_incidentes (nincidencia LONG);
CREATE TABLE BI_reparaciones (nincidencia LONG);

-- Caja, 2 of 2 (payment, refunds, till options, the till's dialogs): the payment methods
-- (TBL_FORMAS_PAGO: cash, code 1, pays cash and card together; card, code 3); the shop's details
-- for the e-mailed ticket (p_externos_tienda); the open sale's header and the closed invoice and
-- boleta headers that the payment writes from it, the payments of a mixed payment and the sales
-- left in debt (Facturas_*, Boletas_Cabecera, VentasEndeudadas); the closed sales and the open
-- sale each was closed from (ventatempcerrada), the hours of the till's working day that date a
-- closed sale (instalacion, by the till's user), the counters of debt payments (004's
-- valores_maestros: no row, as its counter column is hidden); the open sales' lines (their keys) and the log and
-- tickets that cancelling one reads (d_venta_provisional, fac); the vouchers a sale hands out and
-- a later one takes (Vales: the voucher's code is the invoice that gave it), the gift cards
-- (TarjetasRegalo, keyed the same way), their movements and the order of an invoice (CABPEDIDO),
-- the invoices of the refunds (FacturasVenta); the default boleta customer (clientes_especifico);
-- the shift notes (Observaciones); the till's settings (CajaConfig, Caja, Configuracion); the
-- account movements and their lines that a refund takes back (movimientosEnCuenta,
-- detallesEnCuenta, ventas_detalle, Ventas_detalle_abono); the terminal of an open sale's ticket
-- (Ticket); the closed sales and budgets with their dates (Cobradas,
-- Presupuesto, facvenci); the sale headers (Cabecera_Venta); the final notes of vouchers and gift
-- cards (ObservacionesFinales; the till's opening cash and expenses are the 013 block's caja_inicial
-- and gastos); the customers' columns that the payment's customer, deposit and e-mail read.
CREATE TABLE TBL_FORMAS_PAGO (COD_FPAGO TEXT(10), NOMBRE_LARGO TEXT(100), NOMBRE_CORTO TEXT(50), COD_BANCO TEXT(50), ACEPTA_TC TEXT(50), COD_COM_BANCO TEXT(50), COD_ITAU TEXT(50), COLOR TEXT(50));
INSERT INTO TBL_FORMAS_PAGO (COD_FPAGO, NOMBRE_LARGO, NOMBRE_CORTO, COD_BANCO, ACEPTA_TC, COD_COM_BANCO, COD_ITAU) VALUES ('1', 'EFECTIVO', 'EFECTIVO', '', 'N', '0', '0');
INSERT INTO TBL_FORMAS_PAGO (COD_FPAGO, NOMBRE_LARGO, NOMBRE_CORTO, COD_BANCO, ACEPTA_TC, COD_COM_BANCO, COD_ITAU) VALUES ('3', 'TARJETA', 'TARJETA', '', 'S', '1', '1');
CREATE TABLE p_externos_tienda (nom_empresa_emisor TEXT(255), email_envio_cuentas TEXT(255));
CREATE TABLE Facturas_Cabecera_Temp (IdVentaFactura LONG, Num_Factura LONG, Cod_Emp LONG, codCliente LONG, Fecha_Inicio DATETIME, DSCTO_VG DOUBLE, Total DOUBLE, DNI TEXT(50), Telefono TEXT(50), CantidadEntregada DOUBLE, CantidadDevuelta DOUBLE, Nombre TEXT(255), Telefono_Fijo TEXT(50), ValeDescuento DOUBLE, IdCliente LONG, FECHA_ENTREGADO TEXT(50), FECHA_DEVUELTO TEXT(50), usuario TEXT(50), VentaEndeudada TEXT(1), Id_CentroCoste TEXT(50), Caja_Despues_Medianoche TEXT(1), FechaPago TEXT(50), Direccion TEXT(255), Cliente_Varios TEXT(50), Tarjeta_Regalo TEXT(50), Provincia TEXT(100), PagoTarjeta DOUBLE, Centro_Coste LONG);
CREATE TABLE Facturas_Cabecera (Num_Factura LONG, Id_Venta_Factura LONG, esBoleta LONG, estado_envio LONG, Fecha_Inicio DATETIME, Forma_Pago_Id LONG, DNI TEXT(50), Telefono TEXT(50), CantidadEntregada DOUBLE, CantidadDevuelta DOUBLE, Nombre TEXT(255), Telefono_Fijo TEXT(50), Total DOUBLE, ValeDescuento DOUBLE, Hora TEXT(20), IdCliente LONG, FORMA_PAGO TEXT(50), FECHA_ENTREGADO TEXT(50), FECHA_DEVUELTO TEXT(50), Pago_Vale_Descuento DOUBLE, Pago_Tarjeta_Regalo DOUBLE, usu_cierre TEXT(50), Cierre TEXT(1), Fecha_Cierre DATETIME, Id_CentroCoste TEXT(50), Caja_Despues_Medianoche TEXT(1), FechaPago TEXT(50), Direccion TEXT(255), Pagado TEXT(5), Cliente_Varios TEXT(50), Tarjeta_Regalo TEXT(50), Provincia TEXT(100), PagoTarjeta DOUBLE, Anulada TEXT(1), Enviada TEXT(1), Observaciones MEMO, Concepto TEXT(50));
CREATE TABLE Boletas_Cabecera (Num_Factura LONG, Id_Venta_Factura LONG, esBoleta LONG, estado_envio LONG, Fecha_Inicio DATETIME, Forma_Pago_Id LONG, DNI TEXT(50), Telefono TEXT(50), CantidadEntregada DOUBLE, CantidadDevuelta DOUBLE, Nombre TEXT(255), Telefono_Fijo TEXT(50), Total DOUBLE, ValeDescuento DOUBLE, Hora TEXT(20), IdCliente LONG, FORMA_PAGO TEXT(50), FECHA_ENTREGADO TEXT(50), FECHA_DEVUELTO TEXT(50), Pago_Vale_Descuento DOUBLE, Pago_Tarjeta_Regalo DOUBLE, usu_cierre TEXT(50), Cierre TEXT(1), Fecha_Cierre DATETIME, Id_CentroCoste TEXT(50), Caja_Despues_Medianoche TEXT(1), FechaPago TEXT(50), Direccion TEXT(255), Pagado TEXT(5), Cliente_Varios TEXT(50), Tarjeta_Regalo TEXT(50), Provincia TEXT(100), PagoTarjeta DOUBLE, Anulada TEXT(1), Enviada TEXT(1), Observaciones MEMO, Concepto TEXT(50));
CREATE TABLE Facturas_Pagos (FORMA_PAGO TEXT(50), Num_Factura LONG, Importe DOUBLE);
CREATE TABLE VentasEndeudadas (IdCliente LONG, Identificador TEXT(50), Fecha_Cierre DATETIME);
CREATE TABLE ventatempcerrada (NumVentaTemporal LONG, NumVentaAnterior LONG, fechahistorica DATETIME, FormaPago LONG);
CREATE TABLE instalacion (fecha TEXT(255), fini_maniana DATETIME, ffinman DATETIME);
ALTER TABLE valores_maestros ADD COLUMN ultnumbono LONG;
ALTER TABLE valores_maestros ADD COLUMN ultnumcuenta LONG;
CREATE TABLE Facturas_Detalle_Temp (IdVentaFactura LONG, codigo LONG, Id_Item TEXT(50), Codigo_Empleado LONG, Linea LONG);
CREATE TABLE Facturas_Detalle_Comp_Temp (IdVentaFactura LONG, codigo LONG, Tipo_Item TEXT(50), Codigo_Empleado LONG);
CREATE TABLE d_venta_provisional (num_factura LONG, codigo LONG, cant DOUBLE, unidades DOUBLE, rate DOUBLE, articulo TEXT(255), dto DOUBLE, pvpsindto DOUBLE, pvpconiva DOUBLE, Revisado LONG, PagoConTar LONG, Factura LONG, InfMov TEXT(255), NumCliente LONG, Sessid TEXT(50), cod_especie LONG, hora TEXT(20), tipo_item TEXT(10), fecha DATETIME, Linea LONG, codEmp LONG, Host_Name TEXT(255));
CREATE TABLE fac (num LONG, Serie TEXT(10), FechaVenta DATETIME, Nombre TEXT(255), Apellidos TEXT(255), Nif TEXT(50), Direccion TEXT(255), cp TEXT(20), CodClinica LONG, codAygo LONG, CodCliente LONG, CodVeterinario LONG, Telefono TEXT(50), Observaciones TEXT(255), TipoIva_Super DOUBLE, TipoIva_General DOUBLE, TipoIva_Reducido1 DOUBLE, TipoIva_Reducido2 DOUBLE, Total DOUBLE, TotalBase DOUBLE, TotalIva_Super DOUBLE, TotalIva_General DOUBLE, TotalIva_Reducido1 DOUBLE, TotalIva_Reducido2 DOUBLE, FechaTicket DATETIME, HoraTicket TEXT(20), Identificador LONG, Eliminado BIT, fechaEliminado TEXT(20), Error BIT);
CREATE TABLE TarjetasRegalo (NumFactura LONG, IMPORTE_BASE DOUBLE, saldo DOUBLE, hasta DATETIME, NumFacturaAplicado LONG, USADO BIT);
CREATE TABLE Tarjetas_regalo_movim_historico (tarjetaRegalo LONG, fecha_hora_consumo DATETIME, importe_disponible_anterior DOUBLE, importe DOUBLE, importe_disponible_actu DOUBLE, fecha_actu_caja DATETIME, hora_actu_caja TEXT(20), num_factura LONG, observaciones TEXT(255));
CREATE TABLE CABPEDIDO (ccab_ped_num_ped_loc LONG, CCAB_PED_COD_CLI TEXT(50));
CREATE TABLE Vales (NumFactura LONG, IMPORTE_BASE DOUBLE, nDESCUENTO DOUBLE, desde DATETIME, hasta DATETIME, min_prox_compra DOUBLE, USADO BIT, NumFacturaAplicado LONG);
CREATE TABLE FacturasVenta (NumFactura LONG, ENTREGASACTUAL DOUBLE, Dinero_dev DOUBLE, Codigo_Cliente LONG, Telefono TEXT(50), Dinero_Fin DOUBLE, ACUENTA DOUBLE, nDESCUENTO DOUBLE, TOTAL DOUBLE, HoraEntrada DATETIME, VALOR_FABRICA DOUBLE, NumAlbaran LONG, PagoParcial LONG, PuntosGenerados DOUBLE, Baja LONG, ValorRecompensa DOUBLE, VALOR_VENTA DOUBLE, DinDepositoConsumido DOUBLE);
CREATE TABLE clientes_especifico (num_cliente LONG, cod_boleta_defecto LONG);
CREATE TABLE Observaciones (Fecha TEXT(20), Hora TEXT(20), IdTrabajador LONG, Observaciones MEMO, Empleado TEXT(50), Almacen TEXT(50));
CREATE TABLE CajaConfig (CodEmp LONG, OrdenItems TEXT(50), MBNombreCompletos TEXT(1));
CREATE TABLE Caja (Activado TEXT(5));
INSERT INTO Caja (Activado) VALUES ('False');
ALTER TABLE Configuracion ADD COLUMN ColorTrabajadores TEXT(5);
ALTER TABLE Configuracion ADD COLUMN CadTarjetaRegalo LONG;
CREATE TABLE movimientosEnCuenta (ID LONG, CLIENTE LONG, DESCRIPCION TEXT(255), ID_VENTAS LONG, FECHA DATETIME, ID_mascota LONG, HORA TEXT(20), DOCUMENTO TEXT(50), TIPO_MOVIMIENTO LONG, MONTO DOUBLE);
CREATE TABLE detallesEnCuenta (ID LONG, ID_MAESTRO LONG, CLIENTE LONG, LETRA TEXT(1));
CREATE TABLE ventas_detalle (id_vendedor LONG, id_producto LONG, fecha_validez TEXT(50), cantidad DOUBLE, precio DOUBLE);
CREATE TABLE Ventas_detalle_abono (nro_venta LONG, id_producto LONG, descripcion TEXT(255), id_rubro LONG, id_proveedor LONG, precio DOUBLE, fecha_validez TEXT(50), ventatel_cod TEXT(50), cantidad DOUBLE, ventatel_fecha TEXT(50), estado TEXT(50), reintegro LONG, motivo_reintegro TEXT(255), tipo TEXT(10), importe DOUBLE, descuento DOUBLE, id_vendedor LONG, FechaHora TEXT(50), abono LONG, sincronizado LONG, anulado LONG, origen TEXT(20));
CREATE TABLE Ticket (codigo_venta LONG, TPV_Terminal TEXT(50));
CREATE TABLE Cobradas (numero TEXT(20), importe TEXT(20), cod_emple TEXT(20), fpago TEXT(50), SEriefac TEXT(20), codcliente TEXT(20), nomCliente TEXT(255));
CREATE TABLE Presupuesto (numero TEXT(20), importe TEXT(20), cod_emple TEXT(20), fpago TEXT(50), SEriefac TEXT(20), codcliente TEXT(20), nomCliente TEXT(255));
CREATE TABLE facvenci (NFACTURA TEXT(20), Fecha DATETIME, Fecha_Entr DATETIME, Vencida BIT);
CREATE TABLE Cabecera_Venta (Num_Venta LONG, Fecha TEXT(20), cod_cliente LONG, Empleado TEXT(255), Hora TEXT(20), cod_empleado TEXT(50), ImpuestoIncluido TEXT(5), Almacen TEXT(50), Referencia TEXT(50), Origen TEXT(10), Destino TEXT(10), Observaciones TEXT(255), Serie TEXT(20), Estado TEXT(20));
CREATE TABLE ObservacionesFinales (Vales BIT, Texto MEMO);
ALTER TABLE Clientes ADD COLUMN prikod LONG;
ALTER TABLE Clientes ADD COLUMN nOMAPEL1 TEXT(255);
ALTER TABLE Clientes ADD COLUMN nOMAPEL2 TEXT(255);
ALTER TABLE Clientes ADD COLUMN codigo_provincia TEXT(50);
ALTER TABLE Clientes ADD COLUMN HOjaAbierta BIT;
ALTER TABLE Clientes ADD COLUMN importe_total DOUBLE;
ALTER TABLE Clientes ADD COLUMN numero_visita DOUBLE;
ALTER TABLE Clientes ADD COLUMN DINERO_DEPOSITO DOUBLE;
ALTER TABLE Clientes ADD COLUMN FECHA_ULTIMA_COMPRA DATETIME;
ALTER TABLE Clientes ADD COLUMN CODIGO_SUCURSAL TEXT(50);
ALTER TABLE Clientes ADD COLUMN Email TEXT(255);
