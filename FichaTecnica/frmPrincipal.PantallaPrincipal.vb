' Main window of the technical-sheet program. A constructor stores or opens the database
' connection, opens the report connection, reads the database name and calls lanzarPrincipal. Load
' rebuilds the ConexionBD wrapper and calls PantallaInicial, which loads the title, migration
' data, colours and combos. Four option buttons each hide every panel, show their own panel and
' start a timer. The timer widens the pressed button and restores the previously pressed one,
' tracked in botonPulsado and botonUltimo.
Imports ConfRegional
Imports Utilidades

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Dim botonPulsado As Button
    ''' <summary>
    ''' Starting width of the option buttons, taken from cmdCaracteristicas in PantallaInicial; the
    ''' timer gives this width back to the previously pressed button.
    ''' </summary>
    Dim anchoBtonPulsado As Long
    Dim botonUltimo As Button
    Dim _ConexionBD As ConexionBD
    Dim ModoEdicion_Anadir As Boolean = False

    Dim numFichaTec As String = ""
    Dim CodigoProducto As Long = 0
    Dim CodigoFichaTec As Long = 0
    Dim codigoMoldeado As Long = 0
    Dim esDelegacion As Boolean = False
    Dim colorFicha As String = ""
    Dim colorDiseño As String = ""
    Dim colorBase As String = ""

    Dim TecnicoReporte As Integer = 0

    Dim _conexion As OleDb.OleDbConnection
    Dim colorSelecControl As Colorear

    Dim parametrosCTR As New VariablesIniciales
    Dim codigoEmp As Long = 0

    Dim _nombre_disco As String
    Dim _nombre_proc As String
    Dim _idiomaTrad As String
    ''' <summary>
    ''' Disk and processor names joined together; CargarDatosIniciales uses this value as the
    ''' product key when it reads the Productos table.
    ''' </summary>
    Dim _DiscoProc As String
    Dim NombreBBDD As String
    Dim _CodigoCliente As Long

    Dim strBBSistema As String = ""
    Dim CB2 As Boolean = False 'Si es Codigo de Barras 2

    Private Shared formprincipal As frmPrincipal

    ' añadido
    Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal codigocliente As Long, ByVal codigoEmpleado As Long)
        ' Takes a connection that is already open, plus the sizing, language, client and employee
        ' values, from the caller.
        MyBase.New()
        _conexion = conexion
        _ConexionBD = New ConexionBD(_conexion)
        _nombre_disco = disco
        _nombre_proc = proc
        _Redimensionar = tamaño
        _idiomaTrad = idiomaTrad
        _DiscoProc = _nombre_disco & _nombre_proc
        _CodigoCliente = codigocliente
        codigoEmp = codigoEmpleado
        AbroConexionInformes()
        NombreBBDD = obtenerNombreBD()
        lanzarPrincipal()

        ' LCase makes the check case-insensitive. If the connection string contains either of the
        ' two substrings, barcode mode 2 and the system database name are set.
        If LCase(_ConexionBD._conexion.ConnectionString).Contains("fabrica") Or LCase(_ConexionBD._conexion.ConnectionString).Contains("dordarix") Then
            CB2 = True
            strBBSistema = "Bbsistema"
        End If

    End Sub

    ' original
    Public Sub New()
        MyBase.New()

        ' Opens its own connection and sizing helper, and fixes the client code at 1.
        ObtenerDisco_Procesador(_nombre_disco, _nombre_proc)

        _ConexionBD = Utilidades.ConexionBD.AbrirConexion

        _conexion = _ConexionBD._conexion

        _Redimensionar = New Utilidades.Redimensionar(_conexion, _nombre_disco, _nombre_proc)

        _DiscoProc = _nombre_disco & _nombre_proc

        _CodigoCliente = 1

        Dim drE As DataTableReader
        AbroConexionInformes()
        NombreBBDD = obtenerNombreBD()
        ' The language defaults to "ESP". The first row of configuration code 9 overrides it
        ' unless its value is null.
        _idiomaTrad = "ESP"
        drE = _ConexionBD.ConsultaBD_DataTableReader("Select Valor From Configuracion Where Codigo = 9")
        If drE.Read Then
            _idiomaTrad = IIf(IsDBNull(drE.Item("Valor")), "ESP", drE.Item("Valor"))
        End If

        lanzarPrincipal()

        If LCase(_ConexionBD._conexion.ConnectionString).Contains("fabrica") Or LCase(_ConexionBD._conexion.ConnectionString).Contains("dordarix") Then
            CB2 = True 'Si es Codigo de Barras 2
            strBBSistema = "Bbsistema"
        End If

    End Sub

#End Region

