' Declares the state of a Windows Forms window: its grid, panel, button, text box, list box,
' picture box and label controls, plus private working values such as running totals, client and
' invoice identifiers, a loading flag and a binding source. Every control is held in a Friend
' WithEvents field, so event handlers can attach to it through Handles clauses and stay attached
' when the field is reassigned. The numeric, string and Boolean fields start at zero, Nothing or
' False until code in the class sets them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double is binary floating point, so decimal amounts such as 0.10 are stored approximately;
    ''' sums and equality tests between this value and TotalPagado can differ by tiny fractions.
    ''' </summary>
    Private PrecioTotal As Double
    Private TotalPagado As Double

    ''' <summary>
    ''' Starts as Nothing, so any member call on it needs an instance assigned first.
    ''' </summary>
    Private cn As Utilidades.Colorear

    ''' <summary>
    ''' A client code kept as text, alongside the Long codclienteseleccionado and idCliente declared
    ''' further down; converting between them needs a numeric string.
    ''' </summary>
    Private codigoCliente As String
    Private cargandoGrid As Boolean

    ''' <summary>
    ''' Shared, so one reference is held for the whole class rather than one per open window; it
    ''' stays Nothing until code assigns it and keeps that form reachable while set.
    ''' </summary>
    Private Shared instancia As frmClientesConDeuda

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let Handles clauses bind to these controls; assigning a new control to a
    ''' field moves its handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents frDeudas As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents ct_buscar_n As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grid_Deudas As System.Windows.Forms.DataGridView
    Friend WithEvents frMotivos As System.Windows.Forms.Panel
    Friend WithEvents grid_Motivos As System.Windows.Forms.DataGridView
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    ''' <summary>
    ''' Column objects for the grids; holding them as fields lets code reach a column by reference
    ''' instead of by index or name string.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Motivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpleadoMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frPagos As System.Windows.Forms.Panel
    Friend WithEvents txtPendientePago As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdVerTodos As System.Windows.Forms.Button
    Friend WithEvents cmdCobro As System.Windows.Forms.Button
    Friend WithEvents frModificarImporte As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptarImporte As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarImporte As System.Windows.Forms.Button
    Friend WithEvents frNuevoImporte As System.Windows.Forms.Panel
    Friend WithEvents txtImporteNuevo As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtPagado As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNomClienteMod As System.Windows.Forms.Label
    Friend WithEvents lblInfoModificar As System.Windows.Forms.Label
    Friend WithEvents cmdEliminarDeuda As System.Windows.Forms.Button
    Friend WithEvents cmdModificarDeuda As System.Windows.Forms.Button
    Friend WithEvents lblInfoEliminar As System.Windows.Forms.Label
    Friend WithEvents fechapago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importePagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empleadoPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents formaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_pago As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Image columns show a picture per row, so clicks on them arrive as cell events on the owning
    ''' grid rather than as button events.
    ''' </summary>
    Friend WithEvents Modificar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Reimprimir As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enviar As System.Windows.Forms.DataGridViewImageColumn

    ''' <summary>
    ''' Long is 64-bit, so these identifiers hold values beyond the Integer range without overflow.
    ''' </summary>
    Private idCliente As Long
    Private idFact As Long
    ''' <summary>
    ''' A BindingSource sits between a grid and its data, giving currency, filtering and sorting
    ''' over the bound list; it is Nothing until created.
    ''' </summary>
    Private objDeudas As BindingSource

    ''' <summary>
    ''' A numeric counterpart to the string codigoCliente field; both may need updating together
    ''' when the selected client changes.
    ''' </summary>
    Private codclienteseleccionado As Long
    ''' <summary>
    ''' Another Double total, with the same approximate-decimal behaviour as PrecioTotal.
    ''' </summary>
    Private importePagarTotal As Double
    Private casa As String
End Class
