' Windows form for an import step that keeps an OLE DB connection, a source file path and a target
' table name, all passed in by the caller. Besides those fields it declares a button with two
' picture boxes for each product and service field, a source list box and a progress bar panel.
' The constructor stores its arguments, builds the controls, then colors the form and resizes it
' to the dimensions it reads.
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once by the constructor from archivoOrigen.
    ''' </summary>
    Private _sourceFilePath As String
    ''' <summary>
    ''' Despite its name, it holds the tablaDestino constructor argument.
    ''' </summary>
    Private _batchCode As String
    ''' <summary>
    ''' Supplied by the caller; the constructor only keeps the reference and neither opens nor
    ''' closes it.
    ''' </summary>
    Private _connection As OleDbConnection

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents picOk_ProdCoste As System.Windows.Forms.PictureBox
    Friend WithEvents cmdProd_Coste As System.Windows.Forms.Button
    Friend WithEvents picNO_ProdImpuesto As System.Windows.Forms.PictureBox
    Friend WithEvents picOk_ProdImpuesto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdProd_Impuesto As System.Windows.Forms.Button
    Friend WithEvents picNO_ProdPrecio As System.Windows.Forms.PictureBox
    Friend WithEvents picOk_ProdPrecio As System.Windows.Forms.PictureBox
    Friend WithEvents cmdProd_Precio As System.Windows.Forms.Button
    Friend WithEvents picNo_ProdNombre As System.Windows.Forms.PictureBox
    Friend WithEvents picOk_ProdNombre As System.Windows.Forms.PictureBox
    Friend WithEvents cmdProd_Nombre As System.Windows.Forms.Button
    Friend WithEvents frServicios As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdNOServ_Impuesto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Impuesto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Impuesto As System.Windows.Forms.Button
    Friend WithEvents cmdNOServ_Precio As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Precio As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Precio As System.Windows.Forms.Button
    Friend WithEvents cmdNOServ_Descripcion As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Descripcion As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Descripcion As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbOrigen As System.Windows.Forms.ListBox
    Friend WithEvents frProgreso As System.Windows.Forms.Panel
    Friend WithEvents progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Private _currentButton As System.Windows.Forms.Button


    ''' <summary>
    ''' col and tam are used only during construction and are not stored.
    ''' </summary>
    Public Sub New(ByVal con As OleDbConnection, ByVal archivoOrigen As String, ByVal tablaDestino As String, ByVal col As Utilidades.Colorear, ByVal tam As Utilidades.Redimensionar)

        _connection = con
        _sourceFilePath = archivoOrigen
        _batchCode = tablaDestino

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim ancho, alto As Double
        ' Runs after InitializeComponent, so the form and its controls already exist when coloring
        ' and resizing happen.
        col.ColorearFormulario(Me)
        ' ancho and alto start at 0 and are passed to ObtenerDimensiones before CambiarTamaño
        ' reads them.
        tam.ObtenerDimensiones(ancho, alto)
        ' Passes the form's current Width and Height plus the Maximizado user setting alongside
        ' the obtained dimensions.
        tam.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, My.Settings.Maximizado)

    End Sub

End Class
