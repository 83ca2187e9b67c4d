' A Windows Forms form, marked as designer-generated, that holds the state of a services screen.
' It keeps tax-setting flags and names, a database helper with two OleDb connections, a DataSet
' with a BindingSource, and helpers for resizing, colouring, languages and start-up variables. The
' Friend WithEvents controls can have their events handled through Handles clauses and are
' reachable from any code in the same assembly. The Shared _currentInstance is a single slot for
' the whole class, not one per form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private _licenseManager As Utilidades.Utilidades1
    ''' <summary>
    ''' The flags start as False until code sets them; the service settings are read by
    ''' CargarDatosIniciales.
    ''' </summary>
    Private _isEditing As Boolean
    Private _importeImpuestoSeguro As Boolean
    Private _ivaIncluido As Boolean
    Private _variosImpuestos As Boolean
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string, so any read before assignment has
    ''' to allow for Nothing.
    ''' </summary>
    Private _nombreImpuesto As String
    ''' <summary>
    ''' Starts at zero until the service settings are read.
    ''' </summary>
    Private _tipoIva As Integer
    Private _database As Utilidades.ConexionBD
    ''' <summary>
    ''' The New initializer creates the DataSet together with the form instance, so it exists before
    ''' any constructor or load code runs, unless something later replaces it.
    ''' </summary>
    Private _dataSet As New DataSet
    Private _impuestoAdicional As Boolean
    Private _nombreImpuestoAdicional As String
    ''' <summary>
    ''' Long, like _idServicio, so record ids and codes past the Integer range still fit.
    ''' </summary>
    Private _primerCodigoCliente As Long
    ''' <summary>
    ''' Like the other String fields here, it is Nothing until assigned.
    ''' </summary>
    Private _sectionName As String
    Private _canModify As Boolean
    Private _changeModeEnabled As Boolean
    Private _idServicio As Long
    Private _currentAction As String
    Private _titleText As String
    Private _selectedSection As String

    ''' <summary>
    ''' Color is a structure, so until assigned this field holds Color.Empty rather than Nothing.
    ''' </summary>
    Private _buttonBorderColor As System.Drawing.Color
    ''' <summary>
    ''' With WithEvents, assigning a different ObjetoPanel to this field detaches the Handles
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Secc_Mto As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' Created with the instance, like _dataSet, so a grid or controls can be bound to it without
    ''' first checking for Nothing.
    ''' </summary>
    Private _servicesBindingSource As New BindingSource

    ''' <summary>
    ''' Both OleDb connections are only references here, and nothing in this declaration opens them.
    ''' Whatever opens either connection also decides when it is closed.
    ''' </summary>
    Private _accessConnection As System.Data.OleDb.OleDbConnection
    Private _reportsConnection As System.Data.OleDb.OleDbConnection
    Private _resizer As Utilidades.Redimensionar
    Private _colorizer As Utilidades.Colorear
    Private _initialVariables As Utilidades.VariablesIniciales
    Private _disk As String
    Private _codeFilter As String
    ''' <summary>
    ''' Held as Double rather than Integer, like the form's own Width and Height, so fractional
    ''' sizes are kept without rounding.
    ''' </summary>
    Private _formWidth As Double
    Private _formHeight As Double
    Private _durationText As String
    Private _discoYProcesador As String
    Private _taxText As String
    Private _languages As Utilidades.Idiomas

    ''' <summary>
    ''' A Shared field has one value for every frm_Principal, so each instance that assigns it
    ''' replaces the reference stored by the previous one. It starts as Nothing.
    ''' </summary>
    Private Shared _currentInstance As frm_Principal

    ''' <summary>
    '''Necesario para el Diseñador de Windows Forms
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can change labels and the
    ''' language list directly, without Invoke.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents chMostrarEnCaja As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents bt_botonSig As System.Windows.Forms.Button
    Friend WithEvents bt_botonAnt As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblEjemploColor As System.Windows.Forms.Label
    Friend WithEvents picImagen As System.Windows.Forms.PictureBox
    Friend WithEvents txtDuracion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSegundoImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSeccion As System.Windows.Forms.Label
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    ''' <summary>
    ''' The grid and its three text columns are separate fields, so code can address each column by
    ''' name as well as through the grid's Columns collection.
    ''' </summary>
    Friend WithEvents grid_Servicios As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents fm_boton As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblMensajeEliminar As System.Windows.Forms.Label
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdRecuperar As System.Windows.Forms.Button
    Friend WithEvents cmdUltimo As System.Windows.Forms.Button
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents cmdAnterior As System.Windows.Forms.Button
    Friend WithEvents cmdPrimero As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ListBox of languages that sits beside the flag controls.
    ''' </summary>
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMargen As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second PanelTactil, separate from panelSecciones, paired with objpanel_Secc_Mto.
    ''' </summary>
    Friend WithEvents panelSeccionesMto As PanelTactil.PanelTactil
    Friend WithEvents lblSeccionSeleccionada As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblFoto As System.Windows.Forms.Label
    Friend WithEvents picImagenTPV As System.Windows.Forms.PictureBox
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    ''' <summary>
    ''' Custom controls declared WithEvents like the standard ones, so their events can be handled
    ''' with Handles clauses as well.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents LocucionVozMini1 As LocucionVoz.LocucionVozMini
    Friend WithEvents lblDll As System.Windows.Forms.Label
End Class
