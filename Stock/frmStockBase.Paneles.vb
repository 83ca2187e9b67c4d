' Builds the section buttons for the stock form, loads the grid for whichever button is pressed
' and feeds the clicked grid row into the edit fields. LoadPanels reads every row of Secciones and
' hands panelSeccion an "all sections" button followed by one button per row. Each button stores
' its section data in Valor, and ShowStockPanelDetail reads that back to choose the grid filter. A
' grid click fills the detail boxes, records SelectedId and shows the edit frames; cmdCancelar
' hides them again and resets SelectedId to -1.
Imports Utilidades.TratamientoLlamadas
Imports PanelTactil
Imports AppShared

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

    Private Sub LoadPanels()
        ' i picks the palette colour and grows after every button, so sections that have no colour
        ' of their own still get different colour indices.
        Dim i As Integer = &H1
        Dim arrpanel As New List(Of Object)

        ' The reader stays open through the loop below and is closed only after the last row has
        ' been read.
        Dim dr_Secc As OleDb.OleDbDataReader = _connection.ConsultaBD("SELECT * FROM Secciones ;")

        'anyadimos el panel de todos los productos
        objpanel_Secc = New ObjetoPanel
        ' For the first button i is 1, so the index is 1 Mod 14 = 1.
        Dim indiceColor As Integer = i Mod &HE
        With objpanel_Secc
            .VisibleLabel = True
            .ColorBoton = GetStateColor(indiceColor)
            .AlineacionTextoLabel = ContentAlignment.MiddleCenter
            .ColorLetraLabel = lblTitulo.ForeColor
            .ModoTamañoImagenPictureBox = PictureBoxSizeMode.CenterImage
            .FuenteTextoBoton = New Drawing.Font("Arial", &HD, Drawing.FontStyle.Bold)
            .TextoBoton = "Todas las secciones"
            .ColorMarcoBoton = _buttonBorderColor
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            ' A Nothing Valor marks this as the "all sections" button; the click handler replaces
            ' it with a fixed resource string as the type id.
            .Valor = Nothing
        End With
        AddHandler objpanel_Secc.ClickBoton, AddressOf ShowStockPanelDetail

        arrpanel.Add(objpanel_Secc)
        ' After this step i is 2002, and 2002 Mod 14 = 0. Each later step adds 2004, which is 2
        ' Mod 14, so the index moves 0, 2, 4 and so on.
        i += &H7D1

        Do While (dr_Secc.Read())
            objpanel_Secc = New ObjetoPanel
            With objpanel_Secc
                .VisibleLabel = True
                ' Only stored values longer than one character count as a custom colour; shorter
                ' or empty ones fall back to the palette.
                If dr_Secc("UlGaleria").ToString.Length > &H1 Then
                    ' The stored integer becomes a colour whose alpha is forced to 0. A value that
                    ' cannot convert to Integer throws here.
                    .ColorBoton = Drawing.Color.FromArgb(&H0, System.Drawing.Color.FromArgb(CType(dr_Secc("UlGaleria"), Integer)))
                Else
                    ' i keeps growing even for sections that use their own colour, so the palette
                    ' index follows the row position, not a count of uncoloured rows.
                    indiceColor = i Mod &HE
                    .ColorBoton = GetStateColor(indiceColor)
                End If

                .AlineacionTextoLabel = ContentAlignment.MiddleCenter
                .ColorLetraLabel = lblTitulo.ForeColor
                .ModoTamañoImagenPictureBox = PictureBoxSizeMode.CenterImage
                .FuenteTextoBoton = New Drawing.Font("Arial", &HF, Drawing.FontStyle.Bold)

                .TextoBoton = dr_Secc("nombreSeccion")
                .ColorMarcoBoton = _buttonBorderColor
                .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right


                ' Five section columns are stored as strings. ShowStockPanelDetail later casts
                ' Valor back to BackupRow and reads its Code.
                Dim objsubtipo As New BackupRow(dr_Secc("C_CodigoSecc").ToString, dr_Secc("nombreSeccion").ToString, dr_Secc("RutaImg").ToString, dr_Secc("CerrarSeccion").ToString, dr_Secc("OrdenSeccion").ToString)

                .Valor = objsubtipo
            End With
            'anyadimos el manejador de eventos
            AddHandler objpanel_Secc.ClickBoton, AddressOf ShowStockPanelDetail
            arrpanel.Add(objpanel_Secc)
            i += &H7D4
        Loop
        dr_Secc.Close()

        Dim calendar As New System.Windows.Forms.MonthCalendar
        ' Buttons appear in list order: "all sections" first, then sections in the order the query
        ' returns them.
        panelSeccion.MostrarLista(arrpanel)
    End Sub


    Private Function GetStateColor(ByVal color As Object) As Color
        Select Case color
            Case &H0
                Return AppState.ColorSettings.ObtenercolorHijo
            Case &H1
                Return AppState.ColorSettings.ObtenercolorHijo
            Case &H2
                Return AppState.ColorSettings.ObtenercolorHijo
            ' i Mod 14 runs 0 to 13: the later indices (4, 6, 8...) take the same child colour.
            Case Else
                Return AppState.ColorSettings.ObtenercolorHijo
        End Select
    End Function

    ''' <summary>
    ''' Works like ShowStockPanelDetail, but expects an ItemRef in Valor and passes a different
    ''' resource string as the first argument to LoadStockGrid.
    ''' </summary>
    Private Sub ShowPlainPanelDetail(ByVal sender As Object, ByVal e As Object)
        ' aqui cargamos los productos de (mi) base de datos

        Dim objpanel As New ObjetoPanel
        ' The clicked panel arrives in e, not in sender.
        objpanel = CType(e, ObjetoPanel)


        Dim idTipo As String


        If objpanel.Valor Is Nothing Then
            idTipo = ResourceStrings.ReadString(3541)
        Else
            Dim objSubtipo As ItemRef = CType(objpanel.Valor, ItemRef)
            idTipo = objSubtipo.Code
        End If
        LoadStockGrid(ResourceStrings.ReadString(27514), idTipo)

    End Sub

    ''' <summary>
    ''' Handles ClickBoton for every section button. If a panel's Valor is anything other than
    ''' Nothing or a BackupRow, the cast throws.
    ''' </summary>
    Private Sub ShowStockPanelDetail(ByVal sender As Object, ByVal e As Object)
        ' aqui cargamos los productos de (mi) base de datos

        Dim objpanel As New ObjetoPanel
        objpanel = CType(e, ObjetoPanel)

        Dim idTipo As String

        If objpanel.Valor Is Nothing Then
            idTipo = ResourceStrings.ReadString(3541)
        Else
            Dim objSubtipo As BackupRow = CType(objpanel.Valor, BackupRow)
            idTipo = objSubtipo.Code
        End If
        LoadStockGrid(ResourceStrings.ReadString(27533), idTipo)

    End Sub

    ''' <summary>
    ''' Rows at or below the packed threshold are ignored, which keeps header clicks (RowIndex -1)
    ''' out of the fill logic.
    ''' </summary>
    Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Stock.CellClick
        If e.RowIndex > PackedResource.ReadInt32(12288) Then
            Dim fila As DataGridViewRow = grid_Stock.Rows(e.RowIndex)
            txtNomProd.Text = CStr(fila.Cells("nombreSeccion").Value)
            txtProveedor.Text = CStr(fila.Cells(ResourceStrings.ReadString(21443)).Value)
            txtStocActual.Text = CStr(fila.Cells(ResourceStrings.ReadString(4415)).Value)
            txtCoste.Text = CStr(fila.Cells(ResourceStrings.ReadString(4491)).Value)
            txtPrecio.Text = CStr(fila.Cells(ResourceStrings.ReadString(21501)).Value)
            text_Unidades.Text = ResourceStrings.ReadString(32703)
            txtObs.Text = ""
            ' IIf evaluates both branches before choosing one, so both cell reads run even when
            ' the value is DBNull.
            txtStockCInt.Text = CStr(IIf(IsDBNull(fila.Cells(ResourceStrings.ReadString(21514)).Value), ResourceStrings.ReadString(32703), fila.Cells(ResourceStrings.ReadString(21514)).Value))
            txt_udCI.Text = ResourceStrings.ReadString(32703)
            frDatos.Visible = PackedResource.ReadInt32(12292) <> 0
            frBotones.Visible = PackedResource.ReadInt32(12296) <> 0
            ' SelectedId is set from the clicked row and cleared to -1 by ResetPanelVisibility.
            SelectedId = CLng(fila.Cells(ResourceStrings.ReadString(21413)).Value)
            ' The operation type decides which quantity box gets focus, and so which quantity the
            ' user types first.
            If OperationType = PackedResource.ReadInt32(12300) Or OperationType = PackedResource.ReadInt32(12304) Or OperationType = PackedResource.ReadInt32(12308) Then
                txt_udCI.Focus()
            Else
                text_Unidades.Focus()
            End If
            ' Only for matching active keys are the extra stock controls shown or hidden; for
            ' other keys they keep their current visibility.
            If AppState.ActiveKey = ResourceStrings.ReadString(735) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(794)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(855)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(876)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(891)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(910)) Then
                txtStockCInt.Visible = PackedResource.ReadInt32(12320) <> 0
                txt_udCI.Visible = PackedResource.ReadInt32(12324) <> 0
                Label11.Visible = PackedResource.ReadInt32(12328) <> 0
                lbldevCi.Visible = PackedResource.ReadInt32(12332) <> 0
                lblTraspaso.Visible = PackedResource.ReadInt32(12336) <> 0
                Label10.Visible = PackedResource.ReadInt32(12340) <> 0
            End If
            ' StatusText gets a default first and is replaced only when the active key matches the
            ' second test.
            StatusText = CStr(PackedResource.ReadInt32(12344))
            If AppState.ActiveKey.Contains(ResourceStrings.ReadString(855)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(910)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(876)) Or
                AppState.ActiveKey.Contains(ResourceStrings.ReadString(891)) Then
                ' A DBNull cell becomes a resource string. CDbl on the next line throws if the
                ' resulting text is not numeric.
                StatusText = CStr(IIf(IsDBNull(fila.Cells(ResourceStrings.ReadString(32235)).Value), ResourceStrings.ReadString(3541), fila.Cells(ResourceStrings.ReadString(32235)).Value))
                ' When the value exceeds the packed limit, cost and price come from two other
                ' columns instead of those filled above.
                If CDbl(StatusText) > PackedResource.ReadDouble(12348) Then
                    txtCoste.Text = CStr(fila.Cells(ResourceStrings.ReadString(32706)).Value)
                    txtPrecio.Text = CStr(fila.Cells(ResourceStrings.ReadString(32721)).Value)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The focus colour set here is undone by OnTextBoxLeft on LostFocus, so both handler lists
    ''' must name the same controls.
    ''' </summary>
    Private Sub OnFocusEntered(ByVal sender As Object, ByVal e As EventArgs) Handles txtnombre.GotFocus, txt_udCI.GotFocus, txtObs.GotFocus, text_Unidades.GotFocus, txtCoste.GotFocus, txtCodigo.GotFocus, txtPrecio.GotFocus
        ' Late binding lets any sender that has a BackColor property work here; it relies on
        ' Option Strict being off.
        CType(sender, Object).BackColor = AppState.ColorSettings.ObtenerColor_Foco
    End Sub


    ''' <summary>
    ''' Enter either advances to the second quantity box or triggers the action button. Any other
    ''' key goes through the numeric filter.
    ''' </summary>
    Private Sub OnQuantityKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_udCI.KeyPress, text_Unidades.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then

            ' And and Or do not short-circuit, so CallByName runs on every Enter press whatever
            ' the operation type is.
            If (OperationType = PackedResource.ReadInt32(12368) Or OperationType = PackedResource.ReadInt32(12372)) And
                CallByName(sender, ResourceStrings.ReadString(32738), CallType.Get) = ResourceStrings.ReadString(501) And
                (AppState.ActiveKey = ResourceStrings.ReadString(32747) Or
                 AppState.ActiveKey = ResourceStrings.ReadString(32768) Or
                 AppState.ActiveKey = ResourceStrings.ReadString(32785) Or
                 AppState.ActiveKey = ResourceStrings.ReadString(32792)) Then
                txt_udCI.Focus()
            Else
                ' Calls the action button's handler with the text box as sender, as if the button
                ' had been clicked.
                OnActionButtonClick(sender, New System.EventArgs)
            End If

        Else
            Dim comp As New Utilidades.Comprobaciones
            ' The returned character replaces the typed one, which lets the filter block or change
            ' non-numeric input.
            e.KeyChar = comp.textoNumerico(e.KeyChar, sender)

        End If
    End Sub

    Private Sub OnTextBoxLeft(ByVal sender As Object, ByVal e As EventArgs) Handles txtnombre.LostFocus, txt_udCI.LostFocus, txtObs.LostFocus, text_Unidades.LostFocus, txtCoste.LostFocus, txtCodigo.LostFocus, txtPrecio.LostFocus
        CType(sender, Object).BackColor = AppState.ColorSettings.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' Undoes the visible state that OnGridCellClick sets, so a later action cannot use the
    ''' previously selected row.
    ''' </summary>
    Private Sub ResetPanelVisibility(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        frDatos.Visible = False
        frBotones.Visible = False
        SelectedId = -1
    End Sub

End Class
