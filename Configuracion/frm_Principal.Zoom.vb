' Handles the main form's resizing, its zoom controls and hover hints, and the language loaded at
' startup. ResizeBegin saves the size before a drag. ResizeEnd, and the Resize event when the form
' is maximized, put the form back to that saved size and pass the old and new sizes to _resizer,
' then save the resulting size as the base for the next resize. Clicks on the zoom controls call
' _resizer or _colorer, and hovering over a control shows its hint label. The language step reads
' the Idiomas table and translates the form only when the value read is not "Spanish".
#Region "Librerías"

Imports System.Data.OleDb

Imports System.data


#End Region

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Variables Privadas"

#End Region


#Region "Eventos Formulario"

    Private Sub SaveFormSize(sender As Object, e As System.EventArgs) Handles Me.ResizeBegin
        ' The size is saved before the drag so that ResizeEnd still knows the old size after the
        ' drag has changed the form.
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub


    Private Sub ApplyScaledSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim Ancho As Double
        Dim Alto As Double
        Ancho = Me.Width
        Alto = Me.Height
        ' The form goes back to the old size before CambiarTamaño runs. For example, if an 800x600
        ' form is dragged to 1000x750, it is reset to 800x600 and both pairs are passed to
        ' CambiarTamaño.
        Me.Width = _anchoFormulario
        Me.Height = _altoFormulario
        _resizer.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, Ancho, Alto, True)
        ' The size is read again after scaling so the next resize starts from what CambiarTamaño
        ' produced.
        _anchoFormulario = Me.Width
        _altoFormulario = Me.Height
    End Sub

    Private Sub ScaleOnWindowStateChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize also fires during ordinary drags, so only the maximized state is handled here;
        ' drags are handled when they end.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim Ancho As Double
            Dim Alto As Double
            Ancho = Me.Width
            Alto = Me.Height
            Me.Width = _anchoFormulario
            Me.Height = _altoFormulario
            _resizer.CambiarTamaño(Me, _anchoFormulario, _altoFormulario, Ancho, Alto, True)
            _anchoFormulario = Me.Width
            _altoFormulario = Me.Height
        End If

    End Sub

    Private Sub ReduceResolutionOnClick(sender As Object, e As System.EventArgs) Handles fr_Zoom1.Click
        _resizer.ReducirResolucion(Me)
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly, so the hint stays visible while the pointer is over the control.
    ''' </summary>
    Private Sub ShowZoom1Info(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub


    Private Sub HideZoom1Info(sender As Object, e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub ShowZoom2Info(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub HideZoom2Info(sender As Object, e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub ShowZoom3Info(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub HideZoom3Info(sender As Object, e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub ShowZoom4Info(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub HideZoom4Info(sender As Object, e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub HandleUnusedEvent(sender As Object, e As System.EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub ShowFlagInfo(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub HideFlagInfo(sender As Object, e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub IncreaseColumnAndColorForm(sender As Object, e As System.EventArgs) Handles fr_Zoom2.Click
        ' The index is advanced before the form is colored, and Panel4 is then set back to white
        ' after ColorearFormulario.
        _colorer.AumentarIndicecol()
        _colorer.ColorearFormulario(Me)
        Panel4.BackColor = Color.White
    End Sub

    Private Sub HandleEmptyLoad(sender As Object, e As System.EventArgs) Handles fr_Zoom3.Click

    End Sub

#End Region

#Region "Tratar Idiomas"
    Private Sub OnLanguageTimerTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer is switched off first so this layout step runs once per start.
        tmrIdiomas.Enabled = False
        ' For example, if lbIdiomas.Top is 1000, Frame4.Height becomes 420.
        Frame4.Height = lbIdiomas.Top - 580
    End Sub

    Private Sub LoadLanguageFromDatabase()
        Dim objConBD As New Utilidades.ConexionBD(_connection)
        _configPath = "Spanish"
        Dim Registro As OleDbDataReader = objConBD.ConsultaBD("SELECT * FROM Idiomas Where Idioma='" & _configPath & "'")
        ' If no row is found, or Nombre_Picture is null, _configPath stays "Spanish".
        If Registro.Read Then _configPath = IIf(IsDBNull(Registro("Nombre_Picture")), "Spanish", Registro("Nombre_Picture"))
        Registro.Close()
        ' The form is translated only when the stored picture name differs from "Spanish".
        If _configPath <> "Spanish" Then
            _languages = New Utilidades.Idiomas
            _languages.TraducirFormulario(_connection, Me)
        End If
    End Sub



#End Region


End Class
