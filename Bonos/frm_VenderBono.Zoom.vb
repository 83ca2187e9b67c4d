' Rescales the bond-sale form's controls whenever it is resized, and wires the zoom, colour and
' flag controls to their actions and hover labels. ResizeBegin stores the pre-drag size in
' _anchoFormulario and _altoFormulario. ResizeEnd, and Resize when maximized, put the form back to
' that stored size and hand both the old and new sizes to FormScaler.CambiarTamaño. They then
' store the resulting size, so each rescale measures from the previous one. ResizeBegin therefore
' has to run before ResizeEnd for a drag to scale from the right starting size.
Partial Class frm_VenderBono
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the size before a drag so ResizeEnd can hand CambiarTamaño both the old and the new
    ''' size.
    ''' </summary>
    Private Sub frm_VenderBono_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    Private Sub frm_VenderBono_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Capture the size the user dragged to before the next two lines overwrite Width and
        ' Height.
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height
        ' Snap back to the stored size so CambiarTamaño starts from the old dimensions; e.g. a
        ' drag from 800x600 to 1000x750 resets to 800x600 and passes 800, 600, 1000, 750.
        Me.Width = CInt(_anchoFormulario)
        Me.Height = CInt(_altoFormulario)
        ' The final Boolean is the nonzero test of a NumericConstants entry, passed through to
        ' CambiarTamaño.
        BonoReferences.AppSettings.FormScaler.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, anchoActual, altoActual, BonoReferences.NumericConstants.Value(6960) <> 0)
        ' Store whatever size the scaler left, so the next drag or maximize compares against it
        ' instead of the pre-drag size.
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    Private Sub frm_VenderBono_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only maximizing rescales here, since a state change does not raise ResizeBegin or
        ' ResizeEnd; the hidden state read as 0 (Normal) rescaled on every size change, its own
        ' resets included, without end (the deletion window's twin handler names Maximized).
        If WindowState = FormWindowState.Maximized Then
            ' Same capture, reset and rescale as ResizeEnd, with the maximized size as the new
            ' size.
            Dim anchoActual As Double = Me.Width
            Dim altoActual As Double = Me.Height
            Me.Width = CInt(_anchoFormulario)
            Me.Height = CInt(_altoFormulario)
            BonoReferences.AppSettings.FormScaler.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, anchoActual, altoActual, BonoReferences.NumericConstants.Value(6968) <> 0)
            _anchoFormulario = Me.Width
            _altoFormulario = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        BonoReferences.AppSettings.FormScaler.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' Each MouseMove/MouseLeave pair sets its info label's Visible from the nonzero test of a
    ''' NumericConstants entry, so hovering and leaving show or hide the label as those entries
    ''' dictate.
    ''' </summary>
    Private Sub fr_Zoom1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = BonoReferences.NumericConstants.Value(6972) <> 0
    End Sub

    Private Sub fr_Zoom1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = BonoReferences.NumericConstants.Value(6976) <> 0
    End Sub

    Private Sub fr_Zoom2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = BonoReferences.NumericConstants.Value(6980) <> 0
    End Sub

    Private Sub fr_Zoom2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = BonoReferences.NumericConstants.Value(6984) <> 0
    End Sub

    Private Sub fr_Zoom3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = BonoReferences.NumericConstants.Value(6988) <> 0
    End Sub

    Private Sub fr_Zoom3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = BonoReferences.NumericConstants.Value(6992) <> 0
    End Sub

    Private Sub fr_Zoom4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = BonoReferences.NumericConstants.Value(6996) <> 0
    End Sub

    Private Sub fr_Zoom4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = BonoReferences.NumericConstants.Value(7000) <> 0
    End Sub

    Private Sub Bandera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = BonoReferences.NumericConstants.Value(7004) <> 0
    End Sub

    Private Sub Bandera_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = BonoReferences.NumericConstants.Value(7008) <> 0
    End Sub

    Private Sub fr_Zoom2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        ' Advance the colour index first so ColorearFormulario repaints the form with the newly
        ' selected index on every click.
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

End Class
