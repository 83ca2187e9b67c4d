' Declares the fields of a Windows form: working state (a date, a database connection, a sale, a
' tax flag, a colorizer, form width and height, and the last focused text box) followed by many
' labels, panels, buttons and text boxes. No methods are shown, so these fields carry no behavior
' of their own. Each field defaults to Nothing, False or 0 until something assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form
    'RESTO
    Dim CurrentDate As Date
    ''' <summary>
    ''' Declared with Dim at class level, so it is private to the form; it stays Nothing until
    ''' assigned.
    ''' </summary>
    Dim _dbConnection As Utilidades.ConexionBD
    ''' <summary>
    ''' WithEvents lets this object's events be handled through Handles clauses, and assigning a new
    ''' instance moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents objFPago As PanelTactil.ObjetoPanel
    Dim Reference As String
    ''' <summary>
    ''' Stores a reference to a single text box rather than a copy of its text, so reading it later
    ''' sees that control's current contents.
    ''' </summary>
    Dim _lastFocusedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
    Dim _sale As Caja.Venta
    ''' <summary>
    ''' As a Boolean field it starts False until set.
    ''' </summary>
    Dim _taxIncluded As Boolean
    Dim _colorizer As Utilidades.Colorear
    Dim ServiceType As String
    ''' <summary>
    ''' Stored as Double and starts at 0, so anything that divides by it before it is set would
    ''' produce infinity or NaN.
    ''' </summary>
    Dim _anchoFormulario As Double
    Dim _altoFormulario As Double
    ''' <summary>
    ''' Starts as Nothing; as an IContainer it can hold components so they can be disposed together.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread only while it is enabled.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblNomFPago As System.Windows.Forms.Label
    ''' <summary>
    ''' Both this panel and the two ObjetoPanel fields come from the PanelTactil namespace, while
    ''' every other control here is a standard WinForms type.
    ''' </summary>
    Friend WithEvents panelFormasPago As PanelTactil.PanelTactil
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancelarDeuda As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarDeuda As System.Windows.Forms.Button
    Friend WithEvents frInfoMod1 As System.Windows.Forms.Panel
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents lblNomEmpleado As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtNumFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo2 As System.Windows.Forms.Label
    Friend WithEvents cmdAceptarCambios As System.Windows.Forms.Button
    Friend WithEvents frBonoDeuda As System.Windows.Forms.Panel
    Friend WithEvents cmdClientesConDeuda As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkCajetin As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
End Class
