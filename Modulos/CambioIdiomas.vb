Namespace CambioIdiomas
    ''' <summary>The window of the language of the program, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Idiomas
        Inherits VentanaModulo(Of frm_Idiomas)
    End Class
End Namespace
