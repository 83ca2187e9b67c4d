Namespace LocucionVoz
    ''' <summary>
    ''' Stand-in for the program's voice-output controls (spoken help for a window, and its small
    ''' version): the recordings and the speech engine are not had here, so they only hold the
    ''' settings the parts give them.
    ''' </summary>
    Public Class LocucionVoz
        Inherits UserControl

        Public Property AudiosBotonAyuda As String = ""
        Public Property AudiosNomPrograma As String = ""
        Public Property AudiosTipoProgramaAyuda As String = ""
        Public Property IdAudio As String = ""
        Public Property CambiarTextoBoton As String = ""
    End Class

    Public Class LocucionVozMini
        Inherits UserControl

        Public Property AudiosBotonAyuda As String = ""
        Public Property AudiosNomPrograma As String = ""
        Public Property AudiosTipoProgramaAyuda As String = ""
        Public Property IdAudio As String = ""
        Public Property ColorFondoBoton As Color
    End Class
End Namespace
