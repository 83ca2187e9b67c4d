' Handles resizing, hover labels and appearance settings for the main form. The ResizeBegin
' handler saves the current size in _formWidth and _formHeight, and ResizeEnd and Maximize read
' it. Those two handlers put the form back to the saved size, pass both the saved and the new size
' to _resizer, and then save whatever size results. Each info label appears while the mouse moves
' over its button and disappears when the mouse leaves. Clicking a button changes resolution or
' colors, and language translation runs only when _durationText has text.
Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits Form

    ''' <summary>
    ''' Runs before the user drags, so ResizeEnd can still give the resizer the previous dimensions.
    ''' </summary>
    Private Sub RememberFormSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _formWidth = Me.Width
        _formHeight = Me.Height
    End Sub

    Private Sub ScaleFormToRememberedSize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim anc As Double = Me.Width
        Dim alt As Double = Me.Height

        ' The form is put back before the call. For example, a drag from 800x600 to 1000x750 calls
        ' CambiarTamaño with 800, 600, 1000, 750 while the form is 800x600 again.
        Me.Width = _formWidth
        Me.Height = _formHeight
        _resizer.CambiarTamaño(Me, _formWidth, _formHeight, anc, alt, True) ' esto es porque si no desaparecen los paneles, que si se cambia manualmente no se cambian. Sólo aparecen después de minimizar o en algunos casos maximizar
        ' Whatever size the resizer leaves becomes the baseline for the next resize or maximize.
        _formWidth = Me.Width
        _formHeight = Me.Height
    End Sub

    Private Sub ScaleFormOnWindowStateChange(sender As Object, e As EventArgs) Handles Me.Resize
        ' Only a maximize rescales here. Drags are rescaled once, at ResizeEnd, and a restore does
        ' nothing here.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim anc As Double = Me.Width
            Dim alt As Double = Me.Height

            Me.Width = _formWidth
            Me.Height = _formHeight
            ' Same steps as ResizeEnd, but the last argument is False.
            _resizer.CambiarTamaño(Me, _formWidth, _formHeight, anc, alt, False)
            _formWidth = Me.Width
            _formHeight = Me.Height

        End If
    End Sub

    Private Sub ReduceResolution(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    Private Sub ShowZoom1Info(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub HideZoom1Info(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub ShowZoom2Info(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoom2Info(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub
    Private Sub ShowZoom3Info(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoom3Info(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub ShowZoom4Info(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoom4Info(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub OnZoom4Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub ShowFlagInfo(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub HideFlagInfo(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub ApplyFormColors(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' Advancing the index first means each click applies the next color set.
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub OnZoom3Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub

    Private Sub ApplyLanguageTranslation()
        If _durationText <> "" Then
            ' _changeModeEnabled stays False while TraducirFormulario runs. If that call throws,
            ' the flag is never set back to True.
            _changeModeEnabled = False
            _languages = New Utilidades.Idiomas()
            _languages.TraducirFormulario(_accessConnection, Me)
            _changeModeEnabled = True
        End If
    End Sub
    Private Sub OnLanguageTimerTick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Turning the timer off makes this a one-shot tick, which sets Frame4 to end 200 units
        ' above lbIdiomas.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 200
    End Sub

End Class
