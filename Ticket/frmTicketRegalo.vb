' Declares the state of a Windows Forms form: references to helper objects from a shared
' Utilidades library and an OleDb database connection, per-form values such as a return flag, an
' invoice identifier, three totals held as strings and a mode flag, and references to the panels,
' labels, buttons, two data grids and their columns. Every member is declared but none is
' initialised here, so each field starts at its type's default (Nothing, False or 0) until other
' code assigns it. The DesignerGenerated attribute tells Visual Studio to treat the class as
' designer-managed, so control fields may be rewritten when the form is edited in the designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTicketRegalo
    Inherits System.Windows.Forms.Form

    Private tokCon As String
    Private oIdioma As Utilidades.Idiomas
    ''' <summary>
    ''' OleDb connection held as a field for the life of the form; it is IDisposable, so whichever
    ''' code opens it must also close or dispose it.
    ''' </summary>
    Private db As System.Data.OleDb.OleDbConnection
    Private oClrControles As Utilidades.Colorear  'Colorear de los botones
    Private oRedim As Utilidades.Redimensionar
    Private oConBD As Utilidades.ConexionBD

    ''' <summary>
    ''' Public Const, so other code can read it as frmTicketRegalo.t_Arreglo without an instance;
    ''' its value is compiled into any assembly that uses it, so changing it requires rebuilding
    ''' those callers.
    ''' </summary>
    Public Const t_Arreglo As String = "S"
    ''' <summary>
    ''' Starts as False, so the form reports False unless code explicitly sets it before returning.
    ''' </summary>
    Private bOK As Boolean 'para el retorno del formuulario
    Private tIdiom As String
    ''' <summary>
    ''' Long, so it starts at 0 until assigned.
    ''' </summary>
    Private idfactura As Long
    ''' <summary>
    ''' These three totals are kept as strings rather than numbers, so any arithmetic on them needs
    ''' parsing, and the result depends on the number format of the text they receive; they stay
    ''' Nothing until assigned.
    ''' </summary>
    Private totreg As String
    Private totregdto As String
    Private totivareg As String
    ''' <summary>
    ''' Defaults to False, so the form starts in its non-gift mode unless this is set before use.
    ''' </summary>
    Private esTicketRegalo As Boolean

    ''' <summary>
    ''' Container used by the designer convention for components that must be disposed with the
    ''' form; it remains Nothing until created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses; Friend makes
    ''' them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdVolver As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents grid_TicketRegalo As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These named columns are typed as text or checkbox columns, so a cell in a checkbox column
    ''' holds a Boolean-like value, while a cell in a text column holds whatever value is stored in
    ''' it.
    ''' </summary>
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codHijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents borrar_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tienda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents presupuesto_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFacturaPack_Consumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tallaColor As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Columns whose names carry only a type and a number; the code here gives no hint of their
    ''' contents, so look at where they are bound before changing them.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdComTicketRegalo As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    ''' <summary>
    ''' frComentario groups the accept and cancel buttons with txtComentario and its labels as one
    ''' panel.
    ''' </summary>
    Friend WithEvents frComentario As Panel
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents txtComentario As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' Controls whose types come from the BotonAyuda and LocucionVoz libraries rather than from
    ''' System.Windows.Forms.
    ''' </summary>
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz

    ''' <summary>
    ''' Public field that stays Nothing until some caller assigns a list, so reading or adding to it
    ''' first raises a NullReferenceException.
    ''' </summary>
    Public listaProductos As List(Of String)
End Class
