' Searches, filters and maintains the services grid, and builds the section buttons that drive it.
' OnSearchClick takes a two-part result from the search dialog, clears the section filter and
' selects the first matching row through BuscarEnGrid. LoadSections reads the Seccion table and
' fills two button panels. Buttons on the first panel filter the grid through OnSectionClick.
' Buttons on the maintenance panel only record the chosen section in lblSeccionSeleccionada
' through OnSectionMaintenanceClick. PickColor and DeleteService write to the same form state and
' enter edit mode or reload the grid.
Imports Utilidades
Imports PanelTactil
Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Declaración Variables"

#End Region

#Region "Búsqueda"
    ''' <summary>
    ''' Matching is a case-insensitive substring test (IndexOf &gt;= 0), so "ab" matches "CAB". With
    ''' no Columna every cell of every row is scanned. With Columna only that column is tested, and
    ''' a non-empty Columna2 adds a second test with TextoABuscar2 that must also pass. Only the
    ''' first match in grid order is selected.
    ''' </summary>
    Public Function BuscarEnGrid(ByVal TextoABuscar As String, ByVal TextoABuscar2 As String, ByVal Columna As String, ByVal Columna2 As String, ByRef grid As DataGridView) As Boolean
        Dim Resultado As Boolean
        'Si se hace una búsqueda nueva, sin limpiar el cuadro de texto, que hacemos con las 'filas opacadas, otro día.
        Resultado = False
        ' Empty search text returns False before the grid's selection is touched.
        If TextoABuscar = String.Empty Then
            Return False
        Else
            'Buscamos en el grid
            If grid.RowCount = 0 Then
                Return False
            Else
                grid.ClearSelection()
                If Columna = String.Empty Then
                    ' Convert.ToString turns a null cell value into an empty string, so empty
                    ' cells simply fail to match.
                    Dim found = grid.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)(), Function(r, c) New With {.Row = r, .Cell = c}).Where(Function(t) Convert.ToString(t.Cell.Value).IndexOf(TextoABuscar, 0, StringComparison.InvariantCultureIgnoreCase) >= 0).[Select](Function(c) c.Row)
                    If found.Any Then
                        ' Selecting the row in this branch leaves Resultado False, so callers get
                        ' False even when a row was found.
                        grid.Rows(found.FirstOrDefault().Index).Selected = True
                    End If
                Else
                    Dim found As System.Collections.Generic.IEnumerable(Of DataGridViewRow)
                    If Columna2 <> String.Empty Then
                        found = From DataGridViewRow As DataGridViewRow In grid.Rows() Where DataGridViewRow.Cells(Columna).Value.ToString.IndexOf(TextoABuscar, 0, StringComparison.InvariantCultureIgnoreCase) >= 0 AndAlso DataGridViewRow.Cells(Columna2).Value.ToString.IndexOf(TextoABuscar2, 0, StringComparison.InvariantCultureIgnoreCase) >= 0
                    Else
                        found = From DataGridViewRow As DataGridViewRow In grid.Rows() Where DataGridViewRow.Cells(Columna).Value.ToString.IndexOf(TextoABuscar, 0, StringComparison.InvariantCultureIgnoreCase) >= 0
                    End If
                    If found.Any Then
                        grid.ClearSelection()
                        ' Setting CurrentCell moves the cursor to the found row, in the
                        ' BD_Col_Orden column.
                        grid.CurrentCell = grid_Servicios.Rows(found.FirstOrDefault.Index).Cells(BD_Col_Orden)
                        grid.Refresh()
                        Resultado = True
                    End If
                End If
            End If
        End If
        Return Resultado
    End Function

#End Region

