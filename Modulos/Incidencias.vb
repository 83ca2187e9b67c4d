Namespace Incidencias
    ''' <summary>The window of the incidents that the program records, which 009's settings open (see VentanaModulo).</summary>
    Public Class frm_Incidencias
        Inherits VentanaModulo(Of frm_Incidencias)
    End Class
End Namespace
