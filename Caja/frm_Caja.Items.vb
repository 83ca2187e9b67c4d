' Fills the point-of-sale item area for whichever category button was pressed: services, families,
' packs or products. A click records the section in SalesGlobals.CurrentSection, restyles the four
' buttons, reloads sections and then calls LoadItems. LoadItems runs two queries keyed on that
' section: one fills gridItems and _bindingSource, and the other builds one touch-panel object per
' row for PanelItems. Each panel carries a SalesGlobals.ProductLine as its value, and clicking it
' passes that line to Venta through OnItemClicked.
Imports System.Data.OleDb
Imports App

Partial Public Class frm_Caja
    Inherits Form

    Private Sub OnCategoryButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFamilias.Click, cmdPack.Click, cmdServicios.Click, cmdProductos.Click
        fr_UltimaVenta.Visible = False

        Dim cmd As Button = CType(sender, Button)
        ' Only the four category buttons are wired to this handler. A button whose name matched no
        ' Case would leave CurrentSection as it was.
        Select Case cmd.Name

            Case cmdServicios.Name
                SalesGlobals.CurrentSection = CONST_SECCION_SERVICIOS
            Case cmdFamilias.Name
                SalesGlobals.CurrentSection = CONST_SECCION_FAMILIAS
            Case cmdPack.Name
                SalesGlobals.CurrentSection = CONST_SECCION_PACK
            Case cmdProductos.Name
                SalesGlobals.CurrentSection = CONST_SECCION_PRODUCTOS
        End Select
        ' The caption is the pressed button's own text followed by whatever Label12 currently
        ' shows.
        lblDescItem.Text = cmd.Text & Me.Label12.Text


        Call HighlightSelectedButton(cmd)
        ' LoadSections runs first, so the _currentSection check below sees whatever state it
        ' leaves behind.
        Call LoadSections()

        ' Falls back to white unless _currentSection.Tag holds a non-empty value. The Nothing and DBNull
        ' checks must run before .Length is read. The Tag is parsed with CInt as an ARGB integer,
        ' and COLOR_AMARILLO is then applied as the alpha.
        Dim colorSeccion As Color = Color.White
        If Not _currentSection Is Nothing Then
            If Not _currentSection.Tag Is Nothing Then
                If Not IsDBNull(_currentSection.Tag) Then
                    If _currentSection.Tag.Length > 0 Then
                        colorSeccion = Color.FromArgb(COLOR_AMARILLO, Color.FromArgb(CInt(_currentSection.Tag)))
                    End If
                End If
            End If
        End If

        Call LoadItems(colorSeccion)
    End Sub
    ''' <summary>
    ''' All four buttons are reset to Top 0 and the exit button's back color before the chosen one
    ''' is styled. Because cmd is one of the four, doing it in the other order would wipe the
    ''' highlight. The chosen button drops 5 pixels and takes SalesGlobals.AccentColor.
    ''' </summary>
    Private Sub HighlightSelectedButton(ByVal cmd As Button)
        cmdServicios.Top = 0
        cmdPack.Top = 0
        cmdProductos.Top = 0
        cmdFamilias.Top = 0

        Dim ColorB As Color = cmd_Salir.BackColor
        cmdServicios.BackColor = ColorB
        cmdPack.BackColor = ColorB
        cmdProductos.BackColor = ColorB
        cmdFamilias.BackColor = ColorB

        cmd.Top = 5
        cmd.BackColor = SalesGlobals.AccentColor

    End Sub
    ''' <summary>
    ''' Runs two section-dependent queries in turn: a resource SQL bound to the grid, then a built
    ''' SELECT read row by row into touch panels. Both end with ORDER BY
    ''' SalesGlobals.DefaultSeriesCode.
    ''' </summary>
    Private Sub LoadItems(ByVal colorSeccion As Color)
        Dim Items As New List(Of Object)

        Dim Msg As String = ""
        Dim MsgGrid As String = ""


        Select Case SalesGlobals.CurrentSection
            Case CONST_SECCION_SERVICIOS
                Msg = My.Resources.msgError_SELECT_SERVICIOS_PV
                MsgGrid = My.Resources.msg_Servicio

            Case CONST_SECCION_PRODUCTOS
                Msg = My.Resources.msgError_SELECT_PRODUCTOS
                MsgGrid = My.Resources.msg_Producto

            Case CONST_SECCION_FAMILIAS
                Msg = My.Resources.msgError_SELECT_FAMILIAS3
                MsgGrid = My.Resources.msg_Familia

            Case CONST_SECCION_PACK
                Msg = My.Resources.msgError_SELECT_PACK6
                MsgGrid = My.Resources.msg_Pack


        End Select

        Msg = Msg & " ORDER BY " & SalesGlobals.DefaultSeriesCode
        Dim dt As DataTable = SalesGlobals.Database.ConsultaBD_DataTable(Msg)
        dt.TableName = "Items"
        Me.gridItems.DataSource = dt
        ' Grid columns are addressed by position, so index 2 receives the section's header text
        ' and the resource query must keep that column order.
        Me.gridItems.Columns(2).HeaderText = MsgGrid

        ' Only the products grid shows column 3 and hides column 4. Any row whose column 3 value
        ' is below its column 4 value, say 2 against 5, is drawn in red.
        If SalesGlobals.CurrentSection = CONST_SECCION_PRODUCTOS Then
            Me.gridItems.Columns(3).Visible = True
            Me.gridItems.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Me.gridItems.Columns(3).FillWeight = 25

            Me.gridItems.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Me.gridItems.Columns(4).Visible = False
            For Each r As DataGridViewRow In Me.gridItems.Rows
                If r.Cells(3).Value < r.Cells(4).Value Then
                    r.Cells(3).Style.ForeColor = Color.Red
                End If
            Next
        End If
        ' _bindingSource is given the same DataTable the grid shows, not a second query result.
        _bindingSource.DataSource = dt

        Me.gridItems.ClearSelection()

        Dim sql As String = ""

        ' For services, products and families the text stops after the select list, and the rest
        ' of the statement comes from lblInfoSeccion.Tag below. Families and packs report a
        ' constant total of 1000000.
        Select Case SalesGlobals.CurrentSection
            Case CONST_SECCION_SERVICIOS
                sql = "SELECT " & _
                                    "MIN(Servicios.[num_servicio]) AS num_servicio, " & _
                                    "MAX(Servicios.nombre) AS nombre, " & _
                                    "MAX(Servicios.pvp) AS pvp, " & _
                                    "MAX(Servicios.color) AS color, " & _
                                    "MAX(Servicios.CampoVender) AS CampoVender," & _
                                    "MAX(Stock.total) AS total, " & _
                                    "MAX(Servicios.ID) AS ID "

            Case CONST_SECCION_PRODUCTOS
                sql = "SELECT " & _
                                     "MIN(Productos.num_producto) AS num_producto, " & _
                                     "MAX(Productos.nombre) AS nombre, " & _
                                     "MAX(Productos.pvp) AS pvp, " & _
                                     "MAX(Productos.color) AS color, " & _
                                     "MAX(Productos.CampoVender) AS CampoVender, " & _
                                     "MAX(Stock.total) AS total, " & _
                                     "MAX(Productos.ID) AS ID "

            Case CONST_SECCION_FAMILIAS
                sql = "SELECT " & _
                        "MIN(Familias.num_familia) AS num_familia, " & _
                        "MAX(Familias.nombre) AS nombre, " & _
                       "MAX(Familias.pvp) AS pvp, " & _
                       "MAX(Familias.color) AS color, " & _
                       "MAX(Familias.CampoVender) AS CampoVender, " & _
                       "1000000 AS total, " & _
                       "MAX(Familias.ID) AS ID "

            ' Only packs carry their own FROM, a filter on bd_activa = -1 and a GROUP BY on color
            ' and num_tipo.
            Case CONST_SECCION_PACK
                sql = "SELECT  " & _
                                     "Tipo_Pack.num_tipo AS num_pack, " & _
                                     "MAX(Tipo_Pack.nombre) AS nombre, " & _
                                     "MAX(Tipo_Pack.pvp) AS pvp, " & _
                                     "MAX(Tipo_Pack.color) AS color," & _
                                     "MAX(Tipo_Pack.CampoVender) AS CampoVender," & _
                                     "1000000 As total," & _
                                     "MAX(Tipo_Pack.ID) AS ID " & _
                                     "FROM Tipo_Pack " & _
                                     "WHERE Tipo_Pack.bd_activa = -1 " & _
                                     "GROUP BY Tipo_Pack.color,Tipo_Pack.num_tipo "

        End Select
        ' The Tag text is appended unless it equals CONST_CLIENTE_ELIMINADO.
        If lblInfoSeccion.Tag <> CONST_CLIENTE_ELIMINADO Then
            sql = sql & lblInfoSeccion.Tag
        End If
        sql = sql & " ORDER BY " & SalesGlobals.DefaultSeriesCode
        Dim dr As OleDbDataReader = SalesGlobals.Database.ConsultaBD(sql)

        Do While dr.Read()

            Dim ColorLetra As Color = SalesGlobals.ButtonFontColor
            Dim ColorFondo As Color
            ' A stored color of -65536 is parsed as the opaque ARGB value for pure red. It then
            ' keeps R 255, G 0, B 0 with COLOR_AMARILLO as alpha. An empty value falls back to the
            ' colorizer's default button background.
            If dr.Item("color").ToString.Length > 0 Then
                ColorFondo = Color.FromArgb(COLOR_AMARILLO, Color.FromArgb(CInt(dr.Item("color"))))
            Else
                ColorFondo = _colorizer.ObtenercolorFondoBoton
            End If

            ' This is the same positional test as the grid (item 3 against item 4), but here it
            ' turns the panel's font red instead of a cell.
            If SalesGlobals.CurrentSection = CONST_SECCION_PRODUCTOS Then
                If dr.Item(3) < dr(4) Then
                    ColorLetra = Color.Red
                End If
            End If



            Dim it As SalesGlobals.ProductLine
            ' Products pass item 3 and turn a DBNull PVP_ORIGINAL into 0. Other sections pass
            ' CONST_IVA in that slot and convert PVP_ORIGINAL directly.
            If SalesGlobals.CurrentSection = CONST_SECCION_PRODUCTOS Then
                it = New SalesGlobals.ProductLine(dr.Item(0).ToString, dr.Item(2).ToString, dr.Item(4).ToString, dr.Item(5).ToString, dr.Item(6).ToString, CDbl(dr.Item(1)), CDbl(dr.Item(3)), CDbl(dr.Item(4)), CDbl(IIf(IsDBNull(dr("PVP_ORIGINAL")), 0, dr("PVP_ORIGINAL"))))
            Else
                it = New SalesGlobals.ProductLine(dr.Item(0).ToString, dr.Item(2).ToString, dr.Item(4).ToString, dr.Item(5).ToString, dr.Item(6).ToString, CDbl(dr.Item(1)), CONST_IVA, CDbl(dr.Item(4)), CDbl(dr("PVP_ORIGINAL")))
            End If
            ' FormatNumber's second argument is the count of decimal places, so
            ' SalesGlobals.TaxPercent sets how many decimals the price caption shows.
            Me.objpanel_Item = SalesGlobals.BuildPanelObject(it, it.Name, dr(2).ToString, SalesGlobals.LabelFontColor, Me.cmd_Salir.ForeColor, ColorFondo, ColorLetra, FormatNumber(dr.Item(1), SalesGlobals.TaxPercent), False)

            ' objpanel_Item is overwritten on every row, but each panel keeps the handlers
            ' attached here and stays referenced from Items.
            AddHandler Me.objpanel_Item.ClickBoton, AddressOf Me.OnItemClicked
            AddHandler Me.objpanel_Item.MouseMouveBoton, AddressOf Me.PanelRegalos_MouseMouveBoton

            Items.Add(Me.objpanel_Item)
        Loop
        dr.Close()

        ' PanelItems receives the whole list in one call, after the reader is closed.
        Me.PanelItems.MostrarLista(Items)

    End Sub

    ''' <summary>
    ''' Clicks on panels with no Valor are ignored. Otherwise Valor holds the ProductLine built in
    ''' LoadItems and is handed to Venta.
    ''' </summary>
    Private Sub OnItemClicked(ByVal sender As Object, ByVal panel As PanelTactil.ObjetoPanel)

        If panel.Valor Is Nothing Then
            Exit Sub
        End If
        Dim it As SalesGlobals.ProductLine = CType(panel.Valor, SalesGlobals.ProductLine)

        Call Venta(it)

    End Sub

End Class
