Imports Utilidades

''' <summary>
''' The program-wide values that this part's forms read unqualified and that the missing rest of
''' the program kept: settings, the session's login level, the stock operation types and the keys
''' (database names) that switch special layouts on.
''' </summary>
Friend Module Globales
    ''' <summary>The separator of the colour-scheme keys (assembly name, separator, form type).</summary>
    Public Const cPunto As String = "."
    ''' <summary>The language of the designer texts, which needs no translation.</summary>
    Public Const gIdiomaDiseño As String = Idiomas.CASTELLANO
    ''' <summary>Whether scaling a form also scales its fonts (on open, and on a user's resize).</summary>
    Public gRedimFormularios As Boolean = True
    Public gEscalarFuentesAlRedimensionar As Boolean = True

    ''' <summary>The stock operations (frmStockBase's Tipo) that the touch menu opens by name.</summary>
    Public Const INVENTARIO As Integer = AccionMercancia.ComoHoy
    Public Const ACTUALIZACION As Integer = AccionMercancia.StockReal

    ''' <summary>
    ''' The login level of the session and the two levels that confine a user to one submenu of the
    ''' touch menu. No one is logged in here, so neither submenu is forced.
    ''' </summary>
    Public LoginUsuariosGS As Integer = 0
    Public Const SEGENTRADA As Integer = 1
    Public Const SEGCONSULTAINTERNA As Integer = 2

    ''' <summary>The touch menu's settings: lot management on the till, submenus shown at start, warehouse limit.</summary>
    Public partidaGestionTactil As Boolean = False
    Public verConInterno As Boolean = False
    Public verEntradas As Boolean = False
    Public limiteMultialmacenes As String = ""

    ''' <summary>Keys (database names) whose movement listing shows net units (DifNumBultos).</summary>
    Public Const EntregasQuitarS As String = "EntregasQuitarS"
    Public Const ReparacionesQuitarS As String = "ReparacionesQuitarS"
    Public Const PlantaQuitarS As String = "PlantaQuitarS"
    Public Const CorreosQuitarS As String = "CorreosQuitarS"

    ''' <summary>The marker colours of the movement types: exits show their units negative.</summary>
    Public ReadOnly ColorSalidas As Color = Color.Pink
    Public ReadOnly ColorEntregasN As Color = Color.PaleGreen
    Public ReadOnly ColorEntregasY As Color = Color.LemonChiffon
    Public ReadOnly ColorCorreos As Color = Color.Turquoise
End Module

''' <summary>The stock operation types of frmStockBase (its Tipo); 6 is the equipment exit.</summary>
Friend Enum AccionMercancia
    StockVirtual
    StockReal
    Defectuoso
    CambioUniMed
    ComoHoy
    PresInv
    Arreglo
    RegularLlegada
End Enum

''' <summary>The fields of each frmStockBase layout, as gCom.VisualizaCampo takes them.</summary>
Friend Enum StockVirtual
    Unidades
    ObservacionesActualizar
    Observaciones
    CosteMedioUnitario
    CosteMedioAfectado
    umedInv
    Unimedida
End Enum

Friend Enum StockReal
    Unidades
    ObservacionesActualizar
    Observaciones
    CosteMedioUnitario
    CosteMedioAfectado
    umedInv
    Unimedida
End Enum

Friend Enum StockDefectuoso
    StockCInt
    umedInv
    Unimedida
    Unidades
    TipoCargo
End Enum

Friend Enum PresInv
    StockCInt
    umedInv
    Unimedida
    Unidades
    TipoCargo
End Enum

Friend Enum SalidaEquipo
    Unidades
    TipoEntrada
    ObservacionesActualizar
    Observaciones
End Enum

Friend Enum ComoHoy
    ObservacionesActualizar
    Observaciones
    Comenzar
End Enum

Friend Enum RegularLlegada
    udAlbaran
    ObservacionesActualizar
    Observaciones
    CosteMedioUnitario
    CosteMedioAfectado
    umedInv
    Unimedida
End Enum

''' <summary>The program's field settings: which fields of a layout are shown. None is hidden by setting.</summary>
Friend Module gCom
    Public Function VisualizaCampo(campo As [Enum]) As Boolean
        Return True
    End Function
End Module

''' <summary>The keys of the program's access profiles that frmAviso compares with the database name.</summary>
Friend NotInheritable Class g_Acceso
    Public Const Camarero As String = "Camarero"
    Public Const Administrador As String = "Administrador"
End Class

''' <summary>The till's main window, which the touch menu hands back to when it closes: none here.</summary>
Friend NotInheritable Class PosFormHolder
    Public Shared ReadOnly PosForm As frmPrincipalTPV = Nothing
End Class

''' <summary>How frmStockBase filters the article list.</summary>
Friend NotInheritable Class frmPrincipalControlStock
    Friend NotInheritable Class FiltroBusqueda
        Public Const PorCodigo As String = "PorCodigo"
        Public Const PorNombre As String = "PorNombre"
        Public Const PorCodigoBarra As String = "PorCodigoBarra"
    End Class
End Class

''' <summary>Names of the article list's table and of the columns of the article and supplier queries.</summary>
Friend NotInheritable Class g_Stock
    Public Const ARTICULOS As String = "ARTICULOS"
    Public Const BASE_IVA As String = "BASE_IVA"
    Public Const PC_PVP_IVA As String = "PC_PVP_IVA"
    Public Const PC_COSTE As String = "PC_COSTE"
    Public Const COLOR_FAMILIA As String = "COLOR_FAMILIA"
    Public Const NOM_USUARIO As String = "NOM_USUARIO"
    Public Const COD_USUARIO As String = "COD_USUARIO"
    Public Const DOMICILIO As String = "DOMICILIO"
    Public Const TELEFONO As String = "TELEFONO"
    Public Const FAX As String = "FAX"
End Class

''' <summary>The tiles of the supplier panel: colours cycle by 3 over 10, a stored colour is used past 8 characters.</summary>
Friend NotInheritable Class ConstantesGlobales
    Public Const MAX_CARACTERES As Integer = 10
    Public Const MAX_CARACTERES_FUNCIONES As Integer = 3
    Public Const MOSTRAR_NOMBRE_SECCION As Boolean = True
    Public Const TIPO_LETRA_HEADERS As String = "Arial"
    Public Const MIN_CARACTERES_HEX_COLOR As Integer = 8
    Public Const OPACIDAD_ALFA_COLOR As Integer = 206
End Class

Friend NotInheritable Class g_Globales
    Public Const SIZE_NORMAL_FUNCIONES As Single = 12
End Class

Friend NotInheritable Class DesignerProperties
    ''' <summary>The anchor of the panel tiles.</summary>
    Public Const AnchorCuadradoAjustado As AnchorStyles = AnchorStyles.Bottom Or AnchorStyles.Right
End Class

''' <summary>
''' The article queries of frmStockBase. The filters (COD_ARTICULO, NOM_ARTICULO, COD_BARRA) and the
''' order are appended to them, so each reads from one derived table.
''' </summary>
Friend NotInheritable Class Consultas
    Friend NotInheritable Class Producto
        Private Const Campos As String = "A.IdArticulo, A.CodArticulo AS COD_ARTICULO, A.Descripcion AS NOM_ARTICULO, A.CodBarra AS COD_BARRA, " &
            "A.Descripcion AS NomProducto, NULL AS costeTC, NULL AS codProdCliTC, NULL AS talla, NULL AS color, A.Stock, NULL AS CodigoCliente, " &
            "A.CodArticulo AS codprod, P.COD_USUARIO AS codprov, P.NOM_USUARIO AS nomprov, S.C_CodigoSecc AS codsec, S.nombreSeccion AS nomsec, " &
            "A.Coste AS coste, NULL AS precioTC, {0} AS precio, A.StockConsumoInterno AS stockConsumoInterno, NULL AS codigoExtra, NULL AS codHijo, NULL AS stockTC"
        Private Const Origen As String = " FROM (Articulos AS A LEFT JOIN Proveedores AS P ON A.CodProveedor = P.COD_USUARIO) LEFT JOIN Secciones AS S ON A.CodSeccion = S.C_CodigoSecc"

        Public Shared ReadOnly consultaArticulos As String = "SELECT * FROM (SELECT " & Campos.Replace("{0}", "A.Precio") & Origen & ") AS T"
        Public Const consultaTodosProveedores As String = "SELECT * FROM Proveedores ORDER BY NOM_USUARIO"
        Public Const ordenArticulos As String = " ORDER BY NOM_ARTICULO"
        ''' <summary>The same list with the cost columns: the price with VAT, its base and the cost.</summary>
        Public Shared ReadOnly consultaArticulosConCostes As String = "SELECT * FROM (SELECT " & Campos.Replace("{0}", "A.Precio") & ", A.Precio / (1 + A.PorcentajeIva / 100) AS BASE_IVA, A.Precio AS PC_PVP_IVA, A.Coste AS PC_COSTE" & Origen & ") AS T"

        ''' <summary>The list with prices without VAT.</summary>
        Public Shared Function consultaIvaSinImpuestos() As String
            Return "SELECT * FROM (SELECT " & Campos.Replace("{0}", "A.Precio / (1 + A.PorcentajeIva / 100)") & Origen & ") AS T"
        End Function
    End Class
End Class

''' <summary>The queries and keys of the movement viewer.</summary>
Friend NotInheritable Class ModuloMovimientos
    ''' <summary>The stock now, per article; a filter ("AND …") may follow.</summary>
    Public Const SQL_STOCK_ACTUAL_PRODUCTO As String = "SELECT A.CodArticulo AS Codigo, A.Descripcion AS DescripProducto, A.Stock, NULL AS nomTalla, NULL AS nomColor, " &
        "A.StockConsumoInterno AS consInterno, A.Coste AS coste, A.Stock * A.Coste AS Valor, NULL AS TipoProducto, A.IdArticulo AS codInterno, NULL AS nombreTipo, " &
        "NULL AS Ticket, NULL AS stockTextil, NULL AS valorTextil, NULL AS costeTextil, A.Stock AS unidades, A.Lote, A.NCaducidad, A.NRegSanitario, '' AS Empresa, 0 AS Tabla " &
        "FROM Articulos AS A WHERE A.Stock <> 0"
    ''' <summary>The stock now, per lot.</summary>
    Public Const SQL_STOCK_ACTUAL_PARTIDAS As String = SQL_STOCK_ACTUAL_PRODUCTO & " AND A.Lote IS NOT NULL"
    Public Const ACCESO_PREPARACION_BATCH As String = "ACCESO_PREPARACION_BATCH"
    Public Const ACCESO_PREPARACION_PARTIDAS As String = "ACCESO_PREPARACION_PARTIDAS"
    Public Const ACCESO_PREPARACION_SERIES As String = "ACCESO_PREPARACION_SERIES"
    Public Const ACCESO_PRESTASHOP_OUCH As String = "ACCESO_PRESTASHOP_OUCH"
    Public Const ACCESO_PRESTASHOP_PDO As String = "ACCESO_PRESTASHOP_PDO"
    Public Const EXTENSION_AYUDA As String = ".htm"
End Class
