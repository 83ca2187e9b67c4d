Imports PanelTactil
Imports Utilidades
Imports ConfRegional
Imports Utilidades.PublicFunctions
Imports Buscar
Imports Recuperar

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    Private bIniciando As Boolean                   'Identificación del evento load del formulario
    Private cTabla As String                        'Variable donde guardamos la tabla sobre la que estamos trabajando
    Private nTabla As Integer                       'Variable que nos indica el número de tabla que estamos utilizando
    Private conn As ConexionBD
    Private dcDatos As DataSet
    Private dcControles As DataSet                  'Data Set que almacenará los datos obtenidos de nuestro conjunto de registros
    ''' <summary>
    ''' Read together with bIniciando. Code that runs during Load should not rely on this flag
    ''' before the form has picked a mode.
    ''' </summary>
    Private bModif As Boolean                       'Indicar si el editor está en modo edición=true o modo añadir =false
    Private cTextocondiciones As String             'Variable que almacenará la cadena "WHERE" de nuestras consultas
    Private IdBuscar As Long                        'variable en la que guardamos el codigo de servicio que devuelve el formulario de búsqueda
    Private cTextoBuscar As String                  'Esta variable almacenará la cadena de texto a buscar pulsando el botón de búsqueda
    Private EstoyBuscando As Boolean                'Esta variable almacena si el botón de búsqueda ha sido pulsado
    Private bSetCodigo As Boolean
    Private CodigoReal As Long
    Private cBM5 As String                          'Esta variable almacena el bookmark donde nos encontramos
    Private strnombreFoto As String                 'Ruta completa del archivo de imagen
    Private ColorElegido As Color
    ''' <summary>
    ''' WithEvents lets methods attach to this panel's events through Handles clauses. Assigning a
    ''' new object to the field moves those handlers to the new object and detaches them from the
    ''' old one. Handlers do not fire while the field is Nothing.
    ''' </summary>
    Friend WithEvents objpanel_Secc_Mto As PanelTactil.ObjetoPanel
    Private objBind As BindingSource

    ''' <summary>
    ''' The services and the third parties each have their own OleDb connection. Each must be opened
    ''' and closed separately.
    ''' </summary>
    Private dbConServi As OleDb.OleDbConnection
    Private dbConTercero As OleDb.OleDbConnection

    Private conf As Redimensionar

    'COLOREAR FORMULARIOS
    Private ObjColorear As Colorear
    'FORMATEAR LO DATOS DE LAS TABLAS
    Private objTabla As VariablesIniciales
    Private Direccion As String
    Private cDir As String                          'ALMACENAR EL DIRECTORIO DE LA IMAGEN DE LA BANDERA

    ''' <summary>
    ''' The two taxes are kept as Double, while the masks on the next line are text.
    ''' </summary>
    Private dImpuesto As Double                  'VALORES DE LOS IMPUESTOS
    Private dImpuesto2 As Double
    ''' <summary>
    ''' As String applies to every name in this list, so dPrecio holds text, not a number, despite
    ''' its prefix. Any numeric use of it needs a conversion from text.
    ''' </summary>
    Private cMascaraPrecio, cMascaraImpuesto, dPrecio As String

    ''' <summary>
    ''' A Dim at class level is Private, the same as the fields declared above.
    ''' </summary>
    Dim Idiomas As Idiomas

    ''' <summary>
    ''' Shared, so there is one reference for the whole type rather than one per window. Every
    ''' frm_Principal instance reads and overwrites the same value, and it stays set after a window
    ''' closes until something assigns it again.
    ''' </summary>
    Private Shared msogFormdefInst As frm_Principal
#End Region

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control from here on is WithEvents so handlers can name it in a Handles clause.
    ''' Renaming one of these fields means renaming it in those clauses too, or the code will not
    ''' compile.
    ''' </summary>
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents chMostrarEnCaja As CheckBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblPos As Label
    Friend WithEvents bt_botonSig As Button
    Friend WithEvents bt_botonAnt As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblEjemploColor As Label
    Friend WithEvents picColor As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSegundoImpuesto As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtImpuesto As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPrecio As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents cmdAceptarPcent As Button
    Friend WithEvents txtPCent As TextBox
    Friend WithEvents lblnomServ As Label
    Friend WithEvents codcliente As DataGridViewTextBoxColumn
    Friend WithEvents servicioNom As DataGridViewTextBoxColumn
    Friend WithEvents porcentaje As DataGridViewTextBoxColumn
    Friend WithEvents codInterno As DataGridViewTextBoxColumn
    Friend WithEvents banderaServicio As DataGridViewCheckBoxColumn
    Friend WithEvents cmdAyudaHtml As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdcomisiones As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents grid_ServiciosUtilizados As DataGridView
    Friend WithEvents cod_cliente_util As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents PorcentajeUtil As DataGridViewTextBoxColumn
    Friend WithEvents grid_ServiciosDisponibles As DataGridView
    Friend WithEvents cod_cliente As DataGridViewTextBoxColumn
    Friend WithEvents nomDisp As DataGridViewTextBoxColumn
    Friend WithEvents grid_PackServicios As DataGridView
    Friend WithEvents CodigoCliente As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Label24 As Label
    Friend WithEvents ct_buscar_n As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblDll As Label

End Class
