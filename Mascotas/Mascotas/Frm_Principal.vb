' Declares the form's class-level state and its control references, with no methods: flags,
' identifiers, colours, helper objects from the Utilidades library, an OleDb connection and
' WithEvents fields for the screen's panels, labels, text boxes, date pickers and buttons. The
' Imports let these declarations use unqualified type names such as ObjetoPanel, Utilidades1 and
' ConexionBD.
Imports PanelTactil
Imports PanelTactil.PanelTactil
Imports Utilidades
Imports Utilidades.Utilidades1
Imports Utilidades.ConexionBD
Imports System.Data.OleDb
Imports Utilidades.Redimensionar
Imports Utilidades.Colorear
Imports Utilidades.VariablesIniciales
Imports Utilidades.Ficheros
Imports Utilidades.Idiomas
Imports Utilidades.Utilidades_visual

Namespace Mascotas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'Variables de clase
    Private _initialized As Boolean
    ''' <summary>
    ''' A field declared with Dim at class level is Private, so these behave like the Private ones.
    ''' Until they are assigned, strings hold Nothing, Booleans hold False and Longs hold 0.
    ''' </summary>
    Dim _pendingAction As String
    ''' <summary>
    ''' Color is a structure, so both colour fields start as Color.Empty rather than Nothing.
    ''' </summary>
    Private _activeColor As Color
    Private _inactiveColor As Color
    Private _nextId As Long
    Private _currentId As Long
    Private _currentPath As String
    Private _pageIndex As Long
    'Objetos de la pantalla
    Friend WithEvents objpanel_Mascota, objpanel_Fotos As ObjetoPanel
    Dim _formReady As Boolean
    Dim _canModify As Boolean
    'Objetos clase             
    Dim _utilities As Utilidades1
    ''' <summary>
    ''' Only the reference is declared here, so it stays Nothing until a connection object is
    ''' assigned.
    ''' </summary>
    Dim _dbConnection As OleDbConnection
    Dim _connectionHelper As ConexionBD
    Dim _resizer As Redimensionar
    Dim _colorizer As Colorear
    Dim _initialVariables As VariablesIniciales
    Private _diskName As String
    Private _lastMessage As String
    Private _formWidth As Double
    Dim _formHeight As Double
    Dim _language As String
    Dim _selectedRace As String
    Private _selectedSex As String
    Dim _languages As Idiomas
    Dim _lastVisitId As Long
    ''' <summary>
    ''' Shared means one field for the whole class, common to every frm_Principal instance, rather
    ''' than one per form.
    ''' </summary>
    Private Shared _instance As frm_Principal
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods subscribe to these controls' events through Handles clauses.
    ''' Assigning a new object to one of these fields moves those handlers to that object.
    ''' </summary>
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents lblCodigo As Label
    Friend WithEvents fr_botones As Panel
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents picFoto As PictureBox
    Friend WithEvents dpFechaAlta As DateTimePicker
    Friend WithEvents cbSexo As ComboBox
    Friend WithEvents dpNacimiento As DateTimePicker
    Friend WithEvents txtUltimaVisita As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtAtendidoPor As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents fm_boton As Panel
    Friend WithEvents lblMensajeEliminar As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents frDatosDueno As GroupBox
    Friend WithEvents txtCliente_DNI As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtCliente_Fijo As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtCliente_CP As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtCliente_Provincia As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtCliente_Poblacion As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtCliente_Direccion As TextBox

End Class
End Namespace
