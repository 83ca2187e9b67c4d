' Stand-in for the Google AJAX Search client library (Google.API.Search), a third-party library
' that no registry serves, over a web service that has been retired. Only the names the program
' uses are here.
Namespace Global.Google.API.Search
    ''' <summary>One image that an image search found.</summary>
    Public Interface IImageResult
    End Interface
End Namespace
