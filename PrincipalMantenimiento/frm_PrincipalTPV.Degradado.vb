' Fills Panel1 with a vertical gradient from white to the colorizer's colour on each repaint, but
' only when the database name allows it.
Imports System.Drawing.Drawing2D
Imports Utilidades.Colorear
Imports Utilidades
Imports System.Drawing.Printing

Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Private Sub OnPaintGradient(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Contains is case-sensitive, so only an uppercase "A" in the name enables the gradient.
        If _databaseName.Contains("A") Then
            Dim P_Y As Integer = 5
            Dim P_X As Integer = 7
            Dim P_ancho As Integer = sender.width
            Dim P_alto As Integer = sender.height
            Dim color1 As Color = Color.White
            Dim color2 As Color = _colorizer.ObtenercolorHijo
            ' The brush runs top to bottom over the panel's height, starting at the (7, 5) offset,
            ' so the panel clips the rectangle's right and bottom edges.
            Dim degradado As New LinearGradientBrush(New Point(P_X, P_Y), New Point(P_X, P_Y + P_alto), color1, color2)
            e.Graphics.FillRectangle(degradado, P_X, P_Y, P_ancho, P_alto)
            degradado.Dispose()
            P_Y += P_alto + 7
        End If
    End Sub
End Class
