' Runs the stock section of the point-of-sale main form. Load opens a connection from the shared
' AppState, loads the employee list, lays out panels, colours the title and sets whether the
' listings button is enabled. The inventory and regularization buttons check the licence first,
' then open a modal frmStockBase in INVENTARIO or ACTUALIZACION mode.
Imports Utilidades
Imports AppShared

Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    Private Sub HandleExitClick(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click

        ' While either panel is shown, a click only resets them: each stays visible just when
        ' LoginUsuariosGS equals its own constant. The form closes only when both are hidden.
        If frEntradas.Visible Or frConsInterno.Visible Then
            frEntradas.Visible = LoginUsuariosGS = SEGENTRADA
            frConsInterno.Visible = LoginUsuariosGS = SEGCONSULTAINTERNA
        Else
            Me.Close()
        End If


    End Sub


    Private Sub SaveStartupStateOnClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _instance = PosFormHolder.PosForm
    End Sub

    Private Sub InitializeMenuAccess(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This is created first because UpdateButtonEnabled at the end of Load uses this
        ' connection.
        _connection = New ConexionBD(AppState.MainConnection)

        AppState.PendingItems = CargarListaEmpleados()

        ArrangePanels()

        ' Keys containing "grati" use a black title and the bar colour on PanelMelsaRex. Other
        ' editions take the parent colour, except colour index 2, which forces a black title.
        If AppState.ActiveKey.Contains("grati") Then
            lblTitulo.ForeColor = System.Drawing.Color.Black
            PanelMelsaRex.BackColor = AppState.ColorSettings.ObtenerColor_Barras
        Else
            lblTitulo.ForeColor = AppState.ColorSettings.ObtenerColorPadre
            If AppState.ColorSettings.ObtenerIndicecol() = 2 Then
                lblTitulo.ForeColor = System.Drawing.Color.Black
            End If
        End If

        AppState.UpdateButtonEnabled(_connection, cmdListados)

    End Sub


    Private Sub OpenInventoryClick(sender As System.Object, e As System.EventArgs) Handles cmdInventario.Click


        ' The If expression gives 1 only when CheckLicense returns True. In that case the
        ' expired-module dialog runs and this form closes without opening the stock window.
        If If(CheckLicense(), 1, 0) = 1 Then
            Dim FCadModulo As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            FCadModulo.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        ' The button's caption is passed along with the mode constant.
        Dim frm As New frmStockBase(INVENTARIO, cmdInventario.Text)
        Dim dr As DialogResult
        dr = frm.ShowDialog


    End Sub

    Private Sub OpenRegularizationClick(sender As System.Object, e As System.EventArgs) Handles cmdRegularizacion.Click
        If If(CheckLicense(), 1, 0) = 1 Then
            Dim FCadModulo As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            FCadModulo.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Dim frm As New frmStockBase(ACTUALIZACION, cmdRegularizacion.Text)
        Dim dr As DialogResult
        dr = frm.ShowDialog

    End Sub

    Private Sub ShowEntradasPanelClick(sender As System.Object, e As System.EventArgs) Handles cmdEntrada.Click
        ' The panel is shown only when LoginUsuariosGS equals SEGENTRADA, and hidden otherwise.
        frEntradas.Visible = LoginUsuariosGS = SEGENTRADA
    End Sub


End Class
