Namespace LocucionVoz

    ''' <summary>
    ''' The program's spoken-help controls, from a library that is not in the source (the voice is
    ''' a host that is not rebuilt). The parts only declare them on their forms; they are plain
    ''' buttons.
    ''' </summary>
    Public Class LocucionVoz
        Inherits Button
    End Class

    Public Class LocucionVozMini
        Inherits Button
    End Class
End Namespace
