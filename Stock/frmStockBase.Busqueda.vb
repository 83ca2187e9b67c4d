' Fills the stock grid from a filtered query and builds the supplier button panel. The search
' button and the code box's Enter key both call LoadStockGrid. It picks a base query from the keys
' active in AppState, adds at most one WHERE filter and then the ordering, and binds the result to
' the grid. Two buttons switch between the section and supplier panels, and each leaves exactly
' one of them visible. LoadSupplierPanel turns every supplier row into a panel button after a
' leading "Resto" button, and wires each button to ShowPlainPanelDetail.
Imports System.ComponentModel
Imports Utilidades
Imports System.Data
Imports Utilidades.ConversionesTipos
Imports PanelTactil
Imports AppShared

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The query is chosen in steps: the default article query, then the no-tax query when key 11
    ''' is active. Any of keys 20, 36, 25 or 34 then replaces it with the cost query.
    ''' </summary>
    Private Sub LoadStockGrid(ByVal filtroTipo As String, ByVal valor As Object)
        Dim dSt As New DataSet()
        Dim parametros As New List(Of Object)
        Dim sSql As String = Consultas.Producto.consultaArticulos
        If AppState.ActiveKey.Contains(11) Then sSql = Consultas.Producto.consultaIvaSinImpuestos()

        ' This check runs after the key-11 check, so with keys 11 and 20 both active the cost
        ' query is used.
        If AppState.ActiveKey.Contains(20) Or AppState.ActiveKey.Contains(36) Or AppState.ActiveKey.Contains(25) Or AppState.ActiveKey.Contains(34) Then
            sSql = Consultas.Producto.consultaArticulosConCostes
        End If

        ' A filtroTipo matching no case adds no WHERE, so every article is returned.
        Select Case filtroTipo
            Case frmPrincipalControlStock.FiltroBusqueda.PorCodigo
                sSql &= " WHERE COD_ARTICULO=?"
                parametros.Add(valor)
            Case frmPrincipalControlStock.FiltroBusqueda.PorNombre
                sSql &= " WHERE NOM_ARTICULO like ?"
                ' Wrapping the value makes a substring match, so "tor" is sent as "%tor%".
                parametros.Add("%" & valor & "%")
            Case frmPrincipalControlStock.FiltroBusqueda.PorCodigoBarra
                sSql &= " WHERE COD_BARRA=?"
                parametros.Add(valor)
        End Select

        ' The ordering is appended after the filter so that the ORDER BY follows the WHERE.
        sSql &= Consultas.Producto.ordenArticulos

        Dim da As New OleDb.OleDbDataAdapter(sSql, AppState.MainConnection)
        ' OleDb placeholders are positional: values bind in the order they were added, and the
        ' name "?" plays no part.
        For Each parametro As Object In parametros
            da.SelectCommand.Parameters.AddWithValue("?", parametro)
        Next
        dSt.Reset()
        da.Fill(dSt, g_Stock.ARTICULOS)
        grid_Stock.DataSource = dSt.Tables(g_Stock.ARTICULOS)

        ' Clearing the selection after binding leaves no row highlighted.
        grid_Stock.ClearSelection()

        ' These are the same keys that selected the cost query, so the grid has the cost columns
        ' this loop reads.
        If AppState.ActiveKey.Contains(20) Or AppState.ActiveKey.Contains(36) Or AppState.ActiveKey.Contains(25) Or AppState.ActiveKey.Contains(34) Then

            For Each fila As DataGridViewRow In grid_Stock.Rows

                ' With no BASE_IVA, the cost cell shows PC_PVP_IVA instead; if that is also null,
                ' the cost stays null.
                If IsDBNull(fila.Cells(g_Stock.BASE_IVA).Value) Then
                    If Not IsDBNull(fila.Cells(g_Stock.PC_PVP_IVA).Value) Then
                        fila.Cells(g_Stock.PC_COSTE).Value = fila.Cells(g_Stock.PC_PVP_IVA).Value
                    Else
                        ' The cost column holds numbers, so "N/A" is shown for an empty cost.
                        fila.Cells(g_Stock.PC_COSTE).Value = DBNull.Value
                        fila.Cells(g_Stock.PC_COSTE).Style.NullValue = "N/A"
                    End If
                End If
            Next
        End If

    End Sub


    Private Sub ClearCode(sender As Object, e As EventArgs) Handles cmdLimpiarCodigo.Click
        txtCodigo.Text = ""
    End Sub

    Private Sub SearchByCode(sender As Object, e As EventArgs) Handles cmdBuscarCodigo.Click

        LoadStockGrid(frmPrincipalControlStock.FiltroBusqueda.PorCodigo, txtCodigo.Text)

    End Sub


    ''' <summary>
    ''' Enter runs the code search and Escape empties the code box.
    ''' </summary>
    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                SearchByCode(sender, System.EventArgs.Empty)
            Case ChrW(Keys.Escape)
                ClearCode(sender, System.EventArgs.Empty)
        End Select
    End Sub

    Private Sub ShowSupplierView(sender As Object, e As EventArgs) Handles cmdProveedor.Click
        panelSeccion.Visible = False
        panelProveedor.Visible = True
    End Sub

    Private Sub ShowSectionView(sender As Object, e As EventArgs) Handles cmdSecciones.Click
        panelSeccion.Visible = True
        panelProveedor.Visible = False
    End Sub

    Private Sub LoadSupplierPanel()
        ' ind starts at MAX_CARACTERES, so ind Mod MAX_CARACTERES is 0 and "Resto" gets
        ' GetStateColor(0).
        Dim ind As Integer = ConstantesGlobales.MAX_CARACTERES
        Dim lista As New List(Of Object)
        Dim drTpv As OleDb.OleDbDataReader = _connection.ConsultaBD(Consultas.Producto.consultaTodosProveedores)

        objpanel_Prov = New ObjetoPanel
        Dim cont As Integer = ind Mod ConstantesGlobales.MAX_CARACTERES
        objpanel_Prov.VisibleLabel = ConstantesGlobales.MOSTRAR_NOMBRE_SECCION
        objpanel_Prov.ColorBoton = GetStateColor(cont)
        objpanel_Prov.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel_Prov.ColorLetraLabel = lblTitulo.ForeColor
        objpanel_Prov.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel_Prov.FuenteTextoBoton = New Font(ConstantesGlobales.TIPO_LETRA_HEADERS, g_Globales.SIZE_NORMAL_FUNCIONES, FontStyle.Regular)
        objpanel_Prov.TextoBoton = "Resto"
        objpanel_Prov.Anchor = DesignerProperties.AnchorCuadradoAjustado
        ' Only "Resto" has no Valor; every supplier button carries an ItemRef.
        objpanel_Prov.Valor = Nothing
        objpanel_Prov.ColorMarcoBoton = _buttonBorderColor
        AddHandler objpanel_Prov.ClickBoton, AddressOf ShowPlainPanelDetail
        lista.Add(objpanel_Prov)
        ' ind grows by MAX_CARACTERES_FUNCIONES per button, so fallback colours cycle through ind
        ' Mod MAX_CARACTERES.
        ind = ind + ConstantesGlobales.MAX_CARACTERES_FUNCIONES

        ' Finally closes the reader even when a row throws, but then MostrarLista is never
        ' reached.
        Try
        While drTpv.Read
            objpanel_Prov = New ObjetoPanel
            objpanel_Prov.VisibleLabel = ConstantesGlobales.MOSTRAR_NOMBRE_SECCION
            ' A colour value longer than MIN_CARACTERES_HEX_COLOR is read as an integer ARGB and
            ' given OPACIDAD_ALFA_COLOR as alpha. Otherwise the cycling state colour is used.
            If drTpv(g_Stock.COLOR_FAMILIA).ToString.Length > ConstantesGlobales.MIN_CARACTERES_HEX_COLOR Then
                objpanel_Prov.ColorBoton = Drawing.Color.FromArgb(ConstantesGlobales.OPACIDAD_ALFA_COLOR, Drawing.Color.FromArgb(CInt(drTpv(g_Stock.COLOR_FAMILIA))))
            Else
                cont = ind Mod ConstantesGlobales.MAX_CARACTERES
                objpanel_Prov.ColorBoton = GetStateColor(cont)
            End If
            objpanel_Prov.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objpanel_Prov.ColorLetraLabel = lblTitulo.ForeColor
            objpanel_Prov.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objpanel_Prov.FuenteTextoBoton = New Font(ConstantesGlobales.TIPO_LETRA_HEADERS, g_Globales.SIZE_NORMAL_FUNCIONES, FontStyle.Regular)
            objpanel_Prov.TextoBoton = CStr(drTpv(g_Stock.NOM_USUARIO))
            objpanel_Prov.Anchor = DesignerProperties.AnchorCuadradoAjustado
            ' The ItemRef passes the code, name, address, phone and fax as strings to the click
            ' handler.
            Dim camposFinal As New ItemRef(drTpv(g_Stock.COD_USUARIO).ToString(), drTpv(g_Stock.NOM_USUARIO).ToString(), _
                                                                  drTpv(g_Stock.DOMICILIO).ToString(), drTpv(g_Stock.TELEFONO).ToString(), drTpv(g_Stock.FAX).ToString())
            objpanel_Prov.Valor = camposFinal
            objpanel_Prov.ColorMarcoBoton = _buttonBorderColor
            AddHandler objpanel_Prov.ClickBoton, AddressOf ShowPlainPanelDetail
            lista.Add(objpanel_Prov)
            ind = ind + ConstantesGlobales.MAX_CARACTERES_FUNCIONES
        End While
        Finally
            drTpv.Close()
        End Try
        ' The panel receives the whole list at once, with "Resto" first.
        panelProveedor.MostrarLista(lista)
    End Sub


End Class
