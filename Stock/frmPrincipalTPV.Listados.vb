' Wires menu buttons to stock screens and listings. Button5 opens the movements window only when
' the license check passes; Button1 builds an ordered product listing across the main and
' secondary connections; Buttons 6–8 open the stock form with modes 1, 2 and 0. ArrangePanels
' stacks two panels over the menu panel.
Imports Utilidades
Imports AppShared

Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    Private Sub OpenMovements(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If CheckLicense() = False Then
            Dim frCadCaducado As New Avisos.frmModCaducado(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings, AppState.CurrentStep)
            frCadCaducado.ShowDialog()
            ' The form closes only after the modal expired-license notice has been dismissed.
            Me.Close()
        Else
            ' The window comes from frmMovimientos.Instance with the button text as caption, and
            ' is shown modeless.
            Dim fr As frmMovimientos = frmMovimientos.Instance(True, Button5.Text)
            fr.Show()
        End If
    End Sub

    Private Sub OpenOrderListing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fr As New Listados_Principal.frmOrdenListado("9500", _connection._conexion, AppState.CurrentCode, AppState.CurrentCategory, AppState.ResizeSettings)
        ' Opened before Try, so if Open itself fails, Finally does not run; any later failure
        ' still closes it.
        AppState.SecondaryConnection.Open()
        Try
        Dim _ConexionMulti As New ConexionBD(AppState.SecondaryConnection)

        ' 1 is DialogResult.OK, so the listing is built with fr.orden only when the order dialog
        ' is accepted.
        If fr.ShowDialog() = 1 Then
            Dim listado As New Listados_Principal.Generales(_connection, _ConexionMulti, AppState.ColorSettings, AppState.ResizeSettings, AppState.CurrentStep, AppState.ActiveKey, partidaGestionTactil)
            listado.CrearListadoProductos_DesdeStock("", "", limiteMultialmacenes, 0, "", False, fr.orden)
        End If

        Finally
            AppState.SecondaryConnection.Close()
        End Try
    End Sub

    Private Sub OpenStockFromButton6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim fr As New frmStockBase(1, Button6.Text)
        fr.ShowDialog()
    End Sub

    Private Sub OpenStockFromButton7(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim fr As New frmStockBase(2, Button7.Text)
        fr.ShowDialog()

    End Sub

    Private Sub OpenStockFromButton8(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim fr As New frmStockBase(0, Button8.Text)
        fr.ShowDialog()
    End Sub

    Private Sub ArrangePanels()
        ' Both panels take the menu panel's size and position, so whichever is visible covers it.
        Me.frConsInterno.Size = fr_menu.Size
        Me.frConsInterno.Location = New Point(fr_menu.Left, fr_menu.Top)
        Me.frConsInterno.Visible = verConInterno
        Me.frEntradas.Size = fr_menu.Size
        Me.frEntradas.Location = New Point(fr_menu.Left, fr_menu.Top)
        Me.frEntradas.Visible = verEntradas

        ' Key "1" or "2" always passes; any other key passes only when partidaGestionTactil is not
        ' True. Example: key "3" with True leaves the button unchanged, never hidden here.
        If (partidaGestionTactil <> True And AppState.ActiveKey <> "1") Or (AppState.ActiveKey = "2") Or (AppState.ActiveKey = "1") Then
            Me.cmdCInterno.Visible = True
        End If
    End Sub
End Class
