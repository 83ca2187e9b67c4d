Imports Utilidades.Funciones
Imports System.Data.OleDb
Imports Utilidades
Imports App

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

#Region "Evento_Resize"

    ''' <summary>
    ''' _previousWidth and _previousHeight hold the size from before the drag, so ResizeEnd can pass both
    ''' the old and the new size to CambiarTamaño.
    ''' </summary>
    Private Sub RememberSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        _previousWidth = Me.Width
        _previousHeight = Me.Height
    End Sub
    Private Sub ResizeForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim actual_width As Double = Me.Width
        Dim actual_height As Double = Me.Height

        '' ponemos el ancho y el alto que tenía antes 
        Me.Width = _previousWidth
        Me.Height = _previousHeight
        SalesGlobals.Resizer.CambiarTamaño(Me, _previousWidth, _previousHeight, actual_width, actual_height)
        ' Whatever size CambiarTamaño leaves becomes the baseline for the next resize.
        _previousWidth = Me.Width
        _previousHeight = Me.Height
    End Sub
    Private Sub ResizeWhenMaximized(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only maximizing rescales here (a drag is rescaled on ResizeEnd); any other resize,
        ' including the ones this handler makes, would rescale the window without end.
        If (WindowState <> FormWindowState.Maximized) Then Exit Sub

        Dim actual_width As Double = Me.Width
        Dim actual_height As Double = Me.Height

        '' ponemos el ancho y el alto que tenía antes 
        Me.Width = _previousWidth
        Me.Height = _previousHeight
        SalesGlobals.Resizer.CambiarTamaño(Me, _previousWidth, _previousHeight, actual_width, actual_height)
        _previousWidth = Me.Width
        _previousHeight = Me.Height

    End Sub
#End Region

    Private Sub OnZoom1Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click

        SalesGlobals.Resizer.ReducirResolucion(Me)

    End Sub

    Private Sub OnZoom4Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub OnZoom2Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' The form is recoloured before the touch panels are rebuilt and PanelItems is reloaded.
        ' ApplyPanelColors runs last, so it works on the reloaded items.
        _colorizer.AumentarIndicecol()
        _colorizer.ColorearFormulario(Me)

        paneles_tactil_principal()

        SalesGlobals.PanelItems = SalesGlobals.LoadPanelItems(SalesGlobals.Database)

        ApplyPanelColors()
    End Sub

    Private Sub OnZoom3Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub

    Private Sub TranslateFormIfNeeded()
        ' Translation is skipped only for that exact BranchCode. Otherwise, every call replaces
        ' SalesGlobals.Languages with a new Idiomas.
        If SalesGlobals.BranchCode <> "FENDETOR-PC" Then
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If
    End Sub

    Private Sub UpdateClockLabel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHora.Tick
        ' The text follows the current culture's short time pattern.
        Me.lblHora.Text = DateTime.Now.ToShortTimeString
    End Sub

End Class
