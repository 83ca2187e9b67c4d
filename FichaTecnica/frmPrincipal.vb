Imports Utilidades
Imports System.Data.OleDb
Imports Avisos.Avisos
Imports System.Threading
Imports System.ComponentModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Declaracion de variables
    Private _botonSeleccionado As Button
    ''' <summary>
    ''' Nothing until a button is stored here.
    ''' </summary>
    Private _botonAnterior As Button

    Private _IDNumber As Long

    ''' <summary>
    ''' Nothing until assigned, so it must be set before first use.
    ''' </summary>
    Private conBD As ConexionBD

    Private bResaltado As Boolean

    Private lastLabelText As String 'Nombre del utimo label de las cabeceras

    Private _longDNINInterno As Integer

    ''' <summary>
    ''' Each record ID starts at 0 until code assigns it.
    ''' </summary>
    Private _IDColor As Long
    Private _IDCaracteristica As Long
    Private _IDObservacion As Long

    Private keyPressedAlphanumeric As Boolean
    ''' <summary>
    ''' Starts as Nothing, not an empty string.
    ''' </summary>
    Private barCode As String

    'Variables de idioma
    Private _IDU As String  'Nombre del idioma
    Private _actualLanguage As String 'Idioma actual
    Private _ID As Integer 'Número de ide del idioma

    Private _IDMolde As Long

    ''' <summary>
    ''' Despite the names, both fields are OleDbConnection objects, not tables. They are disposable
    ''' and stay Nothing until assigned.
    ''' </summary>
    Private tablaDatos As OleDbConnection
    Private tablaDatosColor As OleDbConnection

    'Objetos para la instanciación
    Dim _redimensionar As Redimensionar
    ''' <summary>
    ''' Dim at class level declares Private fields, the same as the Private declarations above.
    ''' </summary>
    Dim _Colorear As Colorear 'Objeto para colorear los botones        
    Dim _Variables As VariablesIniciales

    Dim IDN_PRINCIPAL As String 'Código del dni del Cliente
    Dim DNI_PRINCIPAL As String 'Código de barras del ticket del cliente

    ''' <summary>
    ''' Double holds whole numbers exactly only up to 9,007,199,254,740,992 (2^53). Codes above that
    ''' lose their low digits when stored here.
    ''' </summary>
    Dim Codigo_cliente As Double  'código interno dentro de la tabla Cliente de la BBDD
    Dim pos_barra As Double

    'Datos básicos del cliente
    Dim NOM_CLIENTE As String  'Nombre
    Dim APE_CLIENTE As String  'Apellido

    Dim cc As String

    Private _idiomas As Idiomas

    'Variables de colores de la aplicación
    Private colorMarron As Color 'Color del grid
    Private colorGrisClaro As Color 'Color del grid

    Private CodigoColor As Long
    Private _sinDNI As Long
    Private _dniAnterior As String
    ''' <summary>
    ''' Starts False when the form is created.
    ''' </summary>
    Private _dataLoaded As Boolean

    ''' <summary>
    ''' Shared, so all frmPrincipal instances use this single slot. Whatever is stored in it
    ''' outlives any one form.
    ''' </summary>
    Private Shared _instance As frmPrincipal

    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed.
    ''' </summary>
    Private components As IContainer

    ''' <summary>
    ''' WithEvents fields are properties in VB. Assigning a new control here unhooks the Handles
    ''' handlers from the old control and hooks them to the new one. Assigning Nothing leaves them
    ''' unhooked.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents fr_SeparacionV As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents fr_botones As Panel
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents Frame4 As Panel
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents cmdObservaciones As Button
    Friend WithEvents cmdTrabajosColor As Button
    Friend WithEvents cmdTrabajosMoldeados As Button
    Friend WithEvents cmdCaracteristicas As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents frOpciones As Panel
    Friend WithEvents frCaracteristicas As Panel
    Friend WithEvents cmdAceptarCaracteristicas As Button
    Friend WithEvents Patologia As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This grid column field has the same name as the Color type used by colorMarron and
    ''' colorGrisClaro.
    ''' </summary>
    Friend WithEvents Color As DataGridViewTextBoxColumn
    Friend WithEvents codigoCarac As DataGridViewTextBoxColumn
    Friend WithEvents tmrResaltoMoldeado As System.Windows.Forms.Timer
    Friend WithEvents cmdNuevoMoldeado As Button
    Friend WithEvents bt_imprimir As Button
    Friend WithEvents lblDll As Label

End Class