#Region "Pantalla Principal"

    Private Sub Terminar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' Clears the shared form reference before closing.
        formprincipal = Nothing
        Me.Close()
    End Sub

    Private Sub frmPrincipal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Wraps _conexion again, so both constructors reach PantallaInicial with a wrapper over
        ' the same connection.
        _ConexionBD = New ConexionBD(_conexion)

        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        PonerTituloProgama()
        CargarDatosMigracion()
        CargarDatosIniciales()
        PonerImagenTop2()
        cargarCombosCaracteristicas()

        anchoBtonPulsado = cmdCaracteristicas.Width
        ' Starting with no pressed or previous button means the timer must not run until an option
        ' button has been clicked.
        botonPulsado = Nothing
        botonUltimo = Nothing

        ' Unlike the constructor check, this test is case-sensitive and uses the database name
        ' rather than the connection string.
        If NombreBBDD.Contains("fabrica") Then Me.Frame4.Visible = False
    End Sub

    Public Sub CargarDatosIniciales()
        Dim dr As DataTableReader
        ' Single quotes in the key are doubled so they stay inside the SQL literal. Only the first
        ' matching row is read. If no row matches, the colours stay empty and TecnicoReporte stays
        ' 0. Null columns become "" or 0.
        dr = _ConexionBD.ConsultaBD_DataTableReader("Select * From Delegaciones d Left Join Productos p on d.Delegacion = p.Delegacion Where Producto = '" & Replace(_DiscoProc, "'", "''") & "'")
        If dr.Read Then
            colorFicha = IIf(IsDBNull(dr.Item("ColorFicha")), "", dr.Item("ColorFicha"))
            TecnicoReporte = (IIf(IsDBNull(dr.Item("NumAutomaticoTecnico")), 0, dr.Item("NumAutomaticoTecnico")))
            colorDiseño = IIf(IsDBNull(dr.Item("ColorDiseño")), "", dr.Item("ColorDiseño"))
            colorBase = IIf(IsDBNull(dr.Item("ColorBase")), "", dr.Item("ColorBase"))
        End If
    End Sub

    Private Sub cmdManual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_Ayuda.Click
        ' The manual is opened only if a PDF named after the lower-cased window title exists in
        ' the startup folder.
        If System.IO.File.Exists(Application.StartupPath & "" & LCase(Replace(lblTitulo.Text, "", "")) & ".pdf") Then
            Dim manual As Process = System.Diagnostics.Process.Start(Application.StartupPath & "" & LCase(Replace(lblTitulo.Text, "", "")) & ".pdf")
        End If
    End Sub

    Private Sub cmdConfRegional_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Bandera.Click
        ' Opens the regional settings form without blocking, passing the same connection, names,
        ' sizing and language.
        Dim frmConfRegional As New frm_Principal(_conexion, _nombre_disco, _nombre_proc, _Redimensionar, _idiomaTrad)
        frmConfRegional.Show()

    End Sub

    Private Sub ConfirmarCerrar()

    End Sub


    Private Sub cmdBuscar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim cmd As Object = sender
        ' Late-bound on sender, so any control that has a BackColor can use this focus colour.
        cmd.BackColor = colorSelecControl.ObtenerColor_Foco
    End Sub

    Private Sub cmdBuscar_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim cmd As Object = sender
        cmd.BackColor = colorSelecControl.ObtenercolorTextBox
    End Sub

    Private Sub tmrMoverOpcion_tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMoverOpcion.Tick
        ' Each tick grows the pressed button by 150 and shrinks the previous one by 500, until the
        ' pressed button is wider than the gap to frOpciones. Example: Left 100, frOpciones.Left
        ' 1000, width 800 grows to 950. On the next tick 950 > 900, so the timer stops, the width
        ' is set to 750 and the previous button returns to anchoBtonPulsado.
        If botonPulsado.Width > (frOpciones.Left - botonPulsado.Left) Then
            tmrMoverOpcion.Enabled = False
            botonPulsado.Width = frOpciones.Left - botonPulsado.Left - 150

            If (botonUltimo Is Nothing) = False Then botonUltimo.Width = anchoBtonPulsado

        Else
            botonPulsado.Width = botonPulsado.Width + 150

            If (botonUltimo Is Nothing) = False Then botonUltimo.Width = botonUltimo.Width - 500

        End If
    End Sub

    Private Sub cmdCaracteristicas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaracteristicas.Click
        ' The old button must be saved before sender replaces it, or the timer could not restore
        ' its width.
        botonUltimo = botonPulsado
        botonPulsado = sender
        tmrMoverOpcion.Enabled = True
        OcultarFrames()
        frCaracteristicas.Visible = True
        cbTextura.Focus()

    End Sub

    Private Sub cmdTrabajoColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrabajosColor.Click
        botonUltimo = botonPulsado
        botonPulsado = sender
        tmrMoverOpcion.Enabled = True
        OcultarFrames()
        frTrabajosColor.Visible = True

        ' Panels share the position of frCaracteristicas, so every option appears in the same
        ' place.
        frTrabajosColor.Top = frCaracteristicas.Top
        frTrabajosColor.Left = frCaracteristicas.Left

        cmdAceptarColor.Left = gridColor.Left
        cmdAceptarColor.Width = gridColor.Width

        CargarTrabajosColor()

        txtProducto.Focus()
    End Sub


    Private Sub cmdMoldeados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrabajosMoldeados.Click
        botonUltimo = botonPulsado
        botonPulsado = sender
        tmrMoverOpcion.Enabled = True
        OcultarFrames()
        frMoldeados.Visible = True

        frMoldeados.Left = frCaracteristicas.Left
        frMoldeados.Top = frCaracteristicas.Top

        ' The zone MF is selected first so that cargarDatosMoldeado loads data for a known zone.
        SeleccionarZonaMoldeada(cmdZonaMF, Nothing)

        cargarDatosMoldeado()
        txtTipoMolde.Focus()

        cmdEliminar.Visible = True
        cmdNuevoMoldeado.Visible = True
        cmdAceptarMoldeados.Visible = True

    End Sub

    Private Sub OcultarFrames()
        ' Hides all four panels so that each option handler then shows only its own.
        frCaracteristicas.Visible = False
        frTrabajosColor.Visible = False
        frMoldeados.Visible = False
        frObservaciones.Visible = False
    End Sub

    Private Sub cmdObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObservaciones.Click
        botonUltimo = botonPulsado
        botonPulsado = sender
        tmrMoverOpcion.Enabled = True
        OcultarFrames()
        frObservaciones.Visible = True
    End Sub
#End Region

End Class
