''' <summary>
''' The part's global values (Configuracion.Cls_Variables_Globales), read bare by its forms: the
''' help and image folders, the import's tables and connection, and the help texts of the buttons.
''' The help texts are not in the source: they are empty.
''' </summary>
Public Module Cls_Variables_Globales

    ' Help: Application.StartupPath & Gestion_Directorio_Pdf & <title> & Gestion_Ext_Pdf.
    Public NotInheritable Class Gestion_Tipo_Archivo
        Public Const PDF As String = "PDF"
    End Class

    Public NotInheritable Class Gestion_Acciones_Formularios
        ''' <summary>What the help file name leaves out of the window's title.</summary>
        Public Const Principal As String = " "
    End Class

    Public Const Gestion_Directorio_Pdf As String = "\Ayuda\"
    Public Const Gestion_Ext_Pdf As String = ".pdf"
    Public Const Gestion_Archivo_Ayuda_Pdf As String = "Ayuda" & Gestion_Ext_Pdf

    ' The logo's file dialog.
    Public Const Gestion_Directorio_imagenes As String = "\Imagenes\"
    Public Const Gestion_Filtro_Busqueda_Imagenes As String = "Imágenes|*.bmp;*.gif;*.jpg;*.jpeg;*.png|Todos los archivos|*.*"
    ''' <summary>The filter the dialog starts on (the first).</summary>
    Public Const Busqueda_Imagenes As Integer = 1
    ''' <summary>A chosen path must be longer than this.</summary>
    Public Const Busqueda_Imagenes_defecto As Integer = 0

    ''' <summary>Where the save and cancel buttons show in the bottom bar.</summary>
    Public Const Boton_abajo As Integer = 10

    Public Const hlp_Impresoras As String = ""
    Public Const hlp_Incidencias As String = ""
    Public Const hlp_Permisos As String = ""
    Public Const hlp_Empresa As String = ""
    Public Const hlp_Ticket As String = ""
    Public Const hlp_Confcajetin As String = ""
    Public Const hlp_Idiomas As String = ""
    Public Const hlp_Contrato As String = ""
    Public Const hlp_ConfigVisor As String = ""
    Public Const hlp_SqlServer As String = ""

    ' The import (frmImportacion): its target tables, the source file's connection and the counts.
    Public Const gc_strPRODUCTO As String = "Productos"
    Public Const gc_strCLIENTE As String = "Clientes"
    Public Const gc_strSERVICIO As String = "Servicios"
    Public Const IMPORTACION_ARTICULOS As String = gc_strPRODUCTO
    Public Const IMPORTACION_CLIENTES As String = gc_strCLIENTE
    ''' <summary>The source is an Access file, opened as the program's own: provider, path, settings.</summary>
    Public Const gc_strProveedorBBDD As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
    Public Const gc_strConfigBBDD_Importar As String = ";Persist Security Info=False"
    Public ReadOnly gc_strAPLICACION As String = Application.ProductName
    ''' <summary>The rows of a table (the table's name follows).</summary>
    Public Const SQL_PRODUCTO_ID As String = "SELECT COUNT(*) FROM "
    Public Const SQL_CLIENTE_ID As String = SQL_PRODUCTO_ID
End Module
