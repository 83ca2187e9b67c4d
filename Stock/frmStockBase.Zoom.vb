' Handles clicks and hovers on the form's fr_Zoom and Bandera controls, and rescales the form when
' it is resized. Clicking fr_Zoom1 or fr_Zoom2 hands the form to the shared AppState settings to
' reduce resolution or recolor it. Hovering over any fr_Zoom control or Bandera shows its info
' label, and leaving hides it. For resizing, _savedWidth/_savedHeight hold the last known size:
' ResizeBegin records it, and ResizeEnd or maximizing passes the old and new sizes to
' CambiarTamaño and then records the resulting size.
Imports AppShared

Partial Class frmStockBase
    Inherits System.Windows.Forms.Form

    Private Sub OnReduceResolutionClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        AppState.ResizeSettings.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' MouseMove re-shows the label on every move over the control, and the matching MouseLeave
    ''' handler hides it.
    ''' </summary>
    Private Sub ShowZoomInfo1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub HideZoomInfo1(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub ShowZoomInfo2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoomInfo2(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub ShowZoomInfo3(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoomInfo3(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub ShowZoomInfo4(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoomInfo4(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub OnZoom4Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.Click
    End Sub

    Private Sub ShowFlagInfo(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub HideFlagInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub OnColorizeFormClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        ' The index is advanced before coloring, so each click colors the form with the next index
        ' rather than the current one.
        AppState.ColorSettings.AumentarIndicecol()
        AppState.ColorSettings.ColorearFormulario(Me)
    End Sub

    Private Sub OnZoom3Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

    ''' <summary>
    ''' Snapshot of the size before the user drags, used by ApplyFormResize as the old size.
    ''' </summary>
    Private Sub SaveFormSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        _savedWidth = Me.Width
        _savedHeight = Me.Height
    End Sub

    Private Sub ApplyFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim ancho, alto As Double
        ancho = Me.Width
        alto = Me.Height
        ' Puts the form back to its pre-drag size so CambiarTamaño gets the old size as its start
        ' and the dragged size as its target, e.g. 800x600 dragged to 1000x750 gives the call 800,
        ' 600, 1000, 750.
        Me.Width = _savedWidth
        Me.Height = _savedHeight
        AppState.ResizeSettings.CambiarTamaño(Me, _savedWidth, _savedHeight, ancho, alto, gEscalarFuentesAlRedimensionar)
        ' Records the size after the call so the next resize or maximize measures from it.
        _savedWidth = Me.Width
        _savedHeight = Me.Height
    End Sub

    Private Sub ApplyResizeOnWindowState(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Maximizing does not raise ResizeEnd, so it is caught here and uses the last recorded
        ' size as the old size.
        If WindowState = FormWindowState.Maximized Then
            Dim ancho, alto As Double
            ancho = Me.Width
            alto = Me.Height
            Me.Width = _savedWidth
            Me.Height = _savedHeight
            AppState.ResizeSettings.CambiarTamaño(Me, _savedWidth, _savedHeight, ancho, alto, gEscalarFuentesAlRedimensionar)
            _savedWidth = Me.Width
            _savedHeight = Me.Height
        End If
    End Sub

End Class
