''' <summary>
''' Touch dialog that lets the cashier credit a sale to one employee, or to several when built for
''' multi-employee sales; the chosen entries are returned in Valor.
''' </summary>
Public Class frmEmpleados

#Region "Declaraciones"
    Private AnchoInicial As Double
    Private AltoInicial As Double
    Private VentasMultiEmp As Boolean
    Private Lupa As Boolean
    Private PanelesTactiles As List(Of Object)
    Private Theme As Utilidades.Colorear
    Public Valor As List(Of Object)

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)

        'Si esta en TRUE muestra la LUPA para buscar empleados en caso de estar desactivados o conflicto
        Lupa = False
        PanelesTactiles = App.SalesGlobals.LoadPanelItems(App.SalesGlobals.Database)
        Me.Valor = New List(Of Object)

        ' The assembly name runs straight into the full type name, so the colour settings are
        ' stored per form.
        Dim Config As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType.ToString
        Theme = New Utilidades.Colorear(App.SalesGlobals.DbConnection, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, Config)

        lanzarPrincipal(tamaño, posicion)

        EstablecerIdioma()

        Me.cmdSalir.Visible = True
        Me.VentasMultiEmp = False

    End Sub

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal VentasMultiEmpleado As Boolean)

        'Si esta en TRUE muestra la LUPA para buscar empleados en caso de estar desactivados o conflicto
        Lupa = False
        PanelesTactiles = App.SalesGlobals.LoadPanelItems(App.SalesGlobals.Database)
        Me.Valor = New List(Of Object)

        Dim Config As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType.ToString
        Theme = New Utilidades.Colorear(App.SalesGlobals.DbConnection, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, Config)

        lanzarPrincipal(tamaño, posicion)

        EstablecerIdioma()

        ' The exit button is hidden here, so Continuar is the only way to close with OK in this
        ' mode.
        If VentasMultiEmpleado = True Then
            Me.cmdContinuar.Location = Me.cmdSalir.Location
            Me.cmdContinuar.Visible = True
            Me.cmdSalir.Visible = False
        End If

        Me.VentasMultiEmp = VentasMultiEmpleado

    End Sub

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal VentasMultiEmpleado As Boolean, ByVal Lupa As Boolean)

        'Si esta en TRUE muestra la LUPA para buscar empleados en caso de estar desactivados o conflicto
        Me.Lupa = False
        PanelesTactiles = App.SalesGlobals.LoadPanelItems(App.SalesGlobals.Database)
        Me.Valor = New List(Of Object)

        Dim Config As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType.ToString
        Theme = New Utilidades.Colorear(App.SalesGlobals.DbConnection, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, Config)

        lanzarPrincipal(tamaño, posicion)

        EstablecerIdioma()

        If VentasMultiEmpleado = True Then
            Me.cmdContinuar.Location = Me.cmdSalir.Location
            Me.cmdContinuar.Visible = True
            Me.cmdSalir.Visible = False
        End If

        Me.VentasMultiEmp = VentasMultiEmpleado
        ' Set after lanzarPrincipal, but it is only read in Load, which runs once the form is
        ' shown.
        Me.Lupa = Lupa

    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        ' The controls only exist after this call, so Theme must already be built and nothing may
        ' touch a control earlier in the constructors.
        Call InitializeComponent()

        Theme.ColorearFormulario(Me)

        ' Scales the 1024x700 designer layout to the requested size; it has to run after
        ' InitializeComponent and before the position is set.
        App.SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Private Sub EstablecerIdioma()

        If App.SalesGlobals.BranchCode <> "es" Then 'Si no es castellano traducimos

            App.SalesGlobals.Languages.TraducirFormulario(App.SalesGlobals.DbConnection, Me)

        End If

    End Sub

#End Region

