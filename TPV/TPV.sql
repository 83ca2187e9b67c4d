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
INSERT INTO Impresoras (Documento, Impresora, NumCaracteres, SecuenciaCorte, ModoImpresion) VALUES ('FACTURA', '', 80, '', 0);
CREATE TABLE Configuracion (Id_Tienda LONG, Dispositivo TEXT(255), PosImpresora TEXT(255), CajetinPaginas TEXT(255));
INSERT INTO Configuracion (Id_Tienda, Dispositivo, PosImpresora) VALUES (1, '', '');
CREATE TABLE ticket_datos (descripcion TEXT(255), devolucioneshor TEXT(255), denominacion TEXT(255), direccion TEXT(255), identificador TEXT(50), fveserie TEXT(50));
CREATE TABLE SERIES_VENTAS (SERIE_VENTAS TEXT(50), NUMERO_VENTAS LONG, FRACCION TEXT(50), REFERENCIA TEXT(50), CANTIDAD DOUBLE, DESCRIPCION TEXT(255), VALOR DOUBLE, SUBTOTAL DOUBLE, IVA_VENTAS DOUBLE, CAL_IVA DOUBLE, TOTAL_VENTAS DOUBLE);
CREATE TABLE tDiseñoTicket (Linea LONG, Etiqueta TEXT(50), Texto TEXT(255));
CREATE TABLE ConfiguracionUsuario (TickRegalo BIT, TickTicket BIT, TickFactura BIT, TickFacturaA5 BIT, TickAbono BIT, TickAbonoA4 BIT, TickConsumoBonos BIT, TickConsumoBonosConsul MEMO, VerDll BIT);
INSERT INTO ConfiguracionUsuario (TickRegalo, TickTicket, TickFactura, TickFacturaA5, TickAbono, TickAbonoA4, TickConsumoBonos, VerDll) VALUES (True, True, True, False, True, False, False, False);

-- 006_Caja: the till's sections (TPVSecciones: the first column holds the section's code, which
-- the till adds to its item query; ItemFamilia 0 services, 1 products, 2 packs, 3 families; the
-- tenth column is the tile's border colour), the customer card's columns, the language of the
-- till's second start (parametros), the vouchers whose items a voucher sale expands into (Bono),
-- and the shared-line employee amounts.
CREATE TABLE TPVSecciones (Codigo TEXT(255), Nombre TEXT(255), Imagen TEXT(255), ColorBotones TEXT(50), Categoria TEXT(50), ItemFamilia LONG, Orden LONG, Descripcion TEXT(255), Activa BIT, ColorBorde TEXT(50));
CREATE TABLE parametros (idioma TEXT(50));
ALTER TABLE Clientes ADD COLUMN Apellidos TEXT(255);
ALTER TABLE Clientes ADD COLUMN Ciudad LONG;
ALTER TABLE Clientes ADD COLUMN Barrio TEXT(255);
ALTER TABLE Clientes ADD COLUMN DatosFactElec BIT;
ALTER TABLE Clientes ADD COLUMN Bonificaciones DOUBLE;
ALTER TABLE Clientes ADD COLUMN PorcDescuento DOUBLE;
CREATE TABLE Bono (CodItem LONG, DescrProducto TEXT(255), Referencia TEXT(50), CodigoBarras TEXT(50), DescrFamilia TEXT(255), PrecioSinIva DOUBLE, Producto DOUBLE, CodFamilia DOUBLE);
CREATE TABLE EmpleadoVentaArticulo (Codigo_Empleado TEXT(50), NumVenta LONG, Codigo_Articulo TEXT(50), Importe DOUBLE);
CREATE TABLE Venta (CODIGO_VENTA COUNTER PRIMARY KEY, Estado TEXT(50), IdSucursal TEXT(50), IDENTIFICADOR_NOMBRE_CLIENTE TEXT(255), OPERADOR_1 TEXT(50), OPERADOR_2 TEXT(50), OPERADOR_3 TEXT(50), ID_ESTADO LONG, ID_TIENDA LONG);

-- 006_Caja, 2 of 2 (payment, refunds, till options, the till's dialogs): the payment methods
-- (TBL_FORMAS_PAGO: cash, code 1, pays cash and card together; card, code 3); the shop's details
-- for the e-mailed ticket (p_externos_tienda); the open sale's header and the closed invoice and
-- boleta headers that the payment writes from it, the payments of a mixed payment and the sales
-- left in debt (Facturas_*, Boletas_Cabecera, VentasEndeudadas); the closed sales and the open
-- sale each was closed from (ventatempcerrada); the open sales' lines (their keys) and the log and
-- tickets that cancelling one reads (d_venta_provisional, fac); the vouchers a sale hands out and a later one takes (Vales: the voucher's
-- code is the invoice that gave it), the gift cards (TarjetasRegalo, keyed the same way), their
-- movements and the order of an invoice (CABPEDIDO), the invoices of the refunds (FacturasVenta); the default boleta customer
-- (clientes_especifico); the shift notes (Observaciones); the till's settings (CajaConfig, Caja,
-- Configuracion); the account movements and their lines that a refund takes back
-- (movimientosEnCuenta, detallesEnCuenta, ventas_detalle, Ventas_detalle_abono); the terminal
-- of an open sale's ticket (Ticket); the closed sales and budgets with their dates (Cobradas,
-- Presupuesto, facvenci); the sale headers (Cabecera_Venta); the final notes of vouchers and gift
-- cards, the opening cash and the expenses of the till (ObservacionesFinales, CajaInicial, Gastos);
-- the customers' columns that the payment's customer, deposit and e-mail read.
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
CREATE TABLE CajaInicial (Fecha DATETIME, Importe DOUBLE, Empleado TEXT(255));
CREATE TABLE Gastos (Fecha DATETIME, Concepto TEXT(255), Importe DOUBLE, Empleado TEXT(255));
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
