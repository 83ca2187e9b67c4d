Namespace BotonAyuda

    ''' <summary>
    ''' The program's help button control, from a library that is not in the source. The parts
    ''' only declare it on their forms; it is a plain button.
    ''' </summary>
    Public Class BotonAyuda
        Inherits Button
    End Class
End Namespace
