<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AltaBono
     Inherits System.Windows.Forms.Form

    Dim _accessMode As String
    Dim _anchoFormulario As Double
    Dim _altoFormulario As Double

    Private Shared _defaultInstance As frm_AltaBono

    ''' <summary>Requerido por el Diseñador de Windows Forms</summary>
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Public WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Public WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Public WithEvents lblTitulo As System.Windows.Forms.Label
    Public WithEvents Bandera As System.Windows.Forms.PictureBox
    Public WithEvents cmdEliminar As System.Windows.Forms.Button
    Public WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Public WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.Panel
    Public WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Public WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Public WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Public WithEvents fr_cabecera As System.Windows.Forms.Panel
    Public WithEvents frServicios As System.Windows.Forms.Panel
    Public WithEvents frTactil As System.Windows.Forms.Panel

    Friend WithEvents panelServicios As PanelTactil.PanelTactil
    Public WithEvents cmdBuscarServicios As System.Windows.Forms.Button
    Public WithEvents frLista As System.Windows.Forms.Panel
    Public WithEvents gridServicios As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdBuscarClientes As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents btnTactil As System.Windows.Forms.Button
    Public WithEvents btnLista As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents gridConsumos As System.Windows.Forms.DataGridView
    Public WithEvents cmdBonosActivos As System.Windows.Forms.Button
    Public WithEvents cmdHistorico As System.Windows.Forms.Button
    Public WithEvents cmdCaducados As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaCliente As System.Windows.Forms.TextBox
    Friend WithEvents gridBonos As System.Windows.Forms.DataGridView
    Friend WithEvents panelSecciones As PanelTactil.PanelTactil
    Public WithEvents lblNomSeccion As System.Windows.Forms.Label
    Public WithEvents codigocliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents nombreserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents precioserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombrecliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents nombreservicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents nombreempleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents sesiones As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents codservicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents codfpago As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents sesionesutilizadas As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents fpago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdModificarBono As System.Windows.Forms.Button
    Public WithEvents cmdDevolucion As System.Windows.Forms.Button
    Public WithEvents cmdProgramarCitas As System.Windows.Forms.Button
    Public WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Public WithEvents empleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents indice As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents fechaconsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Dim _accentColor As Drawing.Color
    Dim _displayMode As Integer
    Friend WithEvents objpanel_Secc As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Serv As PanelTactil.ObjetoPanel

    Dim _pageIndex As Integer
End Class
