' Fills a stock-movement grid from the LinStock table for a date range, and lets the user narrow
' it to one product and reset the screen. LoadStockRows queries grouped movement lines of one
' movement type and appends them to gridStock, tinting each row with a given colour that also
' decides the sign of the bundle count. The product picked through the search dialog is kept in
' lblNomProducto.Tag, which LoadStockRows reads as its optional product filter. ResetForm clears
' that Tag, the dynamic buttons and the grid.
Imports Utilidades.varios
Imports Utilidades.Formato
Imports Utilidades.Seguridad
Imports Buscar
Imports System.Data.OleDb
Imports Utilidades.Mensajes
Imports Utilidades.ConexionBD
Imports AppShared

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

    ''' <summary>
    ''' Rows are appended and never cleared here, so calls for several movement types stack up in
    ''' gridStock, each set marked by its own colorFondo.
    ''' </summary>
    Private Sub LoadStockRows(ByVal Boton As Button, ByVal colorFondo As Color, ByVal MovimientoEntregaT As Integer)
        'buscamos los movimientos no entregados
        Dim strSQL As String

        ' Every selected column that is not summed must appear in this GROUP BY.
        Dim strGroup As String = " GROUP BY FechaMovimiento, CodCliente, CodArticulo, CodAlmacen"
        strSQL = "SELECT  FechaMovimiento, CodCliente, CodArticulo, CodAlmacen, Sum(NumBultos) as Bultos  FROM LinStock " & _
                 " WHERE CodMovimientoT=" & MovimientoEntregaT & _
                 " AND FechaMovimiento >= #" & Format(dtpDesde.Value, _currentFilter) & "# AND FechaMovimiento <= #" & Format(dtpHasta.Value, _currentFilter) & "#"

        ' When any of the four removal keys is active, the query sums DifNumBultos instead and
        ' returns NumBultos per row, so NumBultos is added to the grouping to keep the query
        ' valid.
        If AppState.ActiveKey.Contains(EntregasQuitarS) = True Or AppState.ActiveKey.Contains(ReparacionesQuitarS) = True Or AppState.ActiveKey.Contains(PlantaQuitarS) = True Or AppState.ActiveKey.Contains(CorreosQuitarS) = True Then
            strGroup = strGroup & ", NumBultos"
            strSQL = "SELECT   FechaMovimiento, CodCliente, CodArticulo, CodAlmacen, NumBultos , Sum(DifNumBultos) as Bultos  FROM LinStock " & _
                     " WHERE CodMovimientoT=" & MovimientoEntregaT & _
                     " AND FechaMovimiento >= #" & Format(dtpDesde.Value, _currentFilter) & "# AND FechaMovimiento <= #" & Format(dtpHasta.Value, _currentFilter) & "# "

        End If
        ' An empty Tag means no product filter; quotes are doubled so a reference such as O'K
        ' becomes the literal 'O''K'.
        If lblNomProducto.Tag <> "" Then
            strSQL = strSQL & " AND CodArticulo='" & Replace(CStr(lblNomProducto.Tag), "'", "''")
            strSQL = strSQL & "'"
        End If
        ' The grouping goes last because it must follow the whole WHERE clause, including the
        ' optional product condition.
        strSQL = strSQL & strGroup
        Dim rs As OleDbDataReader
        rs = _connection.ConsultaBD(strSQL)
        While rs.Read
            Dim FilaDataGrid As Integer = gridStock.Rows.Add()
            Dim n As Integer = gridStock.Rows.Count - 1
            Dim row As DataGridViewRow
            row = gridStock.Rows.Item(n)


            row.Cells("FechaMov").Value = rs("FechaMovimiento")

            row.Cells("Proveedor").Value = rs("CodCliente")

            row.Cells("lblReferencia").Value = rs("CodArticulo")

            row.Cells("Desc").Value = AppState.LookupAmount(_connection, rs("CodAlmacen"))


            ' For ColorSalidas the count is shown negative, e.g. 5 becomes "-5", and a null sum
            ' shows "0". For the three delivery and mail colours a null sum leaves the cell empty.
            ' Any other colour sets no value here.
            Select Case colorFondo 'para poner en negativo
                Case ColorSalidas

                    If IsDBNull(rs("Bultos")) = False Then
                        row.Cells("Bultos").Value = "-" & rs("Bultos")
                    Else
                        row.Cells("Bultos").Value = "0"
                    End If

                Case ColorEntregasN, ColorEntregasY, ColorCorreos

                    If IsDBNull(rs("Bultos")) = False Then
                        row.Cells("Bultos").Value = rs("Bultos")
                    End If

            End Select


            'Modificamos el valor del campo bultos
            If AppState.ActiveKey.Contains(EntregasQuitarS) = True Or AppState.ActiveKey.Contains(ReparacionesQuitarS) = True Or AppState.ActiveKey.Contains(PlantaQuitarS) = True Or AppState.ActiveKey.Contains(CorreosQuitarS) = True Then
                ' In removal mode this overrides the colour branch: the reference cell becomes the
                ' summed count followed by LookupText's result, and Bultos takes EntregasNeg after
                ' the call.
                If IsDBNull(rs("Bultos")) = False Then
                    Dim EntregasNeg As Double = 0
                    row.Cells("lblReferencia").Value = rs("Bultos") & " " & AppState.LookupText(_connection, rs("NumBultos"), rs("CodArticulo"), EntregasNeg)
                    row.Cells("Bultos").Value = EntregasNeg
                End If
            End If


            ' The colour is applied to the whole row so that each movement type stays
            ' distinguishable in the combined grid.
            row.DefaultCellStyle.BackColor = colorFondo
            row = Nothing
        End While
        rs.Close()

        ' Clears the highlight the grid would otherwise leave on a row after loading.
        gridStock.ClearSelection()
    End Sub

