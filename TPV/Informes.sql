-- The reports file Informes.accdb beside the program, made by the start when it is missing.

-- 014_BaseRestaurarCopiaSeguridad: the first row gives the disk (list2) and processor (list1)
-- values; with no row both stay empty.
CREATE TABLE listadostemporal (list1 TEXT(255), list2 TEXT(255));

-- 013_ListadosEstadisticasStockAgendaB: the report table that each listing empties, fills and
-- shows (texts, a memo, dates, numbers; the occupancy listing puts the hours 7 to 23 in texto1 to
-- texto17), and the cash lines of the daily close.
CREATE TABLE informes (texto1 TEXT(255), texto2 TEXT(255), texto3 TEXT(255), texto4 TEXT(255), texto5 TEXT(255), texto6 TEXT(255), texto7 TEXT(255), texto8 TEXT(255), texto9 TEXT(255), texto10 TEXT(255), texto11 TEXT(255), texto12 TEXT(255), texto13 TEXT(255), texto14 TEXT(255), texto15 TEXT(255), texto16 TEXT(255), texto17 TEXT(255), texto18 TEXT(255), texto19 TEXT(255), texto20 TEXT(255), texto21 TEXT(255), texto22 TEXT(255), texto23 TEXT(255), texto24 TEXT(255), texto25 TEXT(255), texto26 TEXT(255), texto27 TEXT(255), texto28 TEXT(255), texto29 TEXT(255), texto30 TEXT(255), texto31 TEXT(255), texto32 TEXT(255), texto33 TEXT(255), texto34 TEXT(255), texto35 TEXT(255), memo1 MEMO, fecha1 DATETIME, fecha2 DATETIME, fecha3 DATETIME, numerico1 DOUBLE, numerico2 DOUBLE, numerico3 DOUBLE, numerico4 DOUBLE, numerico5 DOUBLE, numerico6 DOUBLE, numerico7 DOUBLE, numerico8 DOUBLE, numerico9 DOUBLE, numerico10 DOUBLE, numerico11 DOUBLE, numerico12 DOUBLE, numerico13 DOUBLE, numerico14 DOUBLE, numerico15 DOUBLE, numerico16 DOUBLE, numerico17 DOUBLE, numerico18 DOUBLE, numerico19 DOUBLE, numerico20 DOUBLE, numerico21 DOUBLE, numerico22 DOUBLE);
CREATE TABLE subinformes (numerico1 DOUBLE, texto1 TEXT(255));

-- 015_Graficos: the bars of a sales chart (amount, employee code or day or month, series) and its
-- headings (company, dates, title).
CREATE TABLE tmpTacVentas (CantInt DOUBLE, Cant TEXT(255), Cod TEXT(255));
CREATE TABLE tmpConfiguracionIngresos (Nombre TEXT(255), Valor TEXT(255), Nombre2 TEXT(255), Valor2 TEXT(255), Nombre3 TEXT(255), Valor3 TEXT(255));
