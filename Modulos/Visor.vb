Imports System.IO.Ports

Namespace Visor
    ''' <summary>The window of the settings of the customer display, which 009's settings open (see VentanaModulo).</summary>
    Public Class frmPrincipal
        Inherits VentanaModulo(Of frmPrincipal)
    End Class
    ''' <summary>
    ''' The customer pole display: a two-line, 20-column display on a serial port. The connection
    ''' names the port, optionally with its speed ("COM1", "/dev/ttyS0:9600"). MostrarTexto clears
    ''' it and writes the title on the first line and the text (with the amount at the right) on
    ''' the second.
    ''' </summary>
    Public Class utVisor
        Private Const COLUMNAS As Integer = 20
        Private ReadOnly _puerto As String
        Private ReadOnly _velocidad As Integer = 9600

        Public Sub New(conexion As String)
            Dim partes = conexion.Split(":"c)
            _puerto = partes(0).Trim()
            If partes.Length > 1 AndAlso IsNumeric(partes(1)) Then _velocidad = CInt(partes(1))
            If _puerto = "" Then Throw New ArgumentException("No port for the customer display.")
        End Sub

        ''' <summary>Shows the two lines; False when the display cannot be written.</summary>
        Public Function MostrarTexto(titulo As String, texto As String, Optional importe As String = "") As Boolean
            Dim linea2 = Left(texto, Math.Max(0, COLUMNAS - Len(importe) - If(importe = "", 0, 1)))
            linea2 = linea2.PadRight(COLUMNAS - Len(importe)) & importe
            Try
                Using puerto As New SerialPort(_puerto, _velocidad, Parity.None, 8, StopBits.One)
                    puerto.Open()
                    ' Form feed clears the display and puts the cursor home.
                    puerto.Write(Chr(12) & Left(titulo, COLUMNAS).PadRight(COLUMNAS) & Left(linea2, COLUMNAS))
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