#Region "GridPedidos"

    Private Sub ResetForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLimpiar.Click
        dtpDesde.Value = Date.Now
        dtpHasta.Value = dtpDesde.Value


        ' Each dynamic button is disposed before the list is emptied, so HasButtonNamed finds none
        ' afterwards.
        For Each Boton In _dynamicButtons
            Boton.Visible = False
            Boton.Dispose()
        Next
        _dynamicButtons.Clear()
        gridStock.Rows.Clear() 'Eliminamos todas las filas del Grid

        lblNomProducto.Text = ""
        ' An empty Tag is what LoadStockRows and HideProductControls read as "no product chosen".
        lblNomProducto.Tag = ""
        lblNomProducto.Visible = False
        cmdBuscar.Visible = False
        ApplyPanelVisibility()
        gridStock.Visible = False
    End Sub

    ''' <summary>
    ''' Scans the buttons in order, stops at the first name match, and returns False for an empty
    ''' list.
    ''' </summary>
    Private Function HasButtonNamed(ByVal CatPadre As String) As Boolean
        Dim BtnCategoriaEncontrado As Boolean = False
        Dim Encontrado As Integer = 0

        While BtnCategoriaEncontrado = False And Encontrado < _dynamicButtons.Count
            If _dynamicButtons.Item(Encontrado).Name = CatPadre Then
                BtnCategoriaEncontrado = True
            Else
                Encontrado = Encontrado + 1
            End If
        End While

        Return BtnCategoriaEncontrado
    End Function

    Private Sub OnSearchClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click

        Dim Producto As New Buscar.Productos
        Dim NumArt As String = Producto.Buscar(AppState.MainConnection)
        ' An empty result or "0" means nothing was picked. Otherwise the reply holds the reference
        ' before the first comma.
        If NumArt <> "" And NumArt <> "0" Then
            Dim Referencia As String = Split(NumArt, ",")(0)
            Dim IdArticulo As String = Split(NumArt, ",")(1)
            lblNomProducto.Tag = Referencia
            lblNomProducto.Text = GetProductName(_connection, Referencia)
            lblNomProducto.Visible = True
            cmdBuscar.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Returns "" when no article matches or its Descripcion is null.
    ''' </summary>
    Private Function GetProductName(ByVal conn As Utilidades.ConexionBD, ByVal Referencia As String) As String
        Dim Nombre As String = ""
        Dim rs As OleDbDataReader = conn.ConsultaBD("SELECT Descripcion FROM Articulos WHERE CodArticulo='" & Replace(Referencia, "'", "''") & "'")
        If rs.Read Then Nombre = CStr(IIf(IsDBNull(rs("Descripcion")), "", rs("Descripcion")))
        rs.Close()
        Return Nombre
    End Function

    Private Sub ShowProductControls(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNomProducto.MouseMove
        lblNomProducto.Visible = True
        cmdBuscar.Visible = True
    End Sub

    ''' <summary>
    ''' The controls are hidden only once a product is chosen, so with no product set they stay
    ''' visible.
    ''' </summary>
    Private Sub HideProductControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscar.MouseLeave
        If lblNomProducto.Tag <> "" Then
            cmdBuscar.Visible = False
            lblNomProducto.Visible = False
        End If
    End Sub

#End Region

End Class
