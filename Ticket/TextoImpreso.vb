Imports System.Drawing.Printing

''' <summary>
''' A text drawn line by line on a PrintDocument, page after page, in a fixed-width font so that
''' the columns of a ticket stay in line; an image given with it goes above the text.
''' </summary>
Friend Class TextoImpreso
    Private ReadOnly _lineas As String()
    Private ReadOnly _imagen As Image
    Private _siguiente As Integer

    Public Sub New(texto As String, Optional imagen As Image = Nothing)
        _lineas = texto.Replace(vbCrLf, vbLf).TrimEnd(ChrW(10)).Split(ChrW(10))
        _imagen = imagen
    End Sub

    ''' <summary>Prints the text on the named printer (the default one when it is empty) as a job of that title.</summary>
    Public Sub Imprimir(impresora As String, titulo As String)
        Using pd As New PrintDocument()
            If impresora <> "" Then pd.PrinterSettings.PrinterName = impresora
            pd.DocumentName = titulo
            pd.PrintController = New StandardPrintController
            AddHandler pd.PrintPage, AddressOf DibujarPagina
            _siguiente = 0
            pd.Print()
        End Using
    End Sub

    ''' <summary>Draws the lines that fit on this page; the rest go on the next one.</summary>
    Public Sub DibujarPagina(sender As Object, e As PrintPageEventArgs)
        Using fuente As New Font(FontFamily.GenericMonospace, 9)
            Dim y As Single = e.MarginBounds.Top
            If _siguiente = 0 AndAlso _imagen IsNot Nothing Then
                e.Graphics.DrawImage(_imagen, e.MarginBounds.Left, y, _imagen.Width, _imagen.Height)
                y += _imagen.Height
            End If
            Dim alto = fuente.GetHeight(e.Graphics)
            Do While _siguiente < _lineas.Length AndAlso (y + alto <= e.MarginBounds.Bottom OrElse y = e.MarginBounds.Top)
                e.Graphics.DrawString(_lineas(_siguiente), fuente, Brushes.Black, e.MarginBounds.Left, y)
                y += alto
                _siguiente += 1
            Loop
            e.HasMorePages = _siguiente < _lineas.Length
        End Using
    End Sub
End Class
