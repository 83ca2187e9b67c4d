' Sets up and runs the bono sales screen: it reads the saved product display mode, places the
' touch panel and the list panel at the same spot, and fills the touch panel with one button per
' row of a query. Client and service searches feed a sell dialog, and a delete dialog acts on the
' selected grid row. After either dialog returns OK, ReloadBonos refreshes the grid.
' PantallaInicial fixes the setup order: the accent color and the display mode must be set before
' the steps that read them.
Imports BonoReferences

Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' _accentColor is assigned first because LoadPanelButtons copies it into every button frame,
    ''' and CargarDatosIniciales must run before LayoutPanels because LayoutPanels picks the visible
    ''' panel from _displayMode.
    ''' </summary>
    Public Sub PantallaInicial()
        _accentColor = _colorHelper.ObtenerColor_MarcoBoton
        CargarDatosMigracion()
        CargarDatosIniciales()
        LayoutPanels()
        LoadPanelButtons()
        LoadServices()
        ReloadBonos()
        ColorearFrameConBoton(Frame4)
    End Sub
    ''' <summary>
    ''' Only the first row of Configuraciones is read; with no rows _displayMode keeps its previous
    ''' value, and a null column gives 0, which LayoutPanels treats as touch mode.
    ''' </summary>
    Public Sub CargarDatosIniciales()
        Dim Resultado As OleDb.OleDbDataReader
        Resultado = _database.ConsultaBD("Select * From Configuraciones")
        If Resultado.Read Then
            _displayMode = IIf(IsDBNull(Resultado!VisualizacionProductos), 0, Resultado!VisualizacionProductos)
        End If
        Resultado.Close()
    End Sub

    ''' <summary>
    ''' Both help buttons share this handler. The first argument is set only when gAlmacen is
    ''' "Unico" and is otherwise empty; the second is built from the title, e.g. "Alta Bonos" gives
    ''' StartupPath &amp; "\Ayuda\altabonos.htm".
    ''' </summary>
    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim cAyuda As String = ""
        If gAlmacen = "Unico" Then
            cAyuda = "034_13z_BonosII.htm"
        End If
        FormScaler.AbrirAyuda(cAyuda, Application.StartupPath & "\Ayuda\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".htm")
    End Sub

    Private Sub OpenRegionalConfig(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim frm As New ConfRegional.frm_Principal(gConeccionBd, gUsu, gloUsu, FormScaler, gobjAdmin)
        frm.Show()
    End Sub

    Private Sub ClearNameBox()
        txtnombre.Text = ""
    End Sub

    ''' <summary>
    ''' sender is used late-bound, so this relies on the handler being wired only to controls with a
    ''' BackColor, here txtnombre.
    ''' </summary>
    Private Sub ApplyFocusColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnombre.GotFocus
        sender.BackColor = _colorHelper.ObtenerColor_Foco
    End Sub

    Private Sub ApplyTextBoxColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnombre.LostFocus
        sender.BackColor = _colorHelper.ObtenercolorTextBox
    End Sub

    Private Sub OnDeleteBonoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        ' With no current cell there is no row whose Codigo could be passed to the delete dialog.
        If gridBonos.CurrentCell Is Nothing Then Exit Sub
        Dim frm As New frm_EliminacionBono(_accessMode, gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("Codigo").Value)
        Dim resul As DialogResult

        resul = frm.ShowDialog

        ' The grid is reloaded only on OK, so cancelling the dialog leaves it as it was.
        If resul = Windows.Forms.DialogResult.OK Then
            ReloadBonos()
        End If

    End Sub

    ''' <summary>
    ''' Kept in step with ShowListPanel: the highlight color marks the button of the visible panel,
    ''' and the other button takes the exit button's color.
    ''' </summary>
    Private Sub ShowTouchPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTactil.Click

        frTactil.Visible = True
        frLista.Visible = False
        btnTactil.BackColor = _colorHelper.ObtenerColor_Resalto
        btnLista.BackColor = cmd_Salir.BackColor

    End Sub

    Private Sub ShowListPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLista.Click

        frTactil.Visible = False
        frLista.Visible = True
        btnTactil.BackColor = cmd_Salir.BackColor
        btnLista.BackColor = _colorHelper.ObtenerColor_Resalto

    End Sub

    Private Sub SearchClient(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarClientes.Click

        Dim objBusquedas As New Buscar.Clientes
        Dim IDCliente As String

        IDCliente = objBusquedas.Buscar(gConeccionBd)
        ' The result is compared with the cancel text exactly; any other value is taken to hold a
        ' ":" separator.
        If Not IDCliente = Buscar.Clientes.CANCELADO Then
            ' The search returns its cancel text or "number:description", e.g. "123:Desc" gives "123".
            Dim NumCliente As String = Split(IDCliente, ":")(0)
            Dim DesCliente As String = Split(IDCliente, ":")(1)

            ' The visible text is the name looked up for the number, while Tag keeps the number
            ' itself, which SearchService passes to frm_VenderBono.
            txtnombre.Text = obtenernombreCliente(NumCliente)
            txtnombre.Tag = NumCliente

        End If
    End Sub

    Private Sub SearchService(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarServicios.Click
        Dim strinfo As String
        Dim objServicios As New Buscar.Servicios
        strinfo = objServicios.Buscar(gConeccionBd)

        ' An empty result means no service was chosen; otherwise the code is the part before the
        ' first "¬".
        If strinfo <> "" Then
            Dim codigoServicio As String = Split(strinfo, "¬")(0)
            Dim DescripcionServicio As String = Split(strinfo, "¬")(1)

            ' The client comes from whatever the last client search left in txtnombre's Text and
            ' Tag.
            Dim frm As New frm_VenderBono(_accessMode, codigoServicio, txtnombre.Tag, txtnombre.Text)
            Dim resultado As DialogResult

            resultado = frm.ShowDialog

            If resultado = Windows.Forms.DialogResult.OK Then
                ReloadBonos()
            End If

        End If
    End Sub


    Private Sub LayoutPanels()

        ' The list panel sits directly under the service search button and lines up with the touch
        ' button; the touch panel takes the same location, so only visibility decides which one
        ' shows.
        Me.frLista.Top = Me.cmdBuscarServicios.Top + Me.cmdBuscarServicios.Height
        Me.frLista.Left = Me.btnTactil.Left
        Me.frTactil.Location = frLista.Location

        ' 0 selects the touch panel, and any other value selects the list.
        If _displayMode = 0 Then
            Me.frTactil.Visible = True
            Me.frLista.Visible = False
            Me.btnTactil.BackColor = _colorHelper.ObtenerColor_Resalto
            Me.btnLista.BackColor = Me.cmd_Salir.BackColor
        Else
            Me.frTactil.Visible = False
            Me.frLista.Visible = True
            Me.btnTactil.BackColor = Me.cmd_Salir.BackColor
            Me.btnLista.BackColor = _colorHelper.ObtenerColor_Resalto
        End If

    End Sub

    Private Sub LoadPanelButtons()
        ' The first button is fixed, with Valor Nothing, and comes before the query rows;
        ' SelectServicio handles clicks from all buttons.
        Dim listaBotones As New List(Of Object)
        Dim Resultado As OleDb.OleDbDataReader = _database.ConsultaBD(ResourceStrings.ReadString(3015))

        objpanel_Secc = New PanelTactil.ObjetoPanel
        objpanel_Secc.VisibleLabel = False
        objpanel_Secc.ColorBoton = _colorHelper.ObtenercolorFondoBoton
        objpanel_Secc.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel_Secc.ColorLetraLabel = lblTitulo.ForeColor
        objpanel_Secc.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel_Secc.ColorMarcoBoton = _accentColor
        objpanel_Secc.FuenteTextoBoton = New Font(ResourceStrings.ReadString(168), 9.75F, FontStyle.Bold)
        objpanel_Secc.TextoBoton = ResourceStrings.ReadString(3219)
        objpanel_Secc.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        objpanel_Secc.Valor = Nothing
        AddHandler objpanel_Secc.ClickBoton, AddressOf SelectServicio
        listaBotones.Add(objpanel_Secc)

        While Resultado.Read
            objpanel_Secc = New PanelTactil.ObjetoPanel
            objpanel_Secc.VisibleLabel = False
            ' An empty color column falls back to the default button color; otherwise the stored
            ' integer is read as ARGB and alpha is forced to 255, so a stored value with zero
            ' alpha still paints opaque.
            If Resultado(ResourceStrings.ReadString(3230)).ToString.Length > 0 Then
                objpanel_Secc.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(Resultado(ResourceStrings.ReadString(3230)))))
            Else
                objpanel_Secc.ColorBoton = _colorHelper.ObtenercolorFondoBoton
            End If
            objpanel_Secc.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objpanel_Secc.ColorLetraLabel = lblTitulo.ForeColor
            objpanel_Secc.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objpanel_Secc.ColorMarcoBoton = _accentColor
            objpanel_Secc.FuenteTextoBoton = New Font(ResourceStrings.ReadString(168), 9.75F, FontStyle.Bold)
            objpanel_Secc.TextoBoton = Resultado(ResourceStrings.ReadString(1825)).ToString
            objpanel_Secc.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            ' Five columns of the row are kept in a BonoInfo as the button's Valor, which is what
            ' a click hands to SelectServicio.
            Dim info As New BonoInfo(Resultado(ResourceStrings.ReadString(1812)).ToString, Resultado(ResourceStrings.ReadString(1825)).ToString, Resultado(ResourceStrings.ReadString(3241)).ToString, Resultado(ResourceStrings.ReadString(3254)).ToString, Resultado(ResourceStrings.ReadString(1785)).ToString)
            objpanel_Secc.Valor = info
            AddHandler objpanel_Secc.ClickBoton, AddressOf SelectServicio
            listaBotones.Add(objpanel_Secc)
        End While
        Resultado.Close()

        ' The panel receives the whole list at once, after the reader has been closed.
        panelSecciones.MostrarLista(listaBotones)
    End Sub

End Class
