Namespace BotonAyuda
    ''' <summary>
    ''' The program's help button, placed on the parts' windows; WebAyuda names the help page it
    ''' stands for. The help pages are not part of the source.
    ''' </summary>
    Public Class BotonAyuda
        Inherits Button

        Public Property WebAyuda As String = ""
    End Class
End Namespace
