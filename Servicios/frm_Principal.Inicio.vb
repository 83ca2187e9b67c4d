' Sets up the services form. Both constructors store or work out the connection, disk and
' processor, open the reports connection, read the database name into _taxText, then call
' lanzarPrincipal and ApplyLanguageTranslation. On Load the connection is wrapped in ConexionBD,
' and PantallaInicial uses that wrapper to load tax settings, service defaults and sections, fill
' the services grid and show the current service. The navigation buttons move the grid's current
' cell and call MostrarServicio again, so the detail view follows the grid.
Imports PanelTactil
Imports Utilidades

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used when the caller already holds an open connection, disk, processor, resizer and
    ''' language. The fields are assigned before the helper calls so those calls can use them.
    ''' </summary>
    Sub New(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        InitializeComponent()
        PonerTextosCaptions()
        'Ponemos Las variables globales a No.Necesario para poder conectar con la base de datos
        _accessConnection = conexion
        _disk = disco
        _codeFilter = proc
        _resizer = tamaño
        _durationText = idiomaTrad
        'Tenemos que abrir una conexion a la base de datos de esta forma 
        _discoYProcesador = _disk + _codeFilter
        AbroConexionInformes()
        _taxText = obtenerNombreBD()
        'Ya tenemos el disco y el procesador picados
        lanzarPrincipal()
        ApplyLanguageTranslation()
    End Sub
    ''' <summary>
    ''' Standalone constructor. It has to obtain disk and processor and open the database file
    ''' itself, and it builds Redimensionar last from the fields as they stand after those calls.
    ''' </summary>
    Sub New()
        InitializeComponent()
        PonerTextosCaptions()
        'Hay que obtener de nuevo el disco y el procesador
        ObtenerDisco_Procesador(_disk, _codeFilter)
        _discoYProcesador = _disk + _codeFilter
        AbroConexionInformes()
        OpenDatabaseFile()
        _taxText = obtenerNombreBD()
        _resizer = New Redimensionar(_accessConnection, _disk, _codeFilter)

        lanzarPrincipal()
        ApplyLanguageTranslation()
    End Sub

    ''' <summary>
    ''' Reads only the first migration row and starts from TRUE with an empty name. With no row, or
    ''' with a type other than the three handled, that default stays. A null or empty type gives
    ''' FALSE. "ADICIONAL" or "OTROS" gives TRUE and takes the name from the migration row.
    ''' </summary>
    Sub CargarDatosMigracion()
        _nombreImpuestoAdicional = ""
        _impuestoAdicional = TRUE_G
        'Cargo los tipos de impuestos adicionales del servicio
        Dim drm As DataTableReader = _database.ConsultaBD_DataTableReader(T_MIGRACION)
        If drm.Read Then
            If IsDBNull(drm(C_MIGRACION_TIPO_IMP_OAD)) Then
                _impuestoAdicional = FALSE_G
                _nombreImpuestoAdicional = ""
            Else
                If drm(C_MIGRACION_TIPO_IMP_OAD) = "" Then
                    _impuestoAdicional = FALSE_G
                    _nombreImpuestoAdicional = ""
                End If
                If drm(C_MIGRACION_TIPO_IMP_OAD) = "ADICIONAL" Then
                    _impuestoAdicional = TRUE_G
                    _nombreImpuestoAdicional = drm(C_MIGRACION_NOMBRE_OAD)
                End If
                If drm(C_MIGRACION_TIPO_IMP_OAD) = "OTROS" Then
                    _impuestoAdicional = TRUE_G
                    _nombreImpuestoAdicional = drm(C_MIGRACION_NOMBRE_OAD)
                End If

            End If
        End If
    End Sub

    Private Sub OnExitClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' This is cleared before Close so the next Instance builds a new window.
        _currentInstance = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' _database must exist before PantallaInicial, because every loader it calls queries through
    ''' it.
    ''' </summary>
    Private Sub OnFormLoaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _database = New Utilidades.ConexionBD(_accessConnection)
        _licenseManager = New Utilidades.Utilidades1(_database, _disk, _codeFilter, _taxText, System.Windows.Forms.Application.StartupPath)
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' The loaders run in sequence: tax settings and defaults first, then sections, then the grid,
    ''' and MostrarServicio last so it sees a filled grid.
    ''' </summary>
    Sub PantallaInicial()
        'Ponemos el color de los botones de voz mini
        LocucionVozMini1.ColorFondoBoton = _colorizer.ObtenerColor_Barras
        _buttonBorderColor = _colorizer.ObtenerColor_MarcoBoton

        CargarDatosMigracion()

        CargarDatosIniciales()

        LoadSections()

        cargarGridServicios()

        MostrarServicio()

        If _variosImpuestos Then
            Label8.Visible = FALSE_G
            txtSegundoImpuesto.Visible = FALSE_G
            Label7.Visible = FALSE_G
        Else
            Label8.Visible = FALSE_G
            txtSegundoImpuesto.Visible = FALSE_G
            Label7.Visible = FALSE_G
        End If

        ' A database name containing "_B" hides Frame4.
        If _taxText.Contains("_B") Then
            Frame4.Visible = False_G
        End If
    End Sub

    ''' <summary>
    ''' Each query reads only its first row, so the fields keep their previous values when a table
    ''' is empty.
    ''' </summary>
    Sub CargarDatosIniciales()

        Dim drx As DataTableReader = _database.ConsultaBD_DataTableReader(T_SERVICIO)
        If drx.Read Then
            ' IIf evaluates both branches and returns Object, so the comparison is normalised to
            ' the TRUE_G/FALSE_G constants.
            _ivaIncluido = IIf(drx(C_SERVICIO_BIVA) = True_G, True_G, False_G)
            _importeImpuestoSeguro = IIf(drx(C_SERVICIO_BIMPORTEIMPUESTOSEGURO) = True_G, True_G, False_G)
            ' A null tax type falls back to IVA_POR_DEFECTO, and a null tax name falls back to
            ' "IGIC" below.
            _tipoIva = IIf(IsDBNull(drx(C_SERVICIO_TIPOIVA)), IVA_POR_DEFECTO, drx(C_SERVICIO_TIPOIVA))
        End If

        drx = _database.ConsultaBD_DataTableReader(T_migracion_facturar)
        If drx.Read Then
            _variosImpuestos = drx(C_MIGRACION_FACTURAR_VARIOS_IMPUESTOS)
            _nombreImpuesto = IIf(IsDBNull(drx(C_MIGRACION_FACTURAR_NOMBRE_IMPUESTO_PRO)), "IGIC", drx(C_MIGRACION_FACTURAR_NOMBRE_IMPUESTO_PRO))
        End If

        ' The services table name is the first seven characters of _taxText plus "_SER"; for
        ' example, "ABCDEFGHIJ" gives "ABCDEFG_SER". The smallest client code is stored.
        drx = _database.ConsultaBD_DataTableReader(SELECT_MIN + C_SERVICIO_CODIGOCLIENTE + FROM + Mid(_taxText, 1, 7) + "_SER")
        If drx.Read Then
            _primerCodigoCliente = drx(C_SERVICIO_CODIGOCLIENTE)
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid from the same per-database services table, ordered by service code.
    ''' </summary>
    Sub cargarGridServicios()
        Dim SelecServ As String = SELECT_ALL + FROM + Mid(_taxText, 1, 7) + "_SER" + ORDER_BY + C_SERVICIO_CODIGOSERVICIO
        Dim dataA_serv As New OleDb.OleDbDataAdapter(SelecServ, _accessConnection)
        ' Reset drops earlier tables so repeated calls do not stack data. The grid and the binding
        ' source then share one DataTable.
        _dataSet.Reset()
        dataA_serv.Fill(_dataSet, NOMBRE_GRID_SERVICIO)
        grid_Servicios.DataSource = _dataSet.Tables(NOMBRE_GRID_SERVICIO)
        _servicesBindingSource.DataSource = _dataSet.Tables(NOMBRE_GRID_SERVICIO)

        Dim i As Integer
        ' Columns from index 10 on are shown, except the four net and sale amount columns, matched
        ' case-insensitively. The first ten columns keep their designer visibility.
        For i = 10 To grid_Servicios.Columns.Count - 1
            grid_Servicios.Columns(i).Visible = TRUE_G
            If LCase(grid_Servicios.Columns(i).Name) = "importe_neto_unitario" Or LCase(grid_Servicios.Columns(i).Name) = "importe_neto_total" Or LCase(grid_Servicios.Columns(i).Name) = "importe_venta_total" Or LCase(grid_Servicios.Columns(i).Name) = "importe_venta_unitario" Then
                grid_Servicios.Columns(i).Visible = FALSE_G
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the budget help key when this is the budget form. The help file name is the lowercased
    ''' title, with the reservation text swapped for its help key.
    ''' </summary>
    Private Sub OnHelpClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click
        Dim NOMBRE_PREV As String = HK_Def
        If _taxText = FORMULARIO_PRESUPUESTO_N Then
            NOMBRE_PREV = HK_PRESUPUESTO
        End If
        _resizer.AbrirAyuda(NOMBRE_PREV, System.Windows.Forms.Application.StartupPath + SUBRUTA_HK + LCase(Replace(lblTitulo.Text, FORMULARIO_RESERVA, HK_RESERVA)))
    End Sub

    ''' <summary>
    ''' Opens the regional settings form non-modally with the same connection and settings.
    ''' </summary>
    Private Sub OnConfigClicked(sender As Object, e As EventArgs) Handles Bandera.Click
        Dim frm = New ConfRegional.frm_Principal(_accessConnection, _disk, _codeFilter, _resizer, _durationText)
        frm.Show()
    End Sub

    ''' <summary>
    ''' With no current row it goes to row 0. Otherwise it moves one down and clamps to the last
    ''' row: with 5 rows and the cursor on index 4, i becomes 5 and is set back to 4.
    ''' </summary>
    Private Sub OnNextRowClicked(sender As Object, e As EventArgs) Handles cmdSiguiente.Click
        If grid_Servicios.RowCount > 0 Then
            Dim i As Long = Nothing
            If grid_Servicios.CurrentRow Is Nothing Then
                i = 0
            Else
                i = grid_Servicios.CurrentRow.Index() + 1
            End If

            If (i < grid_Servicios.Rows.Count) = FALSE_G Then
                i = grid_Servicios.Rows.Count - 1
            End If
            grid_Servicios.ClearSelection()
            grid_Servicios.CurrentCell = grid_Servicios.Rows(i).Cells(CODIGO_SER_N)
            grid_Servicios.Refresh()
            MostrarServicio()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last row and refreshes the detail view; nothing happens on an empty grid.
    ''' </summary>
    Private Sub OnLastRowClicked(sender As Object, e As EventArgs) Handles cmdUltimo.Click
        If grid_Servicios.RowCount > 0 Then
            grid_Servicios.ClearSelection()
            grid_Servicios.CurrentCell = grid_Servicios.Rows(grid_Servicios.RowCount - 1).Cells(CODIGO_SER_N)
            grid_Servicios.Refresh()
            MostrarServicio()
        End If
    End Sub

    ''' <summary>
    ''' Moves one row up and clamps at 0, so pressing it on the first row stays on the first row.
    ''' </summary>
    Private Sub OnPreviousRowClicked(sender As Object, e As EventArgs) Handles cmdAnterior.Click
        If grid_Servicios.RowCount > 0 Then
            Dim i As Long = Nothing
            If grid_Servicios.CurrentRow Is Nothing Then
                i = 0
            Else
                i = grid_Servicios.CurrentRow.Index() - 1
                If i < 0 Then
                    i = 0
                End If
            End If
            grid_Servicios.ClearSelection()
            grid_Servicios.CurrentCell = grid_Servicios.Rows(i).Cells(CODIGO_SER_N)
            grid_Servicios.Refresh()
            MostrarServicio()
        End If
    End Sub
End Class
