Imports System.Drawing.Printing

Partial Public Class Imprimir


    Private Sub PrintTicket()

        ' Only names longer than five characters get past here; a longer name without "epson"
        ' prints nothing and shows no message.
        If _printerName.Length > 5 Then
            ' LCase makes the match ignore case.
            If LCase(_printerName).Contains("epson") = True Then
                Dim doc As New PrintDocument

                ' ACA INDICO EL NOMBRE DE LA IMPRESORA

                doc.PrinterSettings.PrinterName = (_printerName)

                ' Replaces the default controller that shows a progress dialog, so the job
                ' prints without one.
                doc.PrintController = New StandardPrintController

                Dim pp As New PaperSource
                pp.SourceName = "bandeja" ' Establecer la bandeja de salida
                pp.RawKind = PaperSourceKind.Upper
                doc.DefaultPageSettings.PaperSource = pp

                ' añado el manejador del evento: aquí se especifica lo que se va a
                ' imprimir, y se lanza la impresión.


                AddHandler doc.PrintPage, AddressOf pd_PrintPageTicket
                ' The PrintPage handler must be attached before this call, or the page gets no
                ' content.
                doc.Print()


            End If
        Else
            MsgBox("A ocurrido un error al obtener el nombre de la impreso a la cual se va imprimir, Por favor verifique que la impresora que desea utlizar se encuentren en la lista desplegable. OJO ESTAS SON LAS IMPRESIONAS INSTALADAS EN WINDOWS, SI UNA IMPRESORA NO APARECE INSTALADA REVISAR LAS IMPRESORAS INSTALADAS EN WINDOWS" & vbCrLf & "Panel De Control>>Hardware y Sonido >>Dispositivos e Impresoras" & vbCrLf & "SI EXISTIERA EL PROBLEMA DE IMPRESION FAVOR COMUNICARSE", vbOKOnly, "Error en parámetros ")

        End If
    End Sub

End Class
