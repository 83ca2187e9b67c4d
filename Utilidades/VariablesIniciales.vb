''' <summary>Start-up values: the machine's identity and the program's version and style.</summary>
Public Class VariablesIniciales
    ''' <summary>Returns the machine's name (its disk identity) and fills salida with the processor's.</summary>
    Public Function localizarProcesador(ByRef salida As String) As String
        salida = Environment.ProcessorCount.ToString()
        If IO.File.Exists("/proc/cpuinfo") Then
            For Each linea In IO.File.ReadAllLines("/proc/cpuinfo")
                If linea.StartsWith("model name") Then salida = linea.Substring(linea.IndexOf(":"c) + 1).Trim() : Exit For
            Next
        End If
        Return Environment.MachineName
    End Function

    Public ReadOnly Property EstiloApli As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property VersionAplicacion As String
        Get
            Return Application.ProductVersion
        End Get
    End Property
End Class
