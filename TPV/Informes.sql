-- The reports file Informes.accdb beside the program, made by the start when it is missing.

-- BaseRestaurarCopiaSeguridad: the first row gives the disk (list2) and processor (list1)
-- values; with no row both stay empty.
CREATE TABLE listadostemporal (list1 TEXT(255), list2 TEXT(255));

-- Listados_Estadisticas_Stock_Agenda_Bonos: the report table that each listing empties, fills and
-- shows (texts, a memo, dates, numbers; the occupancy listing puts the hours 7 to 23 in texto1 to
-- texto17), and the cash lines of the daily close.
CREATE TABLE informes (texto1 TEXT(255), texto2 TEXT(255), texto3 TEXT(255), texto4 TEXT(255), texto5 TEXT(255), texto6 TEXT(255), texto7 TEXT(255), texto8 TEXT(255), texto9 TEXT(255), texto10 TEXT(255), texto11 TEXT(255), texto12 TEXT(255), texto13 TEXT(255), texto14 TEXT(255), texto15 TEXT(255), texto16 TEXT(255), texto17 TEXT(255), texto18 TEXT(255), texto19 TEXT(255), texto20 TEXT(255), texto21 TEXT(255), texto22 TEXT(255), texto23 TEXT(255), texto24 TEXT(255), texto25 TEXT(255), texto26 TEXT(255), texto27 TEXT(255), texto28 TEXT(255), texto29 TEXT(255), texto30 TEXT(255), texto31 TEXT(255), texto32 TEXT(255), texto33 TEXT(255), texto34 TEXT(255), texto35 TEXT(255), memo1 MEMO, fecha1 DATETIME, fecha2 DATETIME, fecha3 DATETIME, numerico1 DOUBLE, numerico2 DOUBLE, numerico3 DOUBLE, numerico4 DOUBLE, numerico5 DOUBLE, numerico6 DOUBLE, numerico7 DOUBLE, numerico8 DOUBLE, numerico9 DOUBLE, numerico10 DOUBLE, numerico11 DOUBLE, numerico12 DOUBLE, numerico13 DOUBLE, numerico14 DOUBLE, numerico15 DOUBLE, numerico16 DOUBLE, numerico17 DOUBLE, numerico18 DOUBLE, numerico19 DOUBLE, numerico20 DOUBLE, numerico21 DOUBLE, numerico22 DOUBLE);
CREATE TABLE subinformes (numerico1 DOUBLE, texto1 TEXT(255));

-- Graficos: the bars of a sales chart (amount, employee code or day or month, series) and its
-- headings (company, dates, title).
CREATE TABLE tmpTacVentas (CantInt DOUBLE, Cant TEXT(255), Cod TEXT(255));
CREATE TABLE tmpConfiguracionIngresos (Nombre TEXT(255), Valor TEXT(255), Nombre2 TEXT(255), Valor2 TEXT(255), Nombre3 TEXT(255), Valor3 TEXT(255));

-- 010 ConteoCierreCaja (its file is Datos\Informes.mdb, made from this schema too): the company
-- code (disk and processor parts) that the cash count works with.
CREATE TABLE Default_SelEsc_Disc_Procesador (DEF_SELESC_DISCO TEXT(50), DEF_SELESC_PROCESADOR TEXT(50));
INSERT INTO Default_SelEsc_Disc_Procesador (DEF_SELESC_DISCO, DEF_SELESC_PROCESADOR) VALUES ('1', '');

-- 022 Listados_Caja_Ventas_Tpv: the receipt-format cash listing (its lines, with the title, totals,
-- shift data and labels on every line, and the tax detail); the voucher, gift card and credit
-- note listing; the accounting summary and its header.
CREATE TABLE Listado_Caja (Tipolinea LONG, Cantidad LONG, Ticket TEXT(50), Importe DOUBLE, Titulo TEXT(255), Propinas DOUBLE, TotalConfacturas DOUBLE, TotalVentas DOUBLE, Observaciones MEMO, FondoInicial DOUBLE, HoraApertura TEXT(20), Turnos LONG, Horacierre TEXT(20), TextoDesde TEXT(255), TextoHasta TEXT(255), TextoFondo TEXT(255), TextoApertura TEXT(255), TextoCierre TEXT(255), TextoVentas TEXT(255), TextoConfacturas TEXT(255), TextoPropinas TEXT(255), TextoRetiradas TEXT(255), TextoDevoluciones TEXT(255), TextoEntregas TEXT(255), TextoObservaciones TEXT(255));
CREATE TABLE Detalle_Caja (Ticket TEXT(50), Linea LONG, Descripcion TEXT(255), Importe DOUBLE);
CREATE TABLE Listad_EmisionValesDesc (IdFicTemporada TEXT(50), FecCac TEXT(50), NomApeTrab TEXT(255), NumTarj TEXT(50), CantVale TEXT(50), ValeCobrado TEXT(50), VendRea TEXT(50), VendPar TEXT(50), ValEmi TEXT(50), ValCanj TEXT(50), ValRest TEXT(50), ValImpDet TEXT(50), ValEnvDevol TEXT(50), ValFalDevol TEXT(50), Motivo MEMO, OrigenDestino TEXT(255), NUMSERIE TEXT(50), NUMFACTURA TEXT(50), NOMFPAGO TEXT(50), IMPORTE TEXT(255), CODARTICULO TEXT(50), IMPORTELIQUIDO TEXT(255), IMPORTERECAMBIO TEXT(50), CajaLinea TEXT(50), ImporteEnt TEXT(50), TArticulo TEXT(50));
CREATE TABLE Informe (RestCom TEXT(10), CodFra TEXT(50), Nombre TEXT(255), NIF TEXT(20), Fecha TEXT(10), DesCtaVen TEXT(50), CtaClien TEXT(50), Nombre_Cli TEXT(255), Contacto TEXT(255), Cuenta TEXT(50), ImpEfec DOUBLE, Tipo_Impuesto DOUBLE, TipoIva3 DOUBLE, BrutoConDto DOUBLE);
CREATE TABLE Empresas (nombre TEXT(255), contador TEXT(255), fiscal MEMO);
