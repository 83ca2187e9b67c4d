' Prepares the stock form on load by placing its panels and button frame, reading two
' configuration rows through the shared connection, and choosing which cost columns and which help
' button to show from the active key. Load runs CargarDatosIniciales and then
' CargarDatosMigracion, and these store values in form fields and AppState. Key handling sends F7
' to the quick-search code box. Two configured characters typed in the name box either run the
' name search through LoadStockGrid or clear the box.
Imports Utilidades
Imports AppShared

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region

#Region " Eventos "

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        AddHandler Me.KeyDown, AddressOf OnFormKeyDown
        panelSeccion.Top = 186
        panelSeccion.Left = 0

        ' The section panel's location is set first, so the supplier panel lands on the same spot
        ' and the two panels overlap.
        panelProveedor.Location = panelSeccion.Location

        frBotones.Top = 556
        frBotones.Left = 0

        _buttonBorderColor = AppState.ColorSettings.ObtenerColor_MarcoBoton

        LoadSupplierPanel()
        LoadPanels()

        CargarDatosIniciales()
        CargarDatosMigracion()

        AppState.UpdatePanelVisibility(Frame4)

        ' Contains matches substrings, so any key that includes one of these four fragments shows
        ' both cost columns. Any other key leaves the columns at their designer visibility.
        If AppState.ActiveKey.Contains("SUR") Or AppState.ActiveKey.Contains("ALC") Or AppState.ActiveKey.Contains("SPO") Or AppState.ActiveKey.Contains("MOR") Then
            grid_Stock.Columns("Coste Medio").Visible = True
            grid_Stock.Columns("Coste Medio Puesto").Visible = True
        End If

        ' Both help buttons share one position, and the branch below makes exactly one of them
        ' visible.
        cmdAyudaHtml.Location = cmd_Ayuda.Location

        If AppState.ActiveKey = ResourceStrings.ReadString(12055) Then
            cmd_Ayuda.Visible = True
            cmdAyudaHtml.Visible = False
        Else
            cmd_Ayuda.Visible = False
            cmdAyudaHtml.Visible = True
        End If

    End Sub

    Private Sub OnFormKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' KeyPreview, set during load, lets this form-level handler see F7 before the focused
        ' control does.
        e.SuppressKeyPress = True
        Select Case e.KeyValue
            Case Keys.F7                             'FOCO AL TEXTBOX DE BUSQUEDA RAPIDA
                txtCodigo.Focus()
        End Select
        e.SuppressKeyPress = False
    End Sub

    Public Sub CargarDatosMigracion()

        ' Both fields are reset first. If no row comes back, or the column is null, inventory
        ' stays inactive and the text stays empty.
        Me._migrationText = ""
        Me._inventoryActive = False
        Dim resQry As OleDb.OleDbDataReader
        resQry = _connection.ConsultaBD(ResourceStrings.ReadString(21783))

        If resQry.Read Then
            If IsDBNull(resQry("stSeccionesDefecto")) Then
                Me._inventoryActive = False
                Me._migrationText = ""
            Else
                If resQry("stSeccionesDefecto") = "" Then
                    Me._inventoryActive = False
                    Me._migrationText = ""
                End If

                ' Only these two exact values turn inventory on and load the text. Any other
                ' non-empty value leaves the reset state.
                If resQry("stSeccionesDefecto") = "Cod_Empresa" Then
                    Me._inventoryActive = True
                    Me._migrationText = resQry(ResourceStrings.ReadString(21902))
                End If
                If resQry("stSeccionesDefecto") = "Cod_Empresa_Replica" Then
                    Me._inventoryActive = True
                    Me._migrationText = resQry(ResourceStrings.ReadString(21902))
                End If
            End If
        End If
        resQry.Close()

    End Sub

    Public Sub CargarDatosIniciales()

        Dim resQry As OleDb.OleDbDataReader
        resQry = _connection.ConsultaBD(ResourceStrings.ReadString(21930))

        If resQry.Read Then
            ' A null column falls back to 1 for _decimalDigits and to True for AppState.IsActive.
            ' If no row comes back, both keep their previous values.
            Me._decimalDigits = IIf(IsDBNull(resQry("stMovStockCodProveedor")), 1, resQry("stMovStockCodProveedor"))
            AppState.IsActive = IIf(IsDBNull(resQry("chkStockCosteMedio")), True, resQry("chkStockCosteMedio"))
        End If
        resQry.Close()

    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        ' stTema stays empty unless the active key matches and OperationType is one of the listed
        ' codes. The help path below is built in every case.
        Dim stTema As String = ""
        If AppState.ActiveKey = ResourceStrings.ReadString(12055) Then
            If OperationType = PackedResource.ReadInt32(11992) Or OperationType = PackedResource.ReadInt32(11996) Or OperationType = PackedResource.ReadInt32(12000) Then
                stTema = ResourceStrings.ReadString(12078)
            ElseIf OperationType = PackedResource.ReadInt32(12004) Or OperationType = PackedResource.ReadInt32(12008) Then
                stTema = ResourceStrings.ReadString(22096)
            ElseIf OperationType = PackedResource.ReadInt32(12012) Then
                stTema = ResourceStrings.ReadString(22183)
            End If
        End If
        ' The help file path joins the startup folder, a configured fragment, the lowercased title
        ' with a configured substring removed, and a configured suffix.
        AppState.ResizeSettings.AbrirAyuda(stTema, Application.StartupPath & ResourceStrings.ReadString(12252) & LCase(Replace(lblTitulo.Text, ResourceStrings.ReadString(9114), "")) & ResourceStrings.ReadString(12269))
    End Sub

    Private Sub ClearNameText(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLimpiarNombre.Click
        txtnombre.Text = ""
    End Sub

    Private Sub OnKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtnombre.KeyPress
        Select Case e.KeyChar
            ' Each key is compared with a character built from a stored code. The first code runs
            ' the same search as the button, and the second clears the name box.
            Case Convert.ToChar(PackedResource.ReadInt32(12028))
                OnSearchRequested(sender, EventArgs.Empty)
            Case Convert.ToChar(PackedResource.ReadInt32(12032))
                ClearNameText(sender, EventArgs.Empty)
        End Select
    End Sub

    Private Sub OnSearchRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarNombre.Click
        ' The name box text is passed unchanged, including when it is empty.
        LoadStockGrid(ResourceStrings.ReadString(4022), txtnombre.Text)
    End Sub

#End Region

End Class
