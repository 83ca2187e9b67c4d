' Prints a gift card slip by one of two paths, chosen by the print mode. In the external new-print
' mode, the arguments are stored in class fields, a PrintDocument is sent to the named printer,
' and the ticket is then cut. In any other mode, the slip is built as text by PreparaTarjetaRegalo
' and then either sent to ImprimeTicket or shown on screen.
Imports System.Drawing.Printing
Imports Utilidades
Imports Microsoft.Reporting.WinForms

Partial Public Class Imprimir

    Private _cardNumber As String
    Private _charCount As Integer
    Private _dbConnection As ConexionBD
    Private _cutSequence As String

    Public Sub ImprimirTarjetaRegalo(ByVal impresora As String, ByVal numCaracteres As Integer, ByVal numTarjetaRegalo As Long, ByVal secuenciaCorte As String, ByVal puerto As String)

        Dim modoFacturacionElectronica As Boolean = modoFE()
        Dim modoImpresion = ObtenerModoImpresion()

        If modoImpresion = Utilidades.ModoImpresion.NuevaImpresionExterna Then
            ' The arguments go into fields because PrintToNamedPrinter takes no parameters, so
            ' _printerName must be set before it is called.
            Me._printerName = impresora
            Me._charCount = numCaracteres
            Me._cardNumber = numTarjetaRegalo
            Me._cutSequence = secuenciaCorte

            ' Usamos PrintToNamedPrinter() para la impresión de la tarjeta regalo
            PrintToNamedPrinter()

            ' Cortar el ticket
            If secuenciaCorte.Length > 0 Then
                CortaTicket(impresora, secuenciaCorte, "")
            End If

            Exit Sub
        End If

        'Generamos el Ticket
        Dim Ticket As String = PreparaTarjetaRegalo(numCaracteres, numTarjetaRegalo)

        'Imprimimos
        ' A printer name of zero or one character shows the slip on screen instead of printing it.
        If impresora.Length > 1 Then
            ImprimeTicket(Ticket, impresora, secuenciaCorte, modoImpresionGrafica, numTarjetaRegalo, Nothing)
        Else
            Dim Muestra As New frmTicketPantalla(Ticket)
            Muestra.ShowDialog()
        End If

    End Sub

    Private Sub PrintToNamedPrinter()
        If _printerName.Length > 0 Then
            ' Only names containing "microsoft", in any letter case, are printed; any other
            ' non-empty name returns with no output and no message.
            If LCase(_printerName).Contains("microsoft") = True Then

                Dim pd As New System.Drawing.Printing.PrintDocument()
                pd.PrinterSettings.PrinterName = _printerName
                ' StandardPrintController prints without the progress dialog that the default
                ' controller shows.
                pd.PrintController = New StandardPrintController
                Dim Papel As New PaperSource
                Papel.SourceName = "Propertie"
                Papel.RawKind = PaperSourceKind.Manual
                pd.DefaultPageSettings.PaperSource = Papel
                ' The page content comes from the pd_PrintPageTarjeta handler, which Print raises.
                AddHandler pd.PrintPage, AddressOf Me.pd_PrintPageTarjeta
                pd.Print()
            End If
        Else
            MsgBox("No se puede enviar a impresión", MsgBoxStyle.Exclamation, Comun.GetTituloMsgBox)
        End If
    End Sub


End Class
