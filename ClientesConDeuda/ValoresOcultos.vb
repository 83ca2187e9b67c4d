' The readers of this part's hidden values: TextoCifrado (strings), NumeroAleatorio and
' NumeroAleatorioDecimal (numbers). Their table is not part of this source, so they read nothing:
' every string is empty and every number 0.
Friend Module ValoresOcultos
    Friend Function TextoCifrado(indice As Integer) As String
        Return ""
    End Function

    Friend Function NumeroAleatorio(indice As Integer) As Integer
        Return 0
    End Function

    Friend Function NumeroAleatorioDecimal(indice As Integer) As Double
        Return 0
    End Function
End Module
