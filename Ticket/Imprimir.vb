' Prints through a new PrintDocument to the printer in _printerName, with OnPrintPage drawing the
' pages; a name failing the length check gets a message box instead.
Option Strict Off

Imports App.Support
Imports System.Drawing.Printing
Partial Public Class Imprimir

    Private _printerName As String

    Public Sub ImprimirTextoPD()
        If _printerName.Length > IntConstants.GetValue(34852) Then
            ' A name failing this lowercase substring test ends the call silently, with no
            ' message.
            If LCase(_printerName).Contains(StringTable.GetString(39194)) = IntConstants.GetValue(34856) Then
                Dim pd As New Printing.PrintDocument()
                pd.PrinterSettings.PrinterName = _printerName
                pd.PrintController = New StandardPrintController
                Dim printerPaper As New PaperSource

                printerPaper.SourceName = StringTable.GetString(68099)
                printerPaper.RawKind = IntConstants.GetValue(34860)

                pd.DefaultPageSettings.PaperSource = printerPaper
                ' Each call builds a fresh document, so the handler is attached once per job.
                AddHandler pd.PrintPage, AddressOf OnPrintPage
                pd.Print()
            End If
        Else
            Dim resp = MsgBox(StringTable.GetString(66794), CType(IntConstants.GetValue(34864), MsgBoxStyle), ObjectHolder.Value)
        End If
    End Sub

End Class
