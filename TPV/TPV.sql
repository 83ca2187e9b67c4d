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
CREATE TABLE empleados (codigo LONG, nombre TEXT(255), apellidos TEXT(255), imagen TEXT(255), color LONG, codigocliente LONG, clave TEXT(255), baja BIT);
CREATE TABLE opciones (idioma TEXT(50));

-- 028_Servicios: the services (Servicio; Estado False = deleted), shown to the code through the
-- views Servicios and TPV_SER (the first seven letters of the data file's name, then _SER), the
-- sections, and the settings rows the window reads (tipoiva NULL: the default decimals).
CREATE TABLE Servicio (Id COUNTER PRIMARY KEY, Código LONG, Nombre TEXT(255), Precio DOUBLE, Impuesto DOUBLE, SegundoImpuesto DOUBLE, Margen DOUBLE, Duracion LONG, Seccion LONG, Color TEXT(20), Imagen TEXT(255), MostrarEnCaja BIT, Posicion LONG, Estado BIT);
CREATE TABLE Seccion (Código LONG, Descripción TEXT(255), Nombre_Archivo TEXT(255), Ruta_Archivo TEXT(255), Color TEXT(20));
CREATE VIEW Servicios AS SELECT Id AS id_servicio, Código AS codigo_servicio, Código AS Codigo, Nombre FROM Servicio;
CREATE VIEW TPV_SER AS SELECT s.Código AS CodigoCliente, s.Nombre, s.Precio, s.Código, s.Seccion, c.Descripción AS NombreSeccion, s.Impuesto, s.SegundoImpuesto, s.Margen, s.Duracion, s.Color, s.Imagen, s.MostrarEnCaja, s.Posicion, s.Id AS id_servicio FROM Servicio AS s LEFT JOIN Seccion AS c ON c.Código = s.Seccion WHERE s.Estado = True ORDER BY s.Código;
CREATE TABLE configuracion_migracion (tipo_impuesto_oad TEXT(50), nombre_impuesto_oad TEXT(50));
CREATE TABLE configuracion_servicios (biva BIT, bimporteimpuestoseguro BIT, tipoiva LONG);
INSERT INTO configuracion_servicios VALUES (False, False, NULL);
CREATE TABLE migracion_facturar (varios_impuestos BIT, nombre_impuesto_pro TEXT(50));

-- 023_PackServicios: the packs and the services they are made of (PackServicios: Tipo 'Pack',
-- 'Servicio' or 'Subpack'; Estado False = deleted), each pack's services with their share of the
-- commission (DatosPack), the packs as the code proposal reads them (view TPACKSERVICIOS), and
-- the settings the window reads (no rows: the code's defaults).
CREATE TABLE PackServicios (Id COUNTER PRIMARY KEY, IdServicio LONG, Tipo TEXT(20), Servicio TEXT(255), Estado BIT, Numerosincant LONG, ModificadoLocal TEXT(2), Precio DOUBLE, Impuesto DOUBLE, SegundoImpuesto DOUBLE, Color TEXT(20), Foto TEXT(255), MostrarEnCaja BIT, Posicion LONG, Seccion LONG);
CREATE TABLE DatosPack (Id COUNTER PRIMARY KEY, IdServicio LONG, CodigoServicio LONG, Porcentaje DOUBLE, Manual BIT);
CREATE VIEW TPACKSERVICIOS AS SELECT IdServicio AS IDPACKSERVICIO, Servicio AS DESCRIPCION, Precio AS PRECIO, Impuesto AS IMPUESTO, SegundoImpuesto AS IVA2, Estado AS ACTIVO, Id AS ID FROM PackServicios WHERE Tipo = 'Pack';
CREATE TABLE parametrosaplicacion (id LONG, simbolomenos TEXT(5), cadenanegativos TEXT(20), OPC_MandarPedido_Almacen BIT, Nom_AlmacenPedido TEXT(255));
CREATE TABLE ubicacionempresa (actual BIT, Codigo_PAIS LONG);
CREATE TABLE semaforofactura (campoenlace TEXT(255), NumArticulos LONG);
