''' <summary>
''' The names and values the services window uses bare: its queries and their columns (the
''' services are kept in the table servicios, shown through the view
''' &lt;first seven letters of the data file's name&gt;_SER), the section columns, the help file
''' names and the look of the section buttons.
''' </summary>
Public Module Definiciones
    Public Const TRUE_G As Boolean = True
    Public Const FALSE_G As Boolean = False

    ' Migration settings: the kind and name of the services' additional tax.
    Public Const T_MIGRACION As String = "SELECT * FROM configuracion_migracion"
    Public Const C_MIGRACION_TIPO_IMP_OAD As String = "tipo_impuesto_oad"
    Public Const C_MIGRACION_NOMBRE_OAD As String = "nombre_impuesto_oad"

    ' Service settings: tax included, fixed tax amount, decimals of the tax and price boxes.
    Public Const T_SERVICIO As String = "SELECT * FROM configuracion_servicios"
    Public Const C_SERVICIO_BIVA As String = "biva"
    Public Const C_SERVICIO_BIMPORTEIMPUESTOSEGURO As String = "bimporteimpuestoseguro"
    Public Const C_SERVICIO_TIPOIVA As String = "tipoiva"
    Public Const IVA_POR_DEFECTO As Integer = 2

    ' Invoicing settings: several taxes, and the name of the tax.
    Public Const T_migracion_facturar As String = "SELECT * FROM migracion_facturar"
    Public Const C_MIGRACION_FACTURAR_VARIOS_IMPUESTOS As String = "varios_impuestos"
    Public Const C_MIGRACION_FACTURAR_NOMBRE_IMPUESTO_PRO As String = "nombre_impuesto_pro"

    ' The services grid: its query, table and the cell made current.
    Public Const C_SERVICIO_CODIGOCLIENTE As String = "CodigoCliente"
    Public Const C_SERVICIO_CODIGOSERVICIO As String = "Código"
    ' The lowest code: the first row of the view, which is ordered by code (none when it is empty).
    Public Const SELECT_MIN As String = "SELECT TOP 1 "
    Public Const SELECT_ALL As String = "SELECT *"
    Public Const FROM As String = " FROM "
    Public Const ORDER_BY As String = " ORDER BY "
    Public Const NOMBRE_GRID_SERVICIO As String = "Servicios"
    Public Const CODIGO_SER_N As Integer = 1
    Public Const BD_Col_Orden As Integer = 1
    Public Const Str_Campos_Modificados_Servicios As String = "codigo = "

    ' The columns of the catalogue tables (sections, services).
    Public Const NombreCampoCodigo As String = "Código"
    Public Const NombreCampoDescripcion As String = "Descripción"
    Public Const NombreCampoColor As String = "Color"
    Public Const sys_NombreCampoNombre_Archivo As String = "Nombre_Archivo"
    Public Const sys_NombreCampoRuta_Archivo As String = "Ruta_Archivo"

    ' Help: the help file of the window, under the program's help folder.
    Public Const HK_Def As String = "servicios"
    Public Const HK_PRESUPUESTO As String = "presupuestos"
    Public Const HK_RESERVA As String = "reservas"
    Public Const SUBRUTA_HK As String = "\ayudas\"
    Public Const FORMULARIO_PRESUPUESTO_N As String = "PRESUPUESTOS"
    Public Const FORMULARIO_RESERVA As String = "Reservas"

    ' The section buttons.
    Public Const VisibleLbl As Boolean = False
    Public Const InStrColorBoton As Integer = 255
    Public Const TamañoFuente As Single = 12
    Public Const TamanoFuente_Secciones As Integer = 14
    Public Const TOS_Todos As String = "Todos"
End Module

''' <summary>The search's values: no search (or every section), and the services' section column.</summary>
Public Class Constantes
    Public Const vbBusquedaCancelada As String = ""
    Public Const Servicios_NombreCampoCodigoSeccion As String = "Seccion"
End Class

''' <summary>
''' General values: the empty text, numbers, and what Recuperar.Servicios returns (the recovered
''' service's id, section and code, joined by SepDatosRecup) and the grid columns they are found in.
''' </summary>
Public Class General
    Public Const Cadena_Vacia As String = ""
    Public Const NumeroCero As Integer = 0
    Public Const Uno As Integer = 1
    Public Const Dos As Integer = 2
    Public Const SepDatosRecup As String = "¬"
    Public Const columnaTabla As String = "Seccion"
    Public Const campoServicios As String = "Nombre"

    Public Class Modo_Search
        Public Const Igual As String = "Código"
    End Class
End Class
