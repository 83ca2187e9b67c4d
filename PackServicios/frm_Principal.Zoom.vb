' Keeps the form's controls scaled to its size and drives the header buttons for zoom, color and
' language. ResizeBegin records the current size in FormActual_Width/Height. ResizeEnd and
' maximizing pass the old and new sizes to Redimen.CambiarTamaño, then store the result as the new
' baseline. Hovering a button shows its info label until the pointer leaves. The language button
' opens a panel over lbIdiomas that the first tmrIdiomas tick closes again.
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Baseline taken before the user starts dragging; ResizeEnd reads it.
    ''' </summary>
    Private Sub frm_Principal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        FormActual_Width = Me.Width
        FormActual_Height = Me.Height
    End Sub

    Private Sub frm_Principal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim W_Actual As Double = Me.Width
        Dim H_Actual As Double = Me.Height
        ' Puts the form back to the baseline before the call, so CambiarTamaño starts from the
        ' size it is given rather than the dragged one. A drag from 800x600 to 1000x600 passes
        ' 800, 600, 1000, 600.
        Me.Width = FormActual_Width
        Me.Height = FormActual_Height
        Redimen.CambiarTamaño(Me, FormActual_Width, FormActual_Height, W_Actual, H_Actual, PantallaTactilView)
        ' Whatever size CambiarTamaño leaves becomes the baseline for the next resize.
        FormActual_Width = Me.Width
        FormActual_Height = Me.Height
    End Sub

    Private Sub frm_Principal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Maximizing raises Resize but not ResizeBegin or ResizeEnd, so this branch applies the
        ' same scaling from the last stored baseline.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim W_Actual As Double = Me.Width
            Dim H_Actual As Double = Me.Height
            Me.Width = FormActual_Width
            Me.Height = FormActual_Height
            Redimen.CambiarTamaño(Me, FormActual_Width, FormActual_Height, W_Actual, H_Actual, PantallaTactilView)
            FormActual_Width = Me.Width
            FormActual_Height = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        Redimen.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' Advances the color index first so the repaint uses the next color.
        Coloreo.AumentarIndicecol()
        Call Coloreo.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
        ' Opens the panel down to the bottom of lbIdiomas; the timer's first tick shrinks it
        ' again.
        tmrIdiomas.Enabled = True
        Frame4.Height = lbIdiomas.Top + lbIdiomas.Height
    End Sub

    Private Sub lbIdiomas_DoubleClick(sender As Object, e As EventArgs)

        Dim mensaje As String
        mensaje = "¿Guardar " & lbIdiomas.SelectedItem & " como idioma preestablecido?"
        Dim respuesta As MsgBoxResult = MsgBox(mensaje, vbYesNo, "baql")
        If respuesta = MsgBoxResult.Yes Then
            ' Doubling single quotes keeps a name that contains an apostrophe inside the quoted
            ' SQL literal.
            Dim SQL As String = "Nombre_Idioma = '" & Replace(CStr(lbIdiomas.SelectedItem), "'", "''") & "'"
            ConexionBD_Principal.Update_BD_Local("Idiomas", SQL, "", True, "", True, "", "", "", 0)
        End If
        ' Hides the list again whether or not the user confirmed.
        Frame4.Height = lbIdiomas.Top - 20
    End Sub

    Private Sub Traducir()
        If d1p <> "" Then
            ' Traduciendo stays True only while TraducirFormulario runs on this form.
            Traduciendo = True
            Idiomas = New Utilidades.Idiomas()
            Idiomas.TraducirFormulario(ConexionOleDb, Me)
            Traduciendo = False
        End If
    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer first makes it a one-shot close.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 20
    End Sub

End Class
