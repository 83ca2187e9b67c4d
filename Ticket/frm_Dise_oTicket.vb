' Declares the fields of a Windows Forms window class: private state for a ticket design (texts,
' font, zoom, margin, colours, paths, language, a dirty flag), helper objects from the Utilidades
' namespace, a database connection, a shared instance slot, and the Friend WithEvents controls
' that make up its panels, text boxes, buttons, timers and print document. Because the class is
' declared Partial, these members join every other Partial declaration of frm_DiseñoTicket in one
' compiled type. Handlers declared with Handles clauses in that type bind to the WithEvents
' controls.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec
Imports System.Data.OleDb
Imports Utilidades
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_DiseñoTicket
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Until assigned, this Integer holds 0, and the String fields below hold Nothing rather than
    ''' an empty string, so string members called on them throw NullReferenceException.
    ''' </summary>
    Private _ticketIndex As Integer
    Private _designName As String
    Private _ticketFooter As String
    Private _sampleTextBox As System.Windows.Forms.TextBox
    Private _fontName As String

    ''' <summary>
    ''' Helper objects start as Nothing; each must be created before any of its members are called.
    ''' </summary>
    Private _database As Utilidades.ConexionBD
    Private _printer As FacturacionElectronicaPV.Imprimir
    Private _printerName As String
    Private _selectedLanguage As String
    ''' <summary>
    ''' Starts as False, since a Boolean field defaults to False when the form is constructed.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' A Font cannot be changed in place, so a different face, size or style needs a new Font
    ''' object assigned here.
    ''' </summary>
    Private _textFont As System.Drawing.Font
    ''' <summary>
    ''' An OleDbConnection must be opened before commands run on it and implements IDisposable, so
    ''' it should be closed or disposed when the form is done with it.
    ''' </summary>
    Private _oleConnection As System.Data.OleDb.OleDbConnection
    Private _resizer As Utilidades.Redimensionar
    Private _colorizer As Utilidades.Colorear
    Private _initialVariables As Utilidades.VariablesIniciales
    Private _configPath As String
    Private _reportPath As String
    ''' <summary>
    ''' Both Doubles start at 0.0, and dividing a Double by 0.0 gives Infinity or NaN instead of
    ''' throwing, so a zero value would pass through later arithmetic silently.
    ''' </summary>
    Private _zoomFactor As Double
    Private _marginWidth As Double
    Private _headerText As String
    Private _bodyText As String
    Private _footerText As String
    Private _languages As Utilidades.Idiomas
    ''' <summary>
    ''' Color is a structure whose default value equals Color.Empty, so IsEmpty is True for both
    ''' colours until they are assigned.
    ''' </summary>
    Private _highlightColor As System.Drawing.Color
    Private _baseColor As System.Drawing.Color

    ''' <summary>
    ''' Shared means one slot for the whole class: every frm_DiseñoTicket object reads and
    ''' overwrites the same reference.
    ''' </summary>
    Private Shared _instance As frm_DiseñoTicket

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so its
    ''' handlers may update controls directly. Assigning a new object to a WithEvents field detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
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
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each item added to this ListBox is an Object whose displayed text comes from its ToString
    ''' unless DisplayMember is set.
    ''' </summary>
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frDiseñoPie As System.Windows.Forms.Panel
    ''' <summary>
    ''' The ct_datos_ text boxes cover indices 0 through 20, each index once.
    ''' </summary>
    Friend WithEvents ct_datos_20 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_19 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_17 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_16 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_15 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_14 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_13 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_12 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ct_datos_11 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_10 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_9 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_8 As System.Windows.Forms.TextBox
    Friend WithEvents frDiseñoFiscales As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ct_datos_18 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_7 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_6 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_5 As System.Windows.Forms.TextBox
    Friend WithEvents frDiseñoCabecera As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ct_datos_4 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_3 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_2 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_1 As System.Windows.Forms.TextBox
    Friend WithEvents ct_datos_0 As System.Windows.Forms.TextBox
    Friend WithEvents frDatosPie As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite the lbl prefix, the lbl_datos_ fields are TextBox controls, so users can edit them
    ''' unless ReadOnly is set. Their indices run 0 through 16 plus 20, so code that builds names
    ''' from a counter must skip 17 to 19.
    ''' </summary>
    Friend WithEvents lbl_datos_16 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_15 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_14 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_11 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_10 As System.Windows.Forms.TextBox
    Friend WithEvents frDatosFiscales As System.Windows.Forms.Panel
    Friend WithEvents lbl_datos_9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_8 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_7 As System.Windows.Forms.TextBox
    Friend WithEvents frDatosCabecera As System.Windows.Forms.Panel
    Friend WithEvents lbl_datos_6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_datos_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdAceptarCaracteres As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdImpCaracteres As System.Windows.Forms.Button
    Friend WithEvents cmdGuardarDiseño As System.Windows.Forms.Button
    Friend WithEvents cmdPredefinido As System.Windows.Forms.Button
    Friend WithEvents cmdMenos As System.Windows.Forms.Button
    Friend WithEvents cmdMas As System.Windows.Forms.Button
    Friend WithEvents lblNumLineas As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdPrueba As System.Windows.Forms.Button
    Friend WithEvents lbl_datos_20 As System.Windows.Forms.TextBox
    Friend WithEvents frGrabado As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Same Timer rules as above: Tick fires on the UI thread only while the timer is enabled.
    ''' </summary>
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents txtCaracteres As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Calling Print raises BeginPrint, then PrintPage repeatedly while the handler sets
    ''' HasMorePages to True, then EndPrint. Output goes to the printer named in PrinterSettings.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Checked starts as False unless set otherwise, and each change raises CheckedChanged.
    ''' </summary>
    Friend WithEvents chkCodBarras As System.Windows.Forms.CheckBox
    Friend WithEvents frAvisoImpresora As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
End Class
