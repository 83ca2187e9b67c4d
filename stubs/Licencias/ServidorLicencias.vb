' Stand-in for the maker's online licence service, where a copy of the program registers its
' licence number against the machine's disk and processor (Inicio.frm_RegistroAZ). The service
' cannot be had here; as a licence server's stand-in must, this one refuses every registration.
' It makes no network call. Compiled into Modulos.

Namespace Licencias

    Public Class ServidorLicencias
        ''' <summary>Asks the service to register the licence number for this machine: always refused.</summary>
        Public Function RegistrarLicencia(registro As String, disco As String, procesador As String) As Boolean
            Return False
        End Function
    End Class
End Namespace
