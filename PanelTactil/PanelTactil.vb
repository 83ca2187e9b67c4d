''' <summary>
''' A paged button grid: list items that must be BotonInterno controls are split into pages of rows
''' times columns, and pages are moved in and out of view inside panelMovimiento through three
''' TableLayoutPanels used as a ring. MostrarLista sizes the pages, fills Panel_2 with the first
''' page, Panel_3 with the second and Panel_1 with the last, and centres Panel_2. The arrow clicks
''' either swap panels at once or start a timer that slides two panels 10 pixels per tick. When a
''' move finishes, the index updates advance the first and last shown item and refill the panel that
''' comes next, so a list of any length cycles through only three panels. The selector field,
''' _MaxCeldas and _Velocidad are shared by every step, so the grid size must be set before
''' MostrarLista splits a list.
''' </summary>
Public Class PanelTactil
    ''' <summary>
    ''' The integer 1 converts to True, so the sliding animation is on until the property or the
    ''' label click turns it off.
    ''' </summary>
    Private _MovimientoActivado As Boolean = 1
    ''' <summary>
    ''' The integer 0 converts to False; AgregarBotonPanel hands this value to every button it
    ''' places.
    ''' </summary>
    Private _ColorActivado As Boolean = 0
    ''' <summary>
    ''' Holds 1, 2 or 3 for the panel on screen. MoverPanelesTactil resets it to 2, and a move
    ''' changes it only once the new panel is in place, so the index updates read the panel that has
    ''' just arrived.
    ''' </summary>
    Private ilIndiceSelectorPanelInterno As Integer
    ''' <summary>
    ''' Cells per page, rows times columns. It stays 4, whatever grid the designer holds, until
    ''' NumFilasPanelInterno or NumColumnasPanelInterno is set.
    ''' </summary>
    Private _MaxCeldas As Integer = 4
    ''' <summary>
    ''' List size divided by page size, read as a page count. A value of 1 or less means one page.
    ''' Above 1 and up to 2 means two pages, which only Panel_2 and Panel_3 swap. Above 2 means
    ''' three or more pages, rotated through all three panels. Example: 9 items with 4 cells gives
    ''' 2.25.
    ''' </summary>
    Private _Velocidad As Double
    Private _ListObj As List(Of Object)
    ''' <summary>
    ''' The list index of the first item on the page shown. It is kept up to date only while
    ''' _Velocidad is above 2.
    ''' </summary>
    Private ilIndiceMovimiento As Long
    ''' <summary>
    ''' The list index of the last item on the page shown. ActualizarIndicesDerecha starts the next
    ''' page one past it.
    ''' </summary>
    Private ilIndiceFinal As Long

    ''' <summary>
    ''' Raised only by a click on the color label; setting ColorActivado from code changes the
    ''' buttons but does not raise it.
    ''' </summary>
    Public Event ColorActivadoChanged(sender As Object, e As EventArgs)

    ''' <summary>
    ''' MoverPanelesTactil needs the designer panels, so it runs after InitializeComponent and
    ''' leaves Panel_2 in view with the selector at 2.
    ''' </summary>
    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Incializar cualquier inicialización después de la llamada a InitializeComponent().
        MoverPanelesTactil()
    End Sub
    ''' <summary>
    ''' The getter reads only the control's own BackColor. The setter also paints the container and
    ''' all three pages, so a page moving in shows the same background.
    ''' </summary>
    Public Property ColorFondoPanel As Color
        Get
            Return Me.BackColor
        End Get
        Set(value As Color)
            Me.BackColor = value
            panelMovimiento.BackColor = value
            Panel_1.BackColor = value
            Panel_2.BackColor = value
            Panel_3.BackColor = value

        End Set
    End Property
    Public Property MovimientoActivado As Boolean
        Get
            Return _MovimientoActivado
        End Get
        Set(value As Boolean)
            ' Writes the label text that lbl_SelMovimiento_Click compares, so the toggle and the
            ' property stay in agreement when the value is set from code.
            _MovimientoActivado = value
            lbl_SelMovimiento.Text = If(value, "MOVIMIENTO", "FIJO")
        End Set
    End Property

    ''' <summary>
    ''' Determina si se visualizan los paneles de color.
    ''' </summary>
    Public Property ColorActivado As Boolean
        Get
            Return _ColorActivado
        End Get
        Set(value As Boolean)
            ' Applies to the buttons now in the three panels. Buttons loaded later take
            ' _ColorActivado in AgregarBotonPanel.
            _ColorActivado = value
            If value Then
                lbl_SelColor.Text = "COLOR"
                CambiarFondoPanelesInterno(True)
            Else
                lbl_SelColor.Text = "SIN COLOR"
                CambiarFondoPanelesInterno(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Determina si el botón de "selección de movimiento" debe ser visible o no.
    ''' </summary>
    Public Property MovimientoVisible As Boolean
        Get
            Return lbl_SelMovimiento.Visible
        End Get
        Set(value As Boolean)
            lbl_SelMovimiento.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Determina si el botón de "selección de color" debe ser visible o no.
    ''' </summary>
    Public Property ColorVisible As Boolean
        Get
            Return lbl_SelColor.Visible
        End Get
        Set(value As Boolean)
            lbl_SelColor.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Determina se se debe visualizar la flecha izquierda. 1- Visible 0- No visible
    ''' </summary>
    Public Property FlechaIzqVisible As Boolean
        Get
            Return cmd_Izq.Visible
        End Get
        Set(value As Boolean)
            cmd_Izq.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Determina se se debe visualizar la flecha derecha. 1- Visible 0- No visible
    ''' </summary>
    Public Property FlechaDerVisible As Boolean
        Get
            Return cmd_Der.Visible
        End Get
        Set(value As Boolean)
            cmd_Der.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Determina el numero de filas contenido en el panel de botones
    ''' </summary>
    Public Property NumFilasPanelInterno As Integer
        Get
            Return Panel_1.RowCount
        End Get
        Set(value As Integer)
            ' RowCount must be set on all three panels before the helper runs, because the helper
            ' loops over NumFilasPanelInterno, which reads Panel_1.RowCount.
            Panel_1.RowCount = value
            Panel_2.RowCount = value
            Panel_3.RowCount = value

            'Actualizar tamañ de celdas
            Dim tamCelda As Single
            ' Each row gets an equal share in percent; 3 rows give 33.33 each.
            tamCelda = CSng(100 / value)

            ActualizarTamFilasPanelInterno(Panel_1, tamCelda)
            ActualizarTamFilasPanelInterno(Panel_2, tamCelda)
            ActualizarTamFilasPanelInterno(Panel_3, tamCelda)

            'Actualizar maxCeda
            _MaxCeldas = value * NumColumnasPanelInterno
        End Set
    End Property
    ''' <summary>
    ''' Replaces the row styles with one percent style per row. Clearing first stops the old styles
    ''' from taking the first rows ahead of the new ones.
    ''' </summary>
    Private Sub ActualizarTamFilasPanelInterno(cPanel As TableLayoutPanel, nTamCelda As Single)
        While cPanel.RowStyles.Count > 0
            cPanel.RowStyles.RemoveAt(0)
        End While

        For i As Integer = 0 To NumFilasPanelInterno - 1
            cPanel.RowStyles.Add(New RowStyle(SizeType.Percent, nTamCelda))
        Next
    End Sub

    ''' <summary>
    ''' Determina el numero de columanas contenido en el panel de botones
    ''' </summary>
    Public Property NumColumnasPanelInterno As Integer
        Get
            Return Panel_1.ColumnCount
        End Get
        Set(value As Integer)
            ' Column counts are set on all three panels before the helper, which loops over
            ' NumColumnasPanelInterno read from Panel_1.
            Panel_1.ColumnCount = value
            Panel_2.ColumnCount = value
            Panel_3.ColumnCount = value

            'Actualizar tamaño celdas
            Dim tamCelda As Single
            tamCelda = CSng(100 / value)

            ActualizarTamColsPanelInterno(Panel_1, tamCelda)
            ActualizarTamColsPanelInterno(Panel_2, tamCelda)
            ActualizarTamColsPanelInterno(Panel_3, tamCelda)

            'Actualizar MaxCelda
            _MaxCeldas = value * NumFilasPanelInterno
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the column styles as equal percent columns, mirroring the row helper.
    ''' </summary>
    Private Sub ActualizarTamColsPanelInterno(cPanel As TableLayoutPanel, nTamCelda As Single)
        While cPanel.ColumnStyles.Count > 0
            cPanel.ColumnStyles.RemoveAt(0)
        End While

        For i As Integer = 0 To NumColumnasPanelInterno - 1
            cPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, nTamCelda))
        Next
    End Sub


    ''' <summary>
    ''' Toggles by comparing the label text, so the label is what decides the next state.
    ''' </summary>
    Private Sub lbl_SelMovimiento_Click(sender As Object, e As EventArgs) Handles lbl_SelMovimiento.Click
        If lbl_SelMovimiento.Text = "MOVIMIENTO" Then
            lbl_SelMovimiento.Text = "FIJO"
            ' The setter rewrites the same label text. While this is False, the arrows swap pages
            ' at once without the timers.
            MovimientoActivado = 0
        Else
            lbl_SelMovimiento.Text = "MOVIMIENTO"
            MovimientoActivado = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles by the label text, like the movement label.
    ''' </summary>
    Private Sub lbl_SelColor_Click(sender As Object, e As EventArgs) Handles lbl_SelColor.Click
        If lbl_SelColor.Text = "COLOR" Then
            lbl_SelColor.Text = "SIN COLOR"
            ColorActivado = 0
        Else
            lbl_SelColor.Text = "COLOR"
            ColorActivado = True
        End If
        ' Raised after ColorActivado is updated, so handlers that read the property see the new
        ' value.
        RaiseEvent ColorActivadoChanged(sender, e)
    End Sub


    ''' <summary>
    ''' Covers all three pages, hidden ones included, so a page moving in already matches the
    ''' current state.
    ''' </summary>
    Private Sub CambiarFondoPanelesInterno(cbEstado As Boolean)
        CambiarFondoPanelesInterno2(Panel_1, cbEstado)
        CambiarFondoPanelesInterno2(Panel_2, cbEstado)
        CambiarFondoPanelesInterno2(Panel_3, cbEstado)
    End Sub

    Private Sub CambiarFondoPanelesInterno2(cPanel As TableLayoutPanel, cbEstado As Boolean)
        For Each celda As Control In cPanel.Controls
            ' Every control placed in the three panels must be a BotonInterno, or this cast
            ' throws. List entries not in a panel at this moment take the state when a page places them.
            CType(celda, BotonInterno).MostrarBoton = cbEstado
        Next
    End Sub

    ''' <summary>
    ''' odObjeto is cast to Control to be placed and to BotonInterno to set its state, so any list
    ''' entry of another type throws here.
    ''' </summary>
    Private Sub AgregarBotonPanel(cPanel As TableLayoutPanel, ByVal odObjeto As Object)
        cPanel.Controls.Add(CType(odObjeto, Control))
        CType(odObjeto, BotonInterno).MostrarBoton = _ColorActivado
    End Sub

    ''' <summary>
    ''' Empties the panel, then fills it with consecutive list items from indice. Removed controls
    ''' are not disposed; they stay in _ListObj and return when their page is loaded again. Because
    ''' a control has one parent, adding one here takes it out of any panel that held it.
    ''' </summary>
    Private Sub EstablecerBotonesPanel(cPanel As TableLayoutPanel, ByVal indice As Integer)
        Dim celdas As Integer = 0
        Dim ilIndice As Integer = indice

        'Eliminar los controles existentes si los hay
        While cPanel.Controls.Count > 0
            cPanel.Controls.RemoveAt(0)
        End While


        ' Stops at _MaxCeldas so a page never holds more than the table's cells. The designer
        ' sets GrowStyle to FixedSize, so adding past RowCount times ColumnCount would throw
        ' instead of growing the table.
        While celdas < _MaxCeldas And ilIndice < _ListObj.Count
            AgregarBotonPanel(cPanel, _ListObj(ilIndice))

            ilIndice += 1
            celdas += 1
        End While
    End Sub

    ''' <summary>
    ''' A null list throws at lista.Count. An empty list gives _Velocidad 0, takes the one-page
    ''' branch, and leaves ilIndiceFinal at -1.
    ''' </summary>
    Public Sub MostrarLista(ByVal lista As List(Of Object))
        'Obtener número de filas
        Dim numFila As Long = lista.Count
        Dim ilIndiceInicio As Long = 0
        ' Vuelve a la página central para que la nueva lista empiece en su primera página.
        MoverPanelesTactil()

        'Calcular la velocidad de desplazamiento, dependiendo del numFilas
        _Velocidad = CDbl(numFila / _MaxCeldas)

        _ListObj = lista
        'Mostrar los elementos en el panel
        EstablecerBotonesPanel(Panel_2, ilIndiceInicio)

        If _Velocidad > 1 Then
            'Caclular donde debe empezar el siguiente y el tercer panel si es necesario
            ilIndiceInicio = _MaxCeldas
            EstablecerBotonesPanel(Panel_3, ilIndiceInicio)

            If _Velocidad > 2 Then
                'Calcular donde debe empezar el primer panel
                Dim resto As Long = numFila Mod _MaxCeldas
                If resto > 0 Then
                    ilIndiceInicio = numFila - resto
                Else
                    ilIndiceInicio = numFila - _MaxCeldas
                End If

                EstablecerBotonesPanel(Panel_1, ilIndiceInicio)
            End If
            ' The arrows are shown whenever there is more than one page, even if the designer hid
            ' them.
            cmd_Izq.Visible = 1
            cmd_Der.Visible = 1

        Else
            ' With one page, only Panel_2 is shown at the left edge, and both arrows are hidden.
            cmd_Izq.Visible = 0
            cmd_Der.Visible = 0
            Panel_1.Visible = 0
            Panel_3.Visible = 0
            Panel_2.Visible = 1
            Panel_2.Left = 0
        End If

        ' Example: 10 items with 4 cells show items 0 to 3 first, so the last index is 3.
        ilIndiceFinal = Panel_2.Controls.Count - 1
        ilIndiceMovimiento = 0
    End Sub

    Private Sub cmd_Der_Click(sender As Object, e As EventArgs) Handles cmd_Der.Click
        CambiarSentidoDerecha()
    End Sub

    ''' <summary>
    ''' It runs only after the selector points to the new panel, since its count decides the new
    ''' last index. Trace with 9 items and 4 cells, from Panel_2 (0 to 3) to Panel_3: the first
    ''' index becomes 4 and the last becomes 3 + 4 = 7. Past index 8 it wraps to 0.
    ''' </summary>
    Private Sub ActualizarIndicesDerecha()
        If (_Velocidad > 2) = False Then
        Else
            ilIndiceMovimiento = ilIndiceFinal + 1
            ilIndiceFinal = ilIndiceFinal + ObtenerNumeroBotonesPanelSeleccionado()
            If ilIndiceMovimiento > _ListObj.Count - 1 Then
                ilIndiceMovimiento = 0
                ilIndiceFinal = ObtenerNumeroBotonesPanelSeleccionado() - 1
            End If
        End If

        ' Refills the panel that will come next going right, so it holds the page after the one
        ' now shown.
        If _Velocidad > 2 Then CargarPanelSiguiente()
    End Sub

    Private Function ObtenerNumeroBotonesPanelSeleccionado() As Integer
        ' Counts the buttons in the panel now shown, since the last page may hold fewer than
        ' _MaxCeldas. Any selector outside 1 to 3 gives 0.
        Select Case ilIndiceSelectorPanelInterno
            Case 1
                Return Panel_1.Controls.Count
            Case 2
                Return Panel_2.Controls.Count
            Case 3
                Return Panel_3.Controls.Count
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Going right, the ring runs 1 to 2 to 3 to 1. The page after ilIndiceFinal goes in the panel
    ''' after the shown one, and it starts again at 0 past the end of the list.
    ''' </summary>
    Private Sub CargarPanelSiguiente()
        Dim ilIndice As Integer = ilIndiceFinal + 1
        If ilIndice > _ListObj.Count - 1 Then ilIndice = 0

        'mostrar la siguiente celda en el orden. Regresar al inicio si sobrepasa
        Select Case ilIndiceSelectorPanelInterno
            Case 1
                EstablecerBotonesPanel(Panel_2, ilIndice)
            Case 2
                EstablecerBotonesPanel(Panel_3, ilIndice)
            Case 3
                EstablecerBotonesPanel(Panel_1, ilIndice)
        End Select
    End Sub

    ''' <summary>
    ''' Going left, the ring runs 2 to 1 to 3 to 2. The previous page starts one page before the
    ''' first shown item. This relies on every page but the last being full. Below 0, it wraps to
    ''' the start of the last page with the same formula as MostrarLista. With 9 items, -4 becomes
    ''' 8.
    ''' </summary>
    Private Sub CargarPanelAnterior()
        'Obtener la fila inicial en función de la velocidad
        Dim ilNumCambio As Integer = ilIndiceMovimiento - _MaxCeldas
        Dim resto As Integer
        Dim total As Long
        If ilNumCambio < 0 Then
            total = _ListObj.Count
            resto = total Mod _MaxCeldas
            If resto > 0 Then
                ilNumCambio = total - resto
            Else
                ilNumCambio = total - _MaxCeldas
            End If
        End If

        'mostrar la celda anterior en el orden. Regresar al final si sobrepasa
        Select Case ilIndiceSelectorPanelInterno
            Case 1
                EstablecerBotonesPanel(Panel_3, ilNumCambio)
            Case 2
                EstablecerBotonesPanel(Panel_1, ilNumCambio)
            Case 3
                EstablecerBotonesPanel(Panel_2, ilNumCambio)
        End Select


    End Sub


    ''' <summary>
    ''' Places Panel_1 one width to the left, out of view, Panel_2 in view and Panel_3 one width to
    ''' the right. It sizes all three to the container, shows only Panel_2 and sets the selector to
    ''' 2.
    ''' </summary>
    Private Sub MoverPanelesTactil()
        Panel_1.Top = 0
        Panel_2.Top = 0
        Panel_3.Top = 0

        'Colocar los paneles en la posición de salida
        Panel_1.Left = 0 - Panel_1.Width
        Panel_2.Left = 0
        Panel_3.Left = panelMovimiento.Width

        'Forzar tamaño del panel
        Panel_1.Height = panelMovimiento.Height
        Panel_2.Height = panelMovimiento.Height
        Panel_3.Height = panelMovimiento.Height

        Panel_1.Width = panelMovimiento.Width
        Panel_2.Width = panelMovimiento.Width
        Panel_3.Width = panelMovimiento.Width


        Panel_1.Visible = 0
        Panel_2.Visible = 1
        Panel_3.Visible = 0

        'Colocar el índice en el panel central
        ilIndiceSelectorPanelInterno = 2
    End Sub


    Private Sub cmd_Izq_Click(sender As Object, e As EventArgs) Handles cmd_Izq.Click
        CambiarSentidoIzquierda()
    End Sub

    ''' <summary>
    ''' Trace with 9 items and 4 cells, left from Panel_2 (0 to 3) to Panel_1, which holds item 8:
    ''' the first index was 0, so the last becomes 8 and the first becomes 8 - 1 + 1 = 8.
    ''' CargarPanelAnterior then loads items 4 to 7 into Panel_3.
    ''' </summary>
    Private Sub ActualizarIndicesIzquierda()
        If (_Velocidad > 2) = False Then
        Else
            If ilIndiceMovimiento = 0 Then
                ilIndiceFinal = _ListObj.Count - 1
                ilIndiceMovimiento = ilIndiceFinal - ObtenerNumeroBotonesPanelSeleccionado() + 1
            Else
                ilIndiceFinal = ilIndiceMovimiento - 1
                ilIndiceMovimiento = ilIndiceFinal - ObtenerNumeroBotonesPanelSeleccionado() + 1
            End If
        End If

        If _Velocidad > 2 Then CargarPanelAnterior()
    End Sub

    ''' <summary>
    ''' With animation, the incoming panel is placed at the right edge, the third panel is hidden
    ''' and the timer starts, while the selector keeps its old value until the timer ends. Without
    ''' animation, the incoming panel is placed at 0, the old one is hidden and the selector changes
    ''' at once.
    ''' </summary>
    Private Sub CambiarSentidoDerecha()
        ' A tap while the left slide still runs is ignored, so only one timer moves the panels.
        If tmrMovIzquierda.Enabled Then Exit Sub
        If _Velocidad > 2 Then
            Select Case ilIndiceSelectorPanelInterno
                Case 1
                    If MovimientoActivado Then
                        Panel_3.Visible = False
                        Panel_2.Left = panelMovimiento.Width
                        Panel_2.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_2.Left = 0
                        Panel_2.Visible = True
                        Panel_1.Visible = False
                        ilIndiceSelectorPanelInterno = 2
                    End If
                Case 2
                    If MovimientoActivado Then
                        Panel_1.Visible = False
                        Panel_3.Left = panelMovimiento.Width
                        Panel_3.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_3.Left = 0
                        Panel_3.Visible = True
                        Panel_2.Visible = False
                        ilIndiceSelectorPanelInterno = 3
                    End If
                Case 3
                    If MovimientoActivado Then
                        Panel_2.Visible = False
                        Panel_1.Left = panelMovimiento.Width
                        Panel_1.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_1.Left = 0
                        Panel_1.Visible = True
                        Panel_3.Visible = False
                        ilIndiceSelectorPanelInterno = 1
                    End If
            End Select
        ElseIf _Velocidad > 1 Then
            ' In two-page mode, Panel_1 holds no page of this list, so it stays hidden.
            Panel_1.Visible = False
            Select Case ilIndiceSelectorPanelInterno
                Case 2
                    If MovimientoActivado Then
                        Panel_3.Left = panelMovimiento.Width
                        Panel_3.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_3.Left = 0
                        Panel_3.Visible = True
                        Panel_2.Visible = False
                        ilIndiceSelectorPanelInterno = 3
                    End If
                Case 3
                    If MovimientoActivado Then
                        Panel_2.Left = panelMovimiento.Width
                        Panel_2.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_2.Left = 0
                        Panel_2.Visible = True
                        Panel_3.Visible = False
                        ilIndiceSelectorPanelInterno = 2
                    End If
            End Select
        End If

        ' This runs only for an instant swap. An animated move updates the indexes from the timer
        ' once it ends, so they never advance twice for one tap.
        If MovimientoActivado = False Then ActualizarIndicesDerecha()
    End Sub

    ''' <summary>
    ''' Mirrors CambiarSentidoDerecha: the incoming panel starts one width to the left, and the ring
    ''' turns the other way.
    ''' </summary>
    Private Sub CambiarSentidoIzquierda()
        ' A tap while the right slide still runs is ignored, so only one timer moves the panels.
        If tmrMovDerecha.Enabled Then Exit Sub
        If _Velocidad > 2 Then
            Select Case ilIndiceSelectorPanelInterno
                Case 1
                    If MovimientoActivado Then
                        Panel_2.Visible = False
                        Panel_3.Left = 0 - Panel_3.Width
                        Panel_3.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_3.Left = 0
                        Panel_3.Visible = True
                        Panel_1.Visible = False
                        ilIndiceSelectorPanelInterno = 3
                    End If
                Case 2
                    If MovimientoActivado Then
                        Panel_3.Visible = False
                        Panel_1.Left = 0 - Panel_1.Width
                        Panel_1.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_1.Left = 0
                        Panel_1.Visible = True
                        Panel_2.Visible = False
                        ilIndiceSelectorPanelInterno = 1
                    End If
                Case 3
                    If MovimientoActivado Then
                        Panel_1.Visible = False
                        Panel_2.Left = 0 - Panel_2.Width
                        Panel_2.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_2.Left = 0
                        Panel_2.Visible = True
                        Panel_3.Visible = False
                        ilIndiceSelectorPanelInterno = 2
                    End If
            End Select
        ElseIf _Velocidad > 1 Then
            Panel_1.Visible = False
            Select Case ilIndiceSelectorPanelInterno
                Case 2
                    If MovimientoActivado Then
                        ' Panel_1.Width equals Panel_3.Width, since all three are sized to
                        ' panelMovimiento.
                        Panel_3.Left = 0 - Panel_1.Width
                        Panel_3.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_3.Left = 0
                        Panel_3.Visible = True
                        Panel_2.Visible = False
                        ilIndiceSelectorPanelInterno = 3
                    End If
                Case 3
                    If MovimientoActivado Then
                        Panel_2.Left = 0 - Panel_2.Width
                        Panel_2.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_2.Left = 0
                        Panel_2.Visible = True
                        Panel_3.Visible = False
                        ilIndiceSelectorPanelInterno = 2
                    End If
            End Select
        End If

        ' This runs only for an instant swap; the left timer handles the animated case when it
        ' ends.
        If MovimientoActivado = False Then ActualizarIndicesIzquierda()
    End Sub

    ''' <summary>
    ''' Each tick moves the outgoing and incoming panels 10 pixels left. Once the incoming panel
    ''' reaches 0 or below, it is snapped to 0, the timer stops and the selector moves on. Example:
    ''' with a width of 305, the incoming panel starts at 305 and reaches -5 on tick 31, then is
    ''' snapped to 0. The old panel ends at -310, out of view.
    ''' </summary>
    Private Sub tmrMovDerecha_Tick(sender As Object, e As EventArgs) Handles tmrMovDerecha.Tick
        Dim lbTerminado As Boolean = False
        If _Velocidad > 2 Then
            Select Case ilIndiceSelectorPanelInterno
                Case 1
                    Panel_1.Left = Panel_1.Left - 10
                    Panel_2.Left = Panel_2.Left - 10
                    If (Panel_2.Left > 0) = False Then
                        Panel_2.Left = 0
                        tmrMovDerecha.Enabled = False
                        ilIndiceSelectorPanelInterno = 2
                        lbTerminado = True
                    End If
                Case 2
                    Panel_2.Left = Panel_2.Left - 10
                    Panel_3.Left = Panel_3.Left - 10
                    If (Panel_3.Left > 0) = False Then
                        Panel_3.Left = 0
                        tmrMovDerecha.Enabled = False
                        ilIndiceSelectorPanelInterno = 3
                        lbTerminado = True
                    End If
                Case 3
                    Panel_3.Left = Panel_3.Left - 10
                    Panel_1.Left = Panel_1.Left - 10
                    If (Panel_1.Left > 0) = False Then
                        Panel_1.Left = 0
                        tmrMovDerecha.Enabled = False
                        ilIndiceSelectorPanelInterno = 1
                        lbTerminado = True
                    End If
            End Select
        ElseIf _Velocidad > 1 Then
            ' In two-page mode, both panels move whichever one is incoming, and the selector
            ' decides which must reach 0.
            Panel_2.Left = Panel_2.Left - 10
            Panel_3.Left = Panel_3.Left - 10
            Select Case ilIndiceSelectorPanelInterno
                Case 2
                    If (Panel_3.Left > 0) = False Then
                        Panel_3.Left = 0
                        tmrMovDerecha.Enabled = False
                        ilIndiceSelectorPanelInterno = 3
                        lbTerminado = True
                    End If
                Case 3
                    If (Panel_2.Left > 0) = False Then
                        Panel_2.Left = 0
                        tmrMovDerecha.Enabled = False
                        ilIndiceSelectorPanelInterno = 2
                        lbTerminado = True
                    End If
            End Select
        End If

        If lbTerminado Then ActualizarIndicesDerecha()
    End Sub

    ''' <summary>
    ''' Mirrors the right timer: both panels move 10 pixels right until the incoming one reaches 0
    ''' or above.
    ''' </summary>
    Private Sub tmrMovIzquierda_Tick(sender As Object, e As EventArgs) Handles tmrMovIzquierda.Tick
        Dim lbTerminado As Boolean = False
        If _Velocidad > 2 Then
            Select Case ilIndiceSelectorPanelInterno
                Case 1
                    Panel_1.Left = Panel_1.Left + 10
                    Panel_3.Left = Panel_3.Left + 10
                    If (Panel_3.Left < 0) = False Then
                        Panel_3.Left = 0
                        tmrMovIzquierda.Enabled = False
                        ilIndiceSelectorPanelInterno = 3
                        lbTerminado = True
                    End If
                Case 2
                    Panel_2.Left = Panel_2.Left + 10
                    Panel_1.Left = Panel_1.Left + 10
                    If (Panel_1.Left < 0) = False Then
                        Panel_1.Left = 0
                        tmrMovIzquierda.Enabled = False
                        ilIndiceSelectorPanelInterno = 1
                        lbTerminado = True
                    End If
                Case 3
                    Panel_3.Left = Panel_3.Left + 10
                    Panel_2.Left = Panel_2.Left + 10
                    If (Panel_2.Left < 0) = False Then
                        Panel_2.Left = 0
                        tmrMovIzquierda.Enabled = False
                        ilIndiceSelectorPanelInterno = 2
                        lbTerminado = True
                    End If
            End Select
        ElseIf _Velocidad > 1 Then
            Panel_3.Left = Panel_3.Left + 10
            Panel_2.Left = Panel_2.Left + 10
            Select Case ilIndiceSelectorPanelInterno
                Case 2
                    If (Panel_3.Left < 0) = False Then
                        Panel_3.Left = 0
                        tmrMovIzquierda.Enabled = False
                        ilIndiceSelectorPanelInterno = 3
                        lbTerminado = True
                    End If
                Case 3
                    If (Panel_2.Left < 0) = False Then
                        Panel_2.Left = 0
                        tmrMovIzquierda.Enabled = False
                        ilIndiceSelectorPanelInterno = 2
                        lbTerminado = True
                    End If
            End Select
        End If

        ' The indexes change only when the slide ends, after the selector names the panel now
        ' shown.
        If lbTerminado Then ActualizarIndicesIzquierda()
    End Sub

    ''' <summary>
    ''' Only sizes follow the container. Left values are set when a list is shown or a move starts,
    ''' and those read panelMovimiento.Width at that moment.
    ''' </summary>
    Private Sub PanelTactil_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'Actualizar el tamaño de los paneles
        Panel_1.Height = panelMovimiento.Height
        Panel_2.Height = panelMovimiento.Height
        Panel_3.Height = panelMovimiento.Height

        Panel_1.Width = panelMovimiento.Width
        Panel_2.Width = panelMovimiento.Width
        Panel_3.Width = panelMovimiento.Width
    End Sub

End Class
