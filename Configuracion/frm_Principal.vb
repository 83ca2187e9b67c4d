' Declares the fields and controls of a Windows Forms form as a designer-generated partial class:
' private state for database access through OleDb, helper objects, stored form dimensions and
' paths, and the Friend WithEvents controls laid out in header, button and content panels. No
' methods appear here, so these values are set and the events are handled in other parts of the
' same class.
Imports System.Data.OleDb
Imports Utilidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private _dbConnection As ConexionBD
    Private _utilidades As Utilidades1
    Private _accessLevel As Integer

    Private _colorValue As String
    Private _configValue As Integer

    ''' <summary>
    ''' Two distinct OleDbConnection objects are held, so each has its own open state and lifetime,
    ''' and closing one leaves the other untouched.
    ''' </summary>
    Private _connection As OleDbConnection
    Private _reportsConnection As OleDbConnection

    Private _resizer As Redimensionar 'Declarar un nuevo objeto de la clase de redimensionamiento

    Private _colorer As Colorear

    Private _dataPath As String
    Private _dataSource As String
    ''' <summary>
    ''' Stored as Double rather than Integer, so fractional results of arithmetic on form sizes are
    ''' kept without rounding.
    ''' </summary>
    Private _anchoFormulario As Double
    Private _altoFormulario As Double
    Private _configPath As String
    Private _discoProcesador As String
    Private _nombreBD As String

    Private _languages As Idiomas

    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in the class attach to this timer's Tick and to the other controls'
    ''' events through Handles clauses, and reassigning such a field moves those handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents lblTitulo As Label
    Friend WithEvents fr_botones As Panel
    Friend WithEvents fm_boton As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents fr_Generales As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents cmdConfRegional As Button
    Friend WithEvents chkAnimaciones As CheckBox
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' WinForms makes RadioButtons exclusive only among siblings in one container, so this pair and
    ''' the three options below each need their own parent to stay independent choices.
    ''' </summary>
    Friend WithEvents optNoIncluido As RadioButton
    Friend WithEvents optIncluido As RadioButton
    Friend WithEvents Label14 As Label
    ''' <summary>
    ''' A TextBox holds only a String, so the numeric values entered here and in the numbering boxes
    ''' below must be converted from Text before use.
    ''' </summary>
    Friend WithEvents txtNumCopias As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents optAlbaran As RadioButton
    Friend WithEvents optFacturas As RadioButton
    Friend WithEvents optTickets As RadioButton
    Friend WithEvents Label20 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents txtUltimoNum As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtNumFacInicial As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents piclogo As PictureBox
    Friend WithEvents cmdImgDefecto As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtCIF As TextBox
    Friend WithEvents lblIdFiscal As Label
    Friend WithEvents txtCP As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtProvincia As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtPoblacion As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtDireccion As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmd_Otros As Button
    Friend WithEvents cmd_Generales As Button
    Friend WithEvents cmdRetiradas As Button
    Friend WithEvents cmdFacturas As Button
    Friend WithEvents cmdPrecios As Button
    Friend WithEvents cmdCopiaSeguridad As Button
    Friend WithEvents fr_Otros As Panel
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents cmdHorario As Button
    Friend WithEvents cmdEliminarDatosPrueba As Button
    Friend WithEvents chkVariosPrecios As CheckBox
    Friend WithEvents chkCajaDiaria As CheckBox
    Friend WithEvents chkPrivacidad As CheckBox
    Friend WithEvents chkEspDinDep As CheckBox
    ''' <summary>
    ''' The identifier contains ñ, which Visual Basic accepts, so every Handles clause or reference
    ''' must spell it exactly.
    ''' </summary>
    Friend WithEvents chkContraseñas As CheckBox
    Friend WithEvents Label7 As Label

End Class
