' Stand-in for the on-screen keyboard program (TECLADO.exe) that the vouchers menu (004) starts
' from the program's folder and waits for. The keyboard itself is Debian's xvkbd: this starts it on
' the current display and ends when it is closed, as the keyboard program did.
Public Module Teclado
    Public Function Main() As Integer
        Try
            Using teclado = Process.Start(New ProcessStartInfo("xvkbd") With {.UseShellExecute = False})
                teclado.WaitForExit()
                Return teclado.ExitCode
            End Using
        Catch ex As ComponentModel.Win32Exception
            Console.Error.WriteLine("No on-screen keyboard (xvkbd): " & ex.Message)
            Return 1
        End Try
    End Function
End Module