#Region "Colores"
    Private Sub OnPickColorClick(sender As Object, e As EventArgs) Handles lblEjemploColor.Click, picImagen.Click
        PickColor()
    End Sub
    ''' <summary>
    ''' The chosen colour is kept in two forms: its ARGB integer as text in picImagen.Tag, and the
    ''' colour itself as picImagen.BackColor. The form enters edit mode only when both _canModify
    ''' and _changeModeEnabled are set.
    ''' </summary>
    Private Sub PickColor()
        Dim strColor As String
        Dim ColorBG As New ColorDialog

        If ColorBG.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ToArgb returns an Integer, which is converted to its decimal text. Opaque red, for
            ' example, becomes "-65536".
            strColor = ColorBG.Color.ToArgb
            ' A one-character text such as "0" is not stored and leaves the picture unchanged.
            If strColor.Length > 1 Then
                picImagen.Tag = strColor
                picImagen.BackColor = ColorBG.Color

                If _canModify AndAlso _changeModeEnabled Then
                    ModoCambios()
                End If
            End If
        Else
        End If
    End Sub
#End Region

#Region "Grid"

    ''' <summary>
    ''' The command text is sent to Update_BD_Local together with the modified-fields list joined
    ''' with _idServicio. The grid is then reloaded and the current service shown again, so the
    ''' display matches the updated data.
    ''' </summary>
    Private Sub DeleteService()
        Dim strProc As String

        strProc = "EXEC Actualizar_Servicios '" & Chr(34) & 0 & "¬"
        _database.Update_BD_Local("Servicio", strProc, _nombreImpuestoAdicional, _impuestoAdicional, Str_Campos_Modificados_Servicios & _idServicio, True, 0, "", "", _primerCodigoCliente)
        cargarGridServicios()
        MostrarServicio()
    End Sub
    Private Sub OnSearchClick(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        Dim Busq As New Buscar.Servicios
        Dim strBusq As String

        ' Any result other than vbBusquedaCancelada is split on "¬" and must hold at least two
        ' parts.
        strBusq = Busq.Buscar(_accessConnection)
        If strBusq <> Constantes.vbBusquedaCancelada Then
            ' vbBusquedaCancelada is the same filter value the "all" section button applies, so
            ' the search runs over every service rather than the selected section.
            Filtrar_DataGridView(Constantes.vbBusquedaCancelada, _servicesBindingSource, Me.grid_Servicios)
            Dim strTextoABuscar As String = Split(strBusq, "¬")(0)
            Dim strTextoABuscar2 As String = Split(strBusq, "¬")(1)
            BuscarEnGrid(strTextoABuscar, strTextoABuscar2, NombreCampoCodigo, Constantes.Servicios_NombreCampoCodigoSeccion, grid_Servicios)
            MostrarServicio()
        End If
    End Sub

#End Region

#Region "Secciones"

    ''' <summary>
    ''' Pos starts at 1, so the "all" button gets palette index 1 and fr_Zoom3's colour. For the
    ''' first section record, the filter button uses index 2 and the maintenance button index 1,
    ''' when the section has no stored colour.
    ''' </summary>
    Private Sub LoadSections()
        Dim Pos As Integer = 1
        Dim lstSecciones As New List(Of Object)
        Dim lstSeccionesMto As New List(Of Object)
        Dim dr As DataTableReader
        Dim Sql As String

        Sql = "SELECT * FROM Seccion ORDER BY Código"
        dr = _database.ConsultaBD_DataTableReader(Sql)

        ' objpanel_Secc is a form field and is reassigned for every button created here.
        objpanel_Secc = New ObjetoPanel

        Dim argBackColor = Pos Mod 8
        objpanel_Secc.VisibleLabel = VisibleLbl
        objpanel_Secc.ColorBoton = GetButtonColor(argBackColor)
        objpanel_Secc.ColorMarcoBoton = _buttonBorderColor
        objpanel_Secc.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel_Secc.ColorLetraLabel = lblTitulo.ForeColor
        objpanel_Secc.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel_Secc.FuenteTextoBoton = New Font("Arial Narrow", TamañoFuente, FontStyle.Regular)
        objpanel_Secc.TextoBoton = TOS_Todos
        objpanel_Secc.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ' A Valor of Nothing is how both click handlers recognise the "all" button.
        objpanel_Secc.Valor = Nothing
        AddHandler objpanel_Secc.ClickBoton, AddressOf OnSectionClick
        lstSecciones.Add(objpanel_Secc)

        Pos += 1
        While dr.Read
            Dim Sec As New SectionRecord(dr(NombreCampoCodigo).ToString, dr(NombreCampoDescripcion).ToString, dr(sys_NombreCampoNombre_Archivo).ToString, dr(sys_NombreCampoRuta_Archivo).ToString, dr(NombreCampoColor).ToString)
            objpanel_Secc = New ObjetoPanel
            objpanel_Secc_Mto = New ObjetoPanel

            objpanel_Secc = CrearObjetoPanel(Sec, Pos, TamanoFuente_Secciones)
            ' Maintenance buttons use a fixed font size of 12 and a position one lower. The
            ' maintenance panel has no "all" button, so its first section starts at index 1.
            objpanel_Secc_Mto = CrearObjetoPanel(Sec, Pos - 1, 12)
            objpanel_Secc.ColorMarcoBoton = _buttonBorderColor
            objpanel_Secc_Mto.ColorMarcoBoton = _buttonBorderColor

            AddHandler objpanel_Secc.ClickBoton, AddressOf OnSectionClick
            AddHandler objpanel_Secc_Mto.ClickBoton, AddressOf OnSectionMaintenanceClick
            lstSecciones.Add(objpanel_Secc)
            lstSeccionesMto.Add(objpanel_Secc_Mto)
            Pos += 1
        End While

        ' Each panel displays its list in the order it was built, which is the order of Código.
        panelSecciones.MostrarLista(lstSecciones)
        panelSeccionesMto.MostrarLista(lstSeccionesMto)
    End Sub

    ''' <summary>
    ''' When FourthValue is non-empty it must be numeric ARGB text. Its alpha is replaced by
    ''' InStrColorBoton. Otherwise the colour comes from the palette at i Mod 8, so i = 10 gives
    ''' index 2 and fr_Zoom2.
    ''' </summary>
    Public Function CrearObjetoPanel(ByVal valor As Object, ByVal i As Integer, ByVal tamLetra As Integer) As ObjetoPanel
        Dim param As Integer
        Dim AcBt As New ObjetoPanel
        Dim datos As SectionRecord
        datos = CType(valor, SectionRecord)

        AcBt = New ObjetoPanel
        AcBt.VisibleLabel = VisibleLbl
        If datos.FourthValue.Length > 0 Then
            AcBt.ColorBoton = System.Drawing.Color.FromArgb(InStrColorBoton, System.Drawing.Color.FromArgb(CType(datos.FourthValue, Int32)))
        Else
            param = (i Mod 8)
            AcBt.ColorBoton = GetButtonColor(param)
        End If

        AcBt.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        AcBt.ColorLetraLabel = lblTitulo.ForeColor
        AcBt.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        AcBt.FuenteTextoBoton = New Font("Arial Narrow", tamLetra, FontStyle.Bold)
        AcBt.TextoBoton = datos.SecondValue
        AcBt.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        AcBt.Valor = datos
        Return AcBt
    End Function
    ''' <summary>
    ''' Indices 0 to 3 map to fr_Zoom4 down to fr_Zoom1. Any other index, including 4 to 7 from Mod
    ''' 8, returns the default empty Color.
    ''' </summary>
    Private Function GetButtonColor(ByVal indice As Object) As Color
        Select Case indice
            Case 0
                Return fr_Zoom4.BackColor
            Case 1
                Return fr_Zoom3.BackColor
            Case 2
                Return fr_Zoom2.BackColor
            Case 3
                Return fr_Zoom1.BackColor
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' e carries the clicked ObjetoPanel. The section code is kept in _selectedSection and used as
    ''' the grid filter, and the label shows the description or is blank for "all".
    ''' </summary>
    Private Sub OnSectionClick(ByVal sender As Object, ByVal e As Object)
        Dim objPanel As ObjetoPanel = New ObjetoPanel
        objPanel = CType(e, ObjetoPanel)
        Dim codigo_Seccion As String
        'Si el Valor del Objeto es Nothing es porque (Todos). Se crea en el método LoadSections()
        If objPanel.Valor Is Nothing Then
            codigo_Seccion = Constantes.vbBusquedaCancelada
            lblSeccion.Text = ""
        Else
            Dim Datos As SectionRecord = CType(objPanel.Valor, SectionRecord)
            codigo_Seccion = Datos.FirstValue
            lblSeccion.Text = Datos.SecondValue
        End If

        _selectedSection = codigo_Seccion
        Filtrar_DataGridView(_selectedSection, _servicesBindingSource, Me.grid_Servicios)

    End Sub
    ''' <summary>
    ''' Unlike OnSectionClick, this leaves the grid unfiltered. The code goes in the label's Tag and
    ''' the description in its Text.
    ''' </summary>
    Private Sub OnSectionMaintenanceClick(ByVal sender As Object, ByVal e As Object)
        Dim objPanel As ObjetoPanel = New ObjetoPanel
        objPanel = CType(e, ObjetoPanel)
        'Si el Valor del Objeto es Nothing es porque (Todos). Se crea en el método LoadSections()
        If objPanel.Valor Is Nothing Then
            lblSeccionSeleccionada.Text = ""
            lblSeccionSeleccionada.Tag = Constantes.vbBusquedaCancelada
        Else
            Dim Datos As SectionRecord = CType(objPanel.Valor, SectionRecord)
            lblSeccionSeleccionada.Tag = Datos.FirstValue
            lblSeccionSeleccionada.Text = Datos.SecondValue
        End If

    End Sub
#End Region

End Class
