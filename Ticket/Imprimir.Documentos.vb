Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Utilidades

''' <summary>
''' The ticket printer that the other parts build with their connection: a sale ticket, a
''' debt-payment receipt, a technical sheet or a gift-card slip is laid out to the line width of
''' the printer set for tickets (table Impresoras, document TICKET), printed through PrintDocument,
''' and then the printer's cut sequence is sent.
''' </summary>
Partial Public Class Imprimir

    Private Const DOCUMENTO_TICKET As String = "TICKET"
    Private ReadOnly _numDecimales As Integer
    ''' <summary>Graphic printing: the text is drawn through PrintDocument, with an image given above it.</summary>
    Private ReadOnly modoImpresionGrafica As Boolean = True
    ''' <summary>The text document last laid out, which ImprimirTextoPD prints.</summary>
    Private _texto As String = ""
    ''' <summary>The pages of the job being printed by the PrintPage handlers.</summary>
    Private _documento As TextoImpreso

    ''' <summary>
    ''' The second argument (004's print module, 008's series, 011's language) is taken and not
    ''' used; the third gives the decimals of the amounts.
    ''' </summary>
    Public Sub New(bd As ConexionBD, modulo As String, numDecimales As Integer)
        _dbConnection = bd
        _numDecimales = numDecimales
    End Sub

    Public Sub New(conexion As OleDbConnection, modulo As String, numDecimales As Integer)
        Me.New(New ConexionBD(conexion), modulo, numDecimales)
    End Sub

    Private Function Ajustes() As AjustesImpresora
        Return New AjustesImpresora(_dbConnection._conexion, DOCUMENTO_TICKET)
    End Function

    ''' <summary>
    ''' Prints the ticket of sale numFactura: the shop's lines, its lines and totals (SERIES_VENTAS,
    ''' part "PARTE TICKET"), the payment, the amount handed over, the change and the remarks. The
    ''' selected index, the language and the two flags that 004 passes (both False) are taken and
    ''' not used: nothing in the source tells what they switch.
    ''' </summary>
    Public Sub ImprimirTicket(formaPago As String, indice As Integer, numFactura As Long, entrega As String, cambio As String, observaciones As String, idioma As String, opcion1 As Boolean, opcion2 As Boolean)
        Dim a = Ajustes()
        Dim t As New Text.StringBuilder(Cabecera(_dbConnection, a.NumCaracteres))
        t.AppendLine(Columnas("TICKET " & numFactura, Now.ToString("g"), a.NumCaracteres))
        t.AppendLine(New String("-"c, a.NumCaracteres))
        t.Append(CuerpoVenta(_dbConnection, numFactura, "PARTE TICKET", a.NumCaracteres, _numDecimales))
        t.AppendLine(formaPago)
        t.AppendLine(Columnas("ENTREGA", entrega, a.NumCaracteres))
        t.AppendLine(Columnas("CAMBIO", cambio, a.NumCaracteres))
        If observaciones <> "" Then t.AppendLine(WrapText(a.NumCaracteres, observaciones))
        ImprimeTicket(t.ToString(), a.Impresora, a.SecuenciaCorte, modoImpresionGrafica, numFactura, Nothing)
    End Sub

    ''' <summary>
    ''' Prints the receipt of a payment against a debt on impresora (the ticket printer when it is
    ''' empty): who collects it, the payment type, what is pending, the amount paid, the rest (deuda)
    ''' and the operator. As 008 passes them, pagado is the payment's amount (its row's "pagado")
    ''' and pendienteTexto the customer's balance. pendiente and the path separator are taken and
    ''' not used.
    ''' </summary>
    Public Sub ImprimirTicketCobroDeuda(gestor As String, impresora As String, codTipoPago As Long, pendiente As Double, deuda As String, pagado As String, pendienteTexto As String, operario As String, separador As String)
        Dim a = Ajustes()
        Dim t As New Text.StringBuilder(Cabecera(_dbConnection, a.NumCaracteres))
        t.AppendLine(Columnas("COBRO DE DEUDA", Now.ToString("g"), a.NumCaracteres))
        t.AppendLine(New String("-"c, a.NumCaracteres))
        t.AppendLine(Columnas("GESTOR", gestor, a.NumCaracteres))
        t.AppendLine(Columnas("FORMA DE PAGO", CStr(codTipoPago), a.NumCaracteres))
        t.AppendLine(Columnas("PENDIENTE", pendienteTexto, a.NumCaracteres))
        t.AppendLine(Columnas("PAGADO", pagado, a.NumCaracteres))
        t.AppendLine(Columnas("RESTO", deuda, a.NumCaracteres))
        t.AppendLine(Columnas("OPERARIO", operario, a.NumCaracteres))
        ImprimeTicket(t.ToString(), If(impresora <> "", impresora, a.Impresora), a.SecuenciaCorte, modoImpresionGrafica, 0, Nothing)
    End Sub

    ''' <summary>Prints a customer's technical sheet: its number and serial, the customer, the machine and the click count.</summary>
    Public Sub ImprimirFichaTecnica(serial As String, numFicha As Integer, numClicks As Long, nombreCliente As String, equipo As String)
        Dim a = Ajustes()
        Dim t As New Text.StringBuilder(Cabecera(_dbConnection, a.NumCaracteres))
        t.AppendLine(Columnas("FICHA TECNICA " & numFicha, Now.ToString("g"), a.NumCaracteres))
        t.AppendLine(New String("-"c, a.NumCaracteres))
        t.AppendLine(Columnas("SERIE", serial, a.NumCaracteres))
        t.AppendLine(Columnas("CLIENTE", nombreCliente, a.NumCaracteres))
        t.AppendLine(Columnas("EQUIPO", equipo, a.NumCaracteres))
        t.AppendLine(Columnas("CLICS", CStr(numClicks), a.NumCaracteres))
        ImprimeTicket(t.ToString(), a.Impresora, a.SecuenciaCorte, modoImpresionGrafica, numFicha, Nothing)
    End Sub

    ''' <summary>The gift-card slip: the shop's lines, the card number and the date.</summary>
    Private Function PreparaTarjetaRegalo(numCaracteres As Integer, numTarjetaRegalo As Long) As String
        Dim t As New Text.StringBuilder(Cabecera(_dbConnection, numCaracteres))
        t.AppendLine(Centrar("TARJETA REGALO", numCaracteres))
        t.AppendLine(Centrar(CStr(numTarjetaRegalo), numCaracteres))
        t.AppendLine(Centrar(Today.ToString("d"), numCaracteres))
        Return t.ToString()
    End Function

    ''' <summary>The print mode set for the ticket printer.</summary>
    Private Function ObtenerModoImpresion() As ModoImpresion
        Return CType(Ajustes().Modo, ModoImpresion)
    End Function

    ''' <summary>Whether electronic invoicing is in use.</summary>
    Private Function modoFE() As Boolean
        Return g_usoFacturacionElectronica
    End Function

    ''' <summary>
    ''' Prints texto on impresora (with imagen above it in graphic mode) as the job "Ticket numero",
    ''' keeps it as the text document, then sends the cut sequence.
    ''' </summary>
    Private Sub ImprimeTicket(texto As String, impresora As String, secuenciaCorte As String, grafica As Boolean, numero As Long, imagen As Image)
        _printerName = impresora
        _texto = texto
        Call New TextoImpreso(texto, If(grafica, imagen, Nothing)).Imprimir(impresora, "Ticket " & numero)
        If secuenciaCorte.Length > 0 Then CortaTicket(impresora, secuenciaCorte, "")
    End Sub

    ''' <summary>Sends the cut sequence (byte codes separated by "/") to the port, or else to the printer.</summary>
    Private Sub CortaTicket(impresora As String, secuencia As String, puerto As String)
        CajonMonedas.Enviar(If(puerto <> "", puerto, impresora), CajonMonedas.Codigos(secuencia.Split("/"c)))
    End Sub

    ''' <summary>Wraps texto at word breaks into lines of at most ancho characters (longer words are cut), one per text line.</summary>
    Friend Shared Function WrapText(ancho As Integer, texto As String) As String
        Dim lineas As New List(Of String)
        Dim actual = ""
        For Each palabra In texto.Split(" "c)
            Do While palabra.Length > ancho
                If actual <> "" Then lineas.Add(actual) : actual = ""
                lineas.Add(palabra.Substring(0, ancho))
                palabra = palabra.Substring(ancho)
            Loop
            If actual = "" Then
                actual = palabra
            ElseIf actual.Length + 1 + palabra.Length <= ancho Then
                actual &= " " & palabra
            Else
                lineas.Add(actual)
                actual = palabra
            End If
        Next
        lineas.Add(actual)
        Return String.Join(Environment.NewLine, lineas)
    End Function

    Private Sub OnPrintPage(sender As Object, e As PrintPageEventArgs)
        DibujarPagina(_texto, e)
    End Sub

    Private Sub pd_PrintPageTicket(sender As Object, e As PrintPageEventArgs)
        DibujarPagina(_texto, e)
    End Sub

    Private Sub pd_PrintPageTarjeta(sender As Object, e As PrintPageEventArgs)
        DibujarPagina(PreparaTarjetaRegalo(_charCount, CLng(_cardNumber)), e)
    End Sub

    ''' <summary>Draws the next page of texto; the pages of one job share _documento.</summary>
    Private Sub DibujarPagina(texto As String, e As PrintPageEventArgs)
        If _documento Is Nothing Then _documento = New TextoImpreso(texto)
        _documento.DibujarPagina(Me, e)
        If Not e.HasMorePages Then _documento = Nothing
    End Sub
End Class
