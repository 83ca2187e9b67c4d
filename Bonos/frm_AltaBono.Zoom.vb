Imports BonoReferences

Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    Private Sub OnIdiomasTimerTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer turns itself off when the constant is zero. Otherwise it keeps Frame4 ending 5
        ' pixels above the language list on every tick.
        tmrIdiomas.Enabled = NumericConstants.Value(1240) <> 0
        Frame4.Height = lbIdiomas.Top - 5
    End Sub

#Region "Zoom"

    ''' <summary>
    ''' Keep the size at the start of a drag. ResizeEnd needs it as the starting point for scaling.
    ''' </summary>
    Private Sub SaveFormSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    ''' <summary>
    ''' Read the new size before restoring the old one; CambiarTamaño scales from the stored size
    ''' (_anchoFormulario, _altoFormulario) to the dragged size (ANCHO, ALTO). Swapping these steps would scale
    ''' from the new size to itself.
    ''' </summary>
    Private Sub RestoreScaledSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        'Cambiar el tamaño del formulario a donde estaba...
        Dim ANCHO As Double = CDbl(Me.Width)
        Dim ALTO As Double = CDbl(Me.Height)
        Me.Width = CInt(_anchoFormulario)
        Me.Height = CInt(_altoFormulario)
        AppSettings.FormScaler.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, ANCHO, ALTO, NumericConstants.Value(1188) <> 0)
        ' Store the scaled result so the next resize or window state change starts from it and not
        ' from the size before the drag.
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    Private Sub ScaleOnWindowStateChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only maximizing rescales, as the deletion window's twin handler does; the hidden state
        ' read as 0 (Normal) rescaled on every size change, its own resets included, without end.
        ' Otherwise the size from the last ResizeBegin or ResizeEnd stays the reference.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim ANCHO As Double = CDbl(Me.Width)
            Dim ALTO As Double = CDbl(Me.Height)
            ' Restore the stored size first so CambiarTamaño scales from it to the current ANCHO
            ' and ALTO.
            Me.Width = CInt(_anchoFormulario)
            Me.Height = CInt(_altoFormulario)
            AppSettings.FormScaler.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, ANCHO, ALTO, NumericConstants.Value(1196) <> 0)
            _anchoFormulario = Me.Width
            _altoFormulario = Me.Height
        End If
    End Sub

#End Region

    Private Sub OnReduceResolutionClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        AppSettings.FormScaler.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' MouseMove shows the hint label and MouseLeave hides it. The same pairing is used for every
    ''' zoom button and for the flag.
    ''' </summary>
    Private Sub ShowZoom1Info(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub HideZoom1Info(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub ShowZoom2Info(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoom2Info(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub ShowZoom3Info(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoom3Info(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub ShowZoom4Info(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoom4Info(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub ShowFlagInfo(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub HideFlagInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    ''' <summary>
    ''' Advance the colour index before recolouring, or the form is painted again with the current
    ''' theme.
    ''' </summary>
    Private Sub OnZoom2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        _colorHelper.AumentarIndicecol()
        _colorHelper.ColorearFormulario(Me)
    End Sub

    Private Sub OnZoom3Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click

    End Sub

End Class
