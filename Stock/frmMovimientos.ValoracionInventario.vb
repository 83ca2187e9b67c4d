' Builds the stock-valuation screen and two stock exports on the movements form. The valuation
' button fills gridInv from the main connection, shades four columns, totals columns v and u, and
' hides two columns for some licence keys. Clicking a gridStock cell hides rows whose value in
' that column differs, and the undo button shows every row again. Button4 rewrites the grafico
' table on a secondary connection from either gridStockActual or gridStock, then opens a report
' after a modal wait dialog.
Imports System.Data.OleDb
Imports Utilidades.Msg
Imports AppShared
Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Private Sub ShowInventoryValuation(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdValInventarios.Click
        ApplyPanelVisibility()
        ' The frame is aligned to the top of cmdEntradas and the left of cmd_Ayuda, and its width
        ' runs to the right edge of cmd_Salir. For example, Ayuda.Left 10 with Salir.Left 700 and
        ' width 80 gives a width of 770.
        Me.frValInventarios.Top = Me.cmdEntradas.Top
        Me.frValInventarios.Left = Me.cmd_Ayuda.Left
        Me.frValInventarios.Width = Me.cmd_Salir.Left + Me.cmd_Salir.Width - Me.frValInventarios.Left
        Me.frValInventarios.Visible = True
        Me.Button4.Visible = True
        Me.cmdImprimirValStock.Visible = True
        ' Label8's colour is applied below to four grid columns, so the label matches that column
        ' shading.
        Me.Label7.BackColor = Me.gridInv.BackgroundColor
        Me.Label8.BackColor = Color.LightGray
        Dim nieto As String
        nieto = ResourceStrings.ReadString(12280)
        Dim nietoBis As String
        nietoBis = ResourceStrings.ReadString(12474)
        Dim ambitoComercial As String
        ' The query text is three resource strings joined in this order.
        ambitoComercial = nietoBis + nieto + ResourceStrings.ReadString(13600)
        Dim dataGrid As DataGridView
        Dim tabla_tra As New DataSet
        Dim da_tra As OleDbDataAdapter
        da_tra = New OleDbDataAdapter(ambitoComercial, AppState.MainConnection)
        ' Reset empties the DataSet before the first Fill loads it.
        tabla_tra.Reset()
        da_tra.Fill(tabla_tra, "entSalComercial")
        dataGrid = Me.gridInv
        dataGrid.DataSource = _
            tabla_tra.Tables("entSalComercial")
        ' The second query embeds today's date as ToShortDateString, so its format follows the
        ' current culture.
        ambitoComercial = ResourceStrings.ReadString(13977) + Date.Now.ToShortDateString + ResourceStrings.ReadString(14044)
        da_tra = New OleDbDataAdapter(ambitoComercial, AppState.MainConnection)
        da_tra.Fill(tabla_tra, "entSalComercial")
        dataGrid = Me.gridInv
        dataGrid.DataSource = _
            tabla_tra.Tables("entSalComercial")
        da_tra = New OleDbDataAdapter(ambitoComercial, AppState.MainConnection)
        da_tra.Fill(tabla_tra, "entSalComercial")
        dataGrid = Me.gridInv
        dataGrid.DataSource = _
            tabla_tra.Tables("entSalComercial")
        dataGrid.Columns.Item(ResourceStrings.ReadString(14732)).DefaultCellStyle.BackColor = Me.Label8.BackColor
        dataGrid.Columns.Item(ResourceStrings.ReadString(14757)).DefaultCellStyle.BackColor = Me.Label8.BackColor
        dataGrid.Columns.Item(ResourceStrings.ReadString(14788)).DefaultCellStyle.BackColor = Me.Label8.BackColor
        dataGrid.Columns.Item(ResourceStrings.ReadString(14813)).DefaultCellStyle.BackColor = Me.Label8.BackColor
        dataGrid.ClearSelection()
        ' FormatNumber uses numDecimales decimals, with no leading zero, no parentheses for
        ' negatives and no digit grouping. For example, a sum of 1234.5 with 2 decimals gives
        ' "1234.50".
        Me.txtTotalAnterior.Text = FormatNumber(tabla_tra.Tables("entSalComercial").Compute("sum(v)", ""), numDecimales, False, False, False)
        Me.txtTotalActual.Text = FormatNumber(tabla_tra.Tables("entSalComercial").Compute("sum(u)", ""), numDecimales, False, False, False)
        ' One key is tested by equality and the rest by substring. Any match hides the two columns
        ' below.
        If AppState.ActiveKey.Contains(ResourceStrings.ReadString(735)) Or _
            AppState.ActiveKey = ResourceStrings.ReadString(794) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(855)) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(910)) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(876)) Or _
            AppState.ActiveKey.Contains(ResourceStrings.ReadString(891)) _
            Then
            dataGrid.Columns.Item(ResourceStrings.ReadString(4460)).Visible = False
            dataGrid.Columns.Item(ResourceStrings.ReadString(4197)).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each control is shown only when its packed integer is nonzero. Every view handler calls this
    ''' first so the panels start from the same state.
    ''' </summary>
    Private Sub ApplyPanelVisibility()
        Me.frValInventarios.Visible = PackedResource.ReadInt32(5580) <> 0
        Me.gridStock.Visible = PackedResource.ReadInt32(5584) <> 0
        Me.frStockActual.Visible = PackedResource.ReadInt32(5588) <> 0
        Me.Button4.Visible = PackedResource.ReadInt32(5592) <> 0
        Me.cmdImprimirValStock.Visible = PackedResource.ReadInt32(5596) <> 0
    End Sub

    Private Sub OnStockCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridStock.CellClick
        ' A click filters only when both the row and column indexes exceed thresholds read from
        ' the packed resource.
        If e.RowIndex > PackedResource.ReadInt32(5600) And e.ColumnIndex > PackedResource.ReadInt32(5604) Then
            FilterStockRows(CStr(Me.gridStock.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), Me.gridStock.Columns(e.ColumnIndex).Name, Me.gridStock)
        End If
    End Sub

    ''' <summary>
    ''' A row whose value in the column is DBNull is forced visible, and a row whose value differs
    ''' is hidden. Matching rows keep their current visibility, so successive clicks narrow the
    ''' shown rows further. Nothing happens to rows when the column name is absent.
    ''' </summary>
    Private Sub FilterStockRows(ByVal filtro As String, ByVal nomcolumna As String, ByVal dgv As DataGridView)
        If (dgv.Columns.Contains(nomcolumna)) Then
            For Each row As DataGridViewRow In dgv.Rows
                If (IsDBNull(row.Cells(nomcolumna).Value)) Then
                    row.Visible = True
                Else
                    If (row.Cells(nomcolumna).Value <> filtro) Then
                        row.Visible = False
                    End If
                End If
            Next
        End If
        ' The undo button fills the vertical gap between the bottom of cmdTraspasos and the top of
        ' gridStock.
        Me.cmdDeshacerFiltro.Height = Me.gridStock.Top - (Me.cmdTraspasos.Top + Me.cmdTraspasos.Height)
        ' The width is a third of cmdTraspasos, rounded by CInt. A width of 100 gives 33.
        Me.cmdDeshacerFiltro.Width = CInt(Me.cmdTraspasos.Width / 3)
        Me.cmdDeshacerFiltro.Top = Me.cmdTraspasos.Top + Me.cmdTraspasos.Height
        Me.cmdDeshacerFiltro.Left = Me.cmdStock.Left + Me.cmdDeshacerFiltro.Width
        Me.cmdDeshacerFiltro.Visible = True
        dgv.ClearSelection()
    End Sub

    ''' <summary>
    ''' Undoes all stacked filters at once, but the undo button stays visible.
    ''' </summary>
    Private Sub ShowAllStockRows(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeshacerFiltro.Click
        Dim grid As DataGridViewRow
        For Each grid In Me.gridStock.Rows
            grid.Visible = True
        Next
    End Sub

    Private Sub OnSaveStockClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        ' The visible frame decides both the source grid and the report to open.
        If Me.frStockActual.Visible = True Then
            SaveActualStock()
            If AppState.ActiveKey.Contains(ResourceStrings.ReadString(855)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(910)) _
            Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(876)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(891)) Then
                ShowReport("Stock.grafico.rdlc")
            Else
                ShowReport("Stock.grafico2.rdlc")
            End If
        Else
            SaveStock()
            ShowReport("Stock.grafico3.rdlc")
        End If
    End Sub

    ''' <summary>
    ''' The wait dialog is placed 500 left of and 400 above the form centre. For example, a 1200×900
    ''' form gives the point (100, 50). The report form opens non-modally only after the dialog
    ''' closes, whatever it returns.
    ''' </summary>
    Private Sub ShowReport(ByVal nombreReport As String)
        Dim pos As Point
        Dim size As Size
        pos = New Point(CInt((Me.Width / 2) - 500), CInt((Me.Height / 2) - 400))
        size = New Size(10000, 1200)
        Dim fe As New frmEspera(AppState.MainConnection, pos, size, AppState.ColorSettings, AppState.ResizeSettings, AppState.CurrentStep)
        Dim result As DialogResult
        result = fe.ShowDialog()
        Dim frm As New frmGrafico()
        frm.ReportViewer1.LocalReport.ReportEmbeddedResource = nombreReport
        frm.Show()
    End Sub

    Private Sub SaveActualStock()
        Dim con As Utilidades.ConexionBD
        ' The connection string wraps the application's startup folder between two resource
        ' strings. The connection is opened and kept in AppState.SecondaryConnection, replacing
        ' any earlier one.
        Dim cadena As String = ResourceStrings.ReadString(15006) + Application.StartupPath + ResourceStrings.ReadString(15099)
        AppState.SecondaryConnection = New System.Data.OleDb.OleDbConnection(cadena)
        AppState.SecondaryConnection.Open()
        con = New Utilidades.ConexionBD(AppState.SecondaryConnection)
        'Grabar
        Dim grid As DataGridViewRow
        Dim fila As System.Data.DataRow
        Dim intNumFilas As Integer
        Dim intNumCols As Integer

        ' All existing grafico rows are deleted, so each save rewrites the table completely.
        intNumFilas = con.GrabacionBD("DELETE FROM grafico")
        Dim tablaCabe As New DataTable
        Dim daAlb As New OleDbDataAdapter("SELECT * FROM grafico", AppState.SecondaryConnection)
        Dim builderAlb As New OleDbCommandBuilder(daAlb)

        ' Passing True makes the generated insert command name its parameters after the columns.
        daAlb.InsertCommand = builderAlb.GetInsertCommand(True)

        ' After the delete, Fill mainly gives tablaCabe the grafico columns. Its return value is
        ' the number of rows it loaded.
        intNumCols = daAlb.Fill(tablaCabe)

        ' Every grid row is copied, including rows a filter has hidden. The source cells are found
        ' by column name.
        For Each grid In Me.gridStockActual.Rows
            fila = tablaCabe.NewRow
            fila(ResourceStrings.ReadString(15220)) = grid.Cells(ResourceStrings.ReadString(4884)).Value
            fila(ResourceStrings.ReadString(15233)) = grid.Cells(ResourceStrings.ReadString(15246)).Value
            fila(ResourceStrings.ReadString(15275)) = grid.Cells(ResourceStrings.ReadString(4415)).Value
            fila(ResourceStrings.ReadString(15294)) = grid.Cells(ResourceStrings.ReadString(15307)).Value
            fila(ResourceStrings.ReadString(15324)) = grid.Cells(ResourceStrings.ReadString(15337)).Value
            fila(ResourceStrings.ReadString(15354)) = grid.Cells(ResourceStrings.ReadString(15373)).Value
            fila(ResourceStrings.ReadString(15396)) = grid.Cells(ResourceStrings.ReadString(4527)).Value
            fila(ResourceStrings.ReadString(15415)) = grid.Cells(ResourceStrings.ReadString(5129)).Value
            tablaCabe.Rows.Add(fila)
        Next

        ' Update sends each added row through the insert command.
        daAlb.Update(tablaCabe)
    End Sub

    Private Sub SaveStock()
        Dim con As Utilidades.ConexionBD
        Dim cadena As String = ResourceStrings.ReadString(15006) + Application.StartupPath + ResourceStrings.ReadString(15099)
        AppState.SecondaryConnection = New System.Data.OleDb.OleDbConnection(cadena)
        AppState.SecondaryConnection.Open()
        con = New Utilidades.ConexionBD(AppState.SecondaryConnection)
        'Grabar
        Dim grid As DataGridViewRow
        Dim fila As System.Data.DataRow
        Dim intNumFilas As Integer
        Dim intNumCols As Integer
        con.GrabacionBD("DELETE FROM grafico")
        Dim tablaCabe As New DataTable
        Dim daAlb As New OleDbDataAdapter("SELECT * FROM grafico", AppState.SecondaryConnection)
        Dim builderAlb As New OleDbCommandBuilder(daAlb)

        daAlb.InsertCommand = builderAlb.GetInsertCommand(True)

        intNumCols = daAlb.Fill(tablaCabe)

        ' The cells are read by position, so grafico receives the first six columns of gridStock
        ' in their current order. Hidden rows are included.
        For Each grid In Me.gridStock.Rows
            fila = tablaCabe.NewRow
            fila(ResourceStrings.ReadString(15428)) = grid.Cells(0).Value
            fila(ResourceStrings.ReadString(15233)) = grid.Cells(1).Value
            fila(ResourceStrings.ReadString(15441)) = grid.Cells(2).Value
            fila(ResourceStrings.ReadString(15275)) = grid.Cells(3).Value
            fila(ResourceStrings.ReadString(15294)) = grid.Cells(4).Value
            fila(ResourceStrings.ReadString(15324)) = grid.Cells(5).Value
            tablaCabe.Rows.Add(fila)
        Next
        intNumFilas = daAlb.Update(tablaCabe)

    End Sub
End Class
