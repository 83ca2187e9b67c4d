Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ' The four sections whose items the till sells; SalesGlobals.CurrentSection holds the current one.
    Friend Const CONST_SECCION_SERVICIOS As String = "Servicios"
    Friend Const CONST_SECCION_PRODUCTOS As String = "Productos"
    Friend Const CONST_SECCION_FAMILIAS As String = "Familias"
    Friend Const CONST_SECCION_PACK As String = "Pack"
    ' The same sections as LoadSections names them.
    Friend Const Vis_Servicios As String = CONST_SECCION_SERVICIOS
    Friend Const Vis_Productos As String = CONST_SECCION_PRODUCTOS
    Friend Const Vis_Familias As String = CONST_SECCION_FAMILIAS
    Friend Const Vis_Pack As String = CONST_SECCION_PACK

    ''' <summary>The alpha of the section and item tile colours: opaque.</summary>
    Friend Const COLOR_AMARILLO As Integer = 255
    ''' <summary>The width value of an item that is not a product.</summary>
    Friend Const CONST_IVA As Double = 0
    ''' <summary>The section tag that names no section: the items are loaded with no filter.</summary>
    Friend Const CONST_CLIENTE_ELIMINADO As String = "-1"

    ' The program packages whose menus ApplyMenuLayout changes (UserRole is the upper-cased name
    ' of the database).
    Friend Const Pq_Consulta As String = "CONSULTA"
    Friend Const Pq_Profesional As String = "PROFESIONAL"
    Friend Const Pq_PD As String = "PD"

    ''' <summary>Joins the customer, the note's id and its text in the note being edited.</summary>
    Friend Const Separador As String = "|"

    ''' <summary>The customer card: the customer's row by code, its columns below.</summary>
    Friend Const consFichaClientes As String = "SELECT * FROM Clientes WHERE Codigo = "
    Friend Const col_ciudad As String = "Ciudad"
    Friend Const col_Nombre As String = "Nombre"
    Friend Const col_Apellidos As String = "Apellidos"
    Friend Const col_Barrio As String = "Barrio"
    Friend Const col_DatosFactElec As String = "DatosFactElec"
    Friend Const col_bonificaciones As String = "DINERO_DEPOSITO"
    Friend Const col_PorcDescuento As String = "PorcDescuento"
    ' The columns of the notes grid (lb_Observaciones) as FillAgendaGrid fills it: the grid's own
    ' text, the note's id, the whole text and the customer.
    Friend Const col_Observacion As Integer = 3
    Friend Const col_id_observacion As Integer = 2
    Friend Const col_id_cliente As Integer = 4

    ' Texts and values of the notes and messages that the source does not hold: empty.
    Private ReadOnly lblObserva As String = ""
    Private ReadOnly lblDesc As String = ""
    Private ReadOnly txt20 As String = ""
    Private ReadOnly lblAviso As String = ""
    Private ReadOnly msgTitulo As String = ""
    Private ReadOnly stBono As String = ""
    Private ReadOnly EsSalon As Boolean = False
    Private ReadOnly EvroRia As Long = 0

    ''' <summary>The height kept under the pickers for the customer display strip.</summary>
    Private _alturavisor As Integer = 0
    ''' <summary>The text typed in the item search.</summary>
    Private TextoBuscar As String = ""

    ''' <summary>The employees of the item being sold, as the employee picker gives them.</summary>
    Private Function ResolveSaleEmployees(valor As Object) As List(Of Object)
        Return ObtenerEmpleadoVenta()
    End Function

    ''' <summary>Whether the item sold is a voucher or pack consumption, which needs a customer.</summary>
    Private Function ShowBonusConsumption(valor As Object) As Boolean
        Return SalesGlobals.CurrentSection = CONST_SECCION_PACK
    End Function

    ''' <summary>The employee chosen in the picker becomes the till's: its name shows and its entry is kept on the label.</summary>
    Private Sub _CambioEmpleado(empleado As SalesGlobals.EmployeeEntry)
        lbl_Empleado.Text = Trim(empleado.Name & " " & empleado.Surname)
        lbl_Empleado.Tag = empleado
        If IO.File.Exists(empleado.ImagePath) Then imgEmp.Image = Image.FromFile(empleado.ImagePath)
        tmrEmpleado.Enabled = True
    End Sub

    ''' <summary>A sale loaded from the active ones brings its employee back to the till.</summary>
    Private Sub TratarEmpleado(empleado As SalesGlobals.EmployeeEntry)
        If empleado IsNot Nothing Then _CambioEmpleado(empleado)
    End Sub

    ''' <summary>Sets the panel that the tmrModificarVenta timer moves to and fro, starting to the right.</summary>
    Private Sub Mover(panel As Panel)
        _floatingPanel = panel
        _floatingPanelMovesRight = True
    End Sub

    ''' <summary>A literal of the program's language table by its number; the table is not in the source, so it is empty.</summary>
    Private Function ObtenerLiteral(numero As Integer) As String
        Return ""
    End Function

    ''' <summary>Rebuilds the touch panels (sections and their items) in the current colours.</summary>
    Private Sub paneles_tactil_principal()
        LoadSections()
    End Sub

    ''' <summary>The pointer moving over an item tile: the tile's item name shows in the item label.</summary>
    Private Sub PanelRegalos_MouseMouveBoton(sender As Object, e As MouseEventArgs)
        Dim tile = TryCast(sender, PanelTactil.ObjetoPanel)
        If tile IsNot Nothing AndAlso TypeOf tile.Valor Is SalesGlobals.ProductLine Then lblDescItem.Text = CType(tile.Valor, SalesGlobals.ProductLine).Name
    End Sub
End Class
