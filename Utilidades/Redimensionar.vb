''' <summary>
''' Scales forms to the size stored for the program (table utlDimensiones), and opens help files.
''' One instance is made by the start and handed from form to form.
''' </summary>
Public Class Redimensionar
    Private ReadOnly _conexion As OleDbConnection

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String)
        _conexion = conexion
    End Sub

    ''' <summary>Fills ancho and alto with the stored size; with none stored they keep their values.</summary>
    Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
        Using r = New OleDbCommand("SELECT Ancho, Alto FROM utlDimensiones", _conexion).ExecuteReader()
            If r.Read() AndAlso Not IsDBNull(r("Ancho")) AndAlso Not IsDBNull(r("Alto")) AndAlso CDbl(r("Ancho")) > 0 AndAlso CDbl(r("Alto")) > 0 Then
                ancho = CDbl(r("Ancho"))
                alto = CDbl(r("Alto"))
            End If
        End Using
    End Sub

    ''' <summary>The same, for callers that keep the size in whole pixels (the C# parts pass ref int).</summary>
    Public Sub ObtenerDimensiones(ByRef ancho As Integer, ByRef alto As Integer)
        Dim a As Double = ancho, h As Double = alto
        ObtenerDimensiones(a, h)
        ancho = CInt(a)
        alto = CInt(h)
    End Sub

    ''' <summary>
    ''' Scales the form and every control on it from the current size to the new one; with
    ''' escalarFuentes the fonts grow or shrink too. A zero size leaves the form as it is.
    ''' </summary>
    Public Sub CambiarTamaño(frm As Form, anchoActual As Double, altoActual As Double, anchoNuevo As Double, altoNuevo As Double, Optional escalarFuentes As Boolean = False)
        If anchoActual <= 0 OrElse altoActual <= 0 OrElse anchoNuevo <= 0 OrElse altoNuevo <= 0 Then Return
        Dim rx = anchoNuevo / anchoActual
        Dim ry = altoNuevo / altoActual
        frm.SuspendLayout()
        Escalar(frm, rx, ry, escalarFuentes)
        frm.Size = New Size(CInt(anchoNuevo), CInt(altoNuevo))
        frm.ResumeLayout()
    End Sub

    ''' <summary>Scales the form's controls (not the form) by the given ratios.</summary>
    Public Sub CambiarTamañoHijos(frm As Form, ratioAncho As Double, ratioAlto As Double, tipoResolucion As Double)
        If ratioAncho <= 0 OrElse ratioAlto <= 0 Then Return
        Escalar(frm, ratioAncho, ratioAlto, tipoResolucion <> 0)
    End Sub

    ''' <summary>
    ''' After the user resizes the form (a drag ends, or it is maximized): scales its controls from the
    ''' size it had (anchoPrevio × altoPrevio) to its size now, and keeps that size as the next start.
    ''' </summary>
    Public Sub ReescalarHijos(frm As Form, ByRef anchoPrevio As Double, ByRef altoPrevio As Double)
        If anchoPrevio > 0 AndAlso altoPrevio > 0 Then CambiarTamañoHijos(frm, frm.Width / anchoPrevio, frm.Height / altoPrevio, 1)
        anchoPrevio = frm.Width
        altoPrevio = frm.Height
    End Sub

    ''' <summary>Zoom out: the form shrinks to four fifths of its size.</summary>
    Public Sub ReducirResolucion(frm As Form)
        CambiarTamaño(frm, frm.Width, frm.Height, frm.Width * 0.8, frm.Height * 0.8, True)
    End Sub

    Private Shared Sub Escalar(padre As Control, rx As Double, ry As Double, fuentes As Boolean)
        For Each c As Control In padre.Controls
            c.SetBounds(CInt(c.Left * rx), CInt(c.Top * ry), CInt(c.Width * rx), CInt(c.Height * ry))
            If fuentes Then c.Font = New Font(c.Font.FontFamily, CSng(Math.Max(1, c.Font.Size * Math.Min(rx, ry))), c.Font.Style)
            Escalar(c, rx, ry, fuentes)
        Next
    End Sub

    ''' <summary>Opens the help file at ruta with the program the system gives it, if the file is there.</summary>
    Public Sub AbrirAyuda(archivo As String, ruta As String, Optional extension As String = "")
        If IO.File.Exists(ruta) Then Process.Start(ruta)
    End Sub
End Class
