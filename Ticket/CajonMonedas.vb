Imports System.IO.Ports

''' <summary>
''' The cash drawer. It opens when it receives its opening sequence (for example ESC p 0 25 250,
''' codes 27/112/0/25/250): on the serial port it hangs from, or through the receipt printer it is
''' plugged into, which passes the sequence on.
''' </summary>
Public Class CajonMonedas

    ''' <summary>
    ''' Sends the codes pagina2..pagina6 (decimal byte values; empty ones are left out) to the serial
    ''' port named by dispositivo, or, when dispositivo names no port, to the printer posImpresora
    ''' (the default printer when it is empty).
    ''' </summary>
    Public Sub Abrir(dispositivo As String, posImpresora As String, pagina2 As String, pagina3 As String, pagina4 As String, pagina5 As String, pagina6 As String)
        Enviar(If(EsPuerto(dispositivo), dispositivo, posImpresora), Codigos({pagina2, pagina3, pagina4, pagina5, pagina6}))
    End Sub

    Friend Shared Function Codigos(valores As IEnumerable(Of String)) As Byte()
        Return valores.Where(Function(v) v IsNot Nothing AndAlso v.Trim() <> "").Select(Function(v) CByte(v.Trim())).ToArray()
    End Function

    ''' <summary>A serial port: COMn, or a device file.</summary>
    Friend Shared Function EsPuerto(nombre As String) As Boolean
        Return nombre.StartsWith("COM", StringComparison.OrdinalIgnoreCase) OrElse nombre.StartsWith("/dev/")
    End Function

    ''' <summary>
    ''' Writes the codes to the port destino (a device file is written as it is, a COM port through
    ''' SerialPort), or prints them on the printer destino.
    ''' </summary>
    Friend Shared Sub Enviar(destino As String, codigos As Byte())
        If destino.StartsWith("/dev/") Then
            Using puerto As New IO.FileStream(destino, IO.FileMode.Open, IO.FileAccess.Write)
                puerto.Write(codigos, 0, codigos.Length)
            End Using
        ElseIf EsPuerto(destino) Then
            Using puerto As New SerialPort(destino)
                puerto.Open()
                puerto.Write(codigos, 0, codigos.Length)
            End Using
        Else
            Call New TextoImpreso(Text.Encoding.GetEncoding(28591).GetString(codigos)).Imprimir(destino, "Secuencia")
        End If
    End Sub
End Class
