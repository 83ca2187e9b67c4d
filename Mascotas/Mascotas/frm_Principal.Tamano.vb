' Keeps the form's last settled size in two fields. When a drag ends or the window is maximized,
' the code restores that size and passes the old and new dimensions to _resizer.CambiarTamaño. It
' then stores the resulting size. ResizeBegin must run before ResizeEnd so the fields hold the
' size from before the drag.
Namespace Mascotas
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private Sub SaveFormSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _formWidth = Me.Width
        _formHeight = Me.Height
    End Sub

    Private Sub ResizeWithScale(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim currentWidth As Double = Me.Width
        Dim currentHeight As Double = Me.Height
        ' Setting the form back to its old size means CambiarTamaño starts from the size it is
        ' given as old; a drag from 800 to 1000 wide passes 800 and 1000.
        Me.Width = CInt(_formWidth)
        Me.Height = CInt(_formHeight)
        _resizer.CambiarTamaño(Me, _formWidth, _formHeight, currentWidth, currentHeight, True)
        ' The size left after scaling becomes the baseline for the next resize.
        _formWidth = Me.Width
        _formHeight = Me.Height
    End Sub

    Private Sub ResizeWhenMaximized(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize fires on every size change, but maximizing raises no ResizeBegin or ResizeEnd, so
        ' it is handled here.
        If WindowState = FormWindowState.Maximized Then
            Dim currentWidth As Double = Me.Width
            Dim currentHeight As Double = Me.Height
            Me.Width = CInt(_formWidth)
            Me.Height = CInt(_formHeight)
            _resizer.CambiarTamaño(Me, _formWidth, _formHeight, currentWidth, currentHeight, True)
            _formWidth = Me.Width
            _formHeight = Me.Height
        End If
    End Sub

End Class
End Namespace
