' Stand-in for the Google AJAX Search client library (Google.API.Search), a third-party library
' that no registry serves, over a web service that has been retired. Only the names the program
' uses are here: the image search client asks the image search service at the address it is
' given (here the stand-in stubs/BusquedaImagenes, on this machine) and hands back what it found.
Namespace Global.Google.API.Search
    ''' <summary>One image that an image search found.</summary>
    Public Interface IImageResult
        ''' <summary>The address of the image.</summary>
        ReadOnly Property Url As String
    End Interface

    ''' <summary>The image search client of the service at direccion.</summary>
    Public Class GimageSearchClient
        Private ReadOnly _direccion As String

        Public Sub New(direccion As String)
            _direccion = direccion
        End Sub

        ''' <summary>
        ''' The images the service finds for palabras, from the inicio-th (1 the first), at most
        ''' cantidad. A service that does not answer raises its error, as the library did.
        ''' </summary>
        Public Function Search(palabras As String, inicio As Integer, cantidad As Integer) As IList(Of IImageResult)
            Dim consulta = _direccion & "?q=" & Uri.EscapeDataString(palabras) & "&start=" & inicio & "&num=" & cantidad
            Dim respuesta As String
            Using web As New Net.WebClient()
                respuesta = web.DownloadString(consulta)
            End Using
            Dim resultados As New List(Of IImageResult)
            For Each linea In respuesta.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                resultados.Add(New Resultado(linea.Trim()))
            Next
            Return resultados
        End Function

        Private Class Resultado
            Implements IImageResult

            Public ReadOnly Property Url As String Implements IImageResult.Url

            Public Sub New(direccion As String)
                Url = direccion
            End Sub
        End Class
    End Class
End Namespace
