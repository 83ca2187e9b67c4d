' Copies the inventory grid into the Inventario table and then opens a stock valuation report.
' Clicking the print button first calls SaveInventoryRows, which clears the table through a new
' connection stored in AppState.SecondaryConnection and inserts one record per grid row. Only then
' is a report chosen from AppState.ActiveKey, so the report reads the freshly written rows.
Imports PanelTactil.Teclado
Imports Utilidades.ComprobarTipos
Imports ConfRegional.ConfiguracionRegional
Imports Utilidades.Varios
Imports Listados_Principal
Imports System.Data.OleDb
Imports AppShared
Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

#Region "Funciones auxiliares"
    'Cargamos los datos en la tabla Inventario
    Private Sub SaveInventoryRows()
        ' The database path is built from the application's startup folder, so the file is located
        ' relative to where the program runs.
        Dim Ruta As String = CadenaConexionAccess & Application.StartupPath & ConexionBD
        AppState.SecondaryConnection = New OleDbConnection(Ruta)
        AppState.SecondaryConnection.Open()
        Dim BD As New Utilidades.ConexionBD(AppState.SecondaryConnection)
        Dim Sql As String
        ' Emptying the table first means each save replaces the previous inventory instead of
        ' appending to it.
        Sql = "DELETE FROM [Inventario]"

        BD.GrabacionBD(Sql)

        Dim TablaInventario As New DataTable
        Dim Adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM Inventario", AppState.SecondaryConnection)
        Dim ComandoAIB As New OleDb.OleDbCommandBuilder(Adaptador)
        ' Only an insert command is generated, because every row added below is new.
        Adaptador.InsertCommand = ComandoAIB.GetInsertCommand(True)


        ' The table was just emptied, so this fill loads no rows and only supplies the column
        ' schema that NewRow needs.
        Adaptador.Fill(TablaInventario)



        Dim FilaInvIngreso As DataGridViewRow
        Dim rowNewIngreso As DataRow
        Dim Fecha As Date
        For Each FilaInvIngreso In gridInv.Rows
            rowNewIngreso = TablaInventario.NewRow
            Fecha = FilaInvIngreso.Cells("Fec").Value
            rowNewIngreso.Item("Codigo") = FilaInvIngreso.Cells("Cod").Value
            ' The date is stored as a culture-dependent short date string.
            rowNewIngreso.Item("Fecha") = Fecha.ToShortDateString
            rowNewIngreso.Item("Importe_und") = FilaInvIngreso.Cells("Pvd").Value
            rowNewIngreso.Item("PVP") = FilaInvIngreso.Cells("Pvp").Value
            rowNewIngreso.Item("Tipo") = FilaInvIngreso.Cells("IVA").Value
            rowNewIngreso.Item("Descrip") = FilaInvIngreso.Cells("Det").Value
            rowNewIngreso.Item("Proveedor") = FilaInvIngreso.Cells("Prov").Value
            rowNewIngreso.Item("Familia") = FilaInvIngreso.Cells("Fam").Value
            rowNewIngreso.Item("Lote") = FilaInvIngreso.Cells("Lot").Value
            rowNewIngreso.Item("VEv") = FilaInvIngreso.Cells("Cant").Value

            ' Both totals are copied unchanged onto every row.
            rowNewIngreso.Item("TotalAnterior") = txtTotalAnterior.Text
            rowNewIngreso.Item("TotalActual") = txtTotalActual.Text

            TablaInventario.Rows.Add(rowNewIngreso)
        Next

        ' Update issues one INSERT per added row, so 12 grid rows give i = 12.
        Dim i As Integer = Adaptador.Update(TablaInventario)

    End Sub


#End Region

#Region "Botones"
    Private Sub OnPrintValuationClick(sender As System.Object, e As System.EventArgs) Handles cmdImprimirValStock.Click
        Call SaveInventoryRows()


        ' Any key containing one of these words selects the "inv" report; all other keys use
        ' "InvisSql".
        If AppState.ActiveKey.Contains("Access") = True Or AppState.ActiveKey = "Access" _
            Or AppState.ActiveKey.Contains("Contable") = True Or AppState.ActiveKey.Contains("Stocks") = True _
            Or AppState.ActiveKey.Contains("Estadistica") = True Or AppState.ActiveKey.Contains("Top") = True _
            Or AppState.ActiveKey.Contains("Facturas_vta") = True Or AppState.ActiveKey.Contains("Desconocido") = True Then
            ShowReport("inv")
        Else
            ShowReport("InvisSql")
        End If

    End Sub

#End Region

End Class