#Region "Programacion caja"

    ''    <summary>
    ''    salir
    ''    </summary>
    ''    <param name="sender"></param>
    ''    <param name="e"></param>
    ''    <remarks></remarks>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmEmpleados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If Lupa = True Then

            Me.Label3.Visible = True
            Me.Label10.Location = Me.Label3.Location
            Me.panelEmpleados.Top = Me.Label10.Top + Me.Label10.Height
            Me.cmdSalir.Image = App.ImageHolder.CurrentImage

            panelEmpleados.NumColumnasPanelInterno = 6
            panelEmpleados.NumFilasPanelInterno = 3

        End If

        Me.panelEmpleados.ColorActivado = App.SalesGlobals.UseBarcode
        Me.Panel3.BackColor = Me.fr_Empleados.BackColor
        Me.Panel3.Location = panelEmpleados.Location
        Me.Panel3.Width = panelEmpleados.Width
        ' Stretches the overlay down to the bottom of the exit button row.
        Me.Panel3.Height = (Me.cmdSalir.Top + Me.cmdSalir.Height) - Me.Panel3.Top
        RellenarCaja()

        If App.SalesGlobals.PanelItems.Count = 1 Then
            Me.Panel3.Visible = True
        End If

    End Sub


    Private Sub RellenarCaja()

        Dim elemento As PanelTactil.ObjetoPanel

        For Each elemento In PanelesTactiles

            elemento.MostrarImagen = (App.SalesGlobals.UseBarcode = True)

            'A&ntilde;adimos a cada elemento el codigo para que se active cuando toquemos sobre cada elemento que contiene el panel
            AddHandler elemento.ClickBoton, AddressOf EmpleadoSeleccionado

        Next

        'En este metodo cargamos los objetos con su configuracion en el panel para mostrarlos en pantalla
        Me.panelEmpleados.MostrarLista(PanelesTactiles)

    End Sub

    Private Sub EmpleadoSeleccionado(ByVal sender As Object, ByVal e As PanelTactil.ObjetoPanel)

        'En esta clase objeto empleado cargaremos el objeto que se ha seleccionado en el panel para obtener toda su informacion

        ' Throws InvalidCastException if the tile's value is not an EmployeeEntry.
        Dim empleado As App.SalesGlobals.EmployeeEntry = CType(e.Valor, App.SalesGlobals.EmployeeEntry)
        ' No duplicate check: tapping the same tile twice adds the same employee twice. In single
        ' mode the dialog closes after the first tap, so OK returns exactly one entry.
        Valor.Add(empleado)

        If Me.VentasMultiEmp = False Then

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Else

            'Como hay que devolver una lista de empleados emp seleccionados vamos recogiendo de forma acumulativa los 
            'empleados seleccionados al abierto el FrmEmpleados al que le llamen
            Me.lblEmpSeleccionados.Visible = True
            ' Each tap appends the name plus the first two letters of the surname, e.g. "Ana Ruiz"
            ' adds "Ana Ru ".
            Me.lblEmpSeleccionados.Text = Me.lblEmpSeleccionados.Text & empleado.Name & " " & Microsoft.VisualBasic.Strings.Left(empleado.Surname, 2) & " "

        End If

    End Sub

    Private Sub cmdContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinuar.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    Private Sub panelEmpleados_ColorActivadoChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelEmpleados.ColorActivadoChanged
        ' VB turns the Boolean into "True" or "False", giving for example Activado='True'.
        Dim SQL As String = "Activado='" & panelEmpleados.ColorActivado & "'"

        App.SalesGlobals.Database.Update_BD_Local("Caja", SQL, App.SalesGlobals.Comment, App.SalesGlobals.UseRemoteSync, "", False, "", "", "", 0)
        ' Updated after the write so the next dialog starts tiles with or without images to match.
        App.SalesGlobals.UseBarcode = panelEmpleados.ColorActivado
    End Sub

    Private Sub cmdAbrirEmpleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbrirEmpleados.Click

        Dim Principal As Empleados.frm_Principal = Empleados.frm_Principal.Instance(App.SalesGlobals.DbConnection, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, App.SalesGlobals.Resizer, App.SalesGlobals.BranchCode)

        Principal.Show()
        ' Abort tells the caller that staff management was opened and no employee was chosen.
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort

        Me.Close()

    End Sub

#End Region


End Class
