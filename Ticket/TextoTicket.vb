Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The layout of the printed documents to a width in characters: the shop's lines, centred lines,
''' two-column lines, and the lines and totals of a sale document.
''' </summary>
Friend Module TextoTicket

    ''' <summary>The shop's name, address, tax number and description (ticket_datos), each centred.</summary>
    Public Function Cabecera(bd As ConexionBD, ancho As Integer) As String
        Dim texto As New Text.StringBuilder()
        Dim datos = bd.ConsultaBD_DataTable("SELECT denominacion, direccion, identificador, descripcion FROM ticket_datos")
        If datos.Rows.Count > 0 Then
            For Each valor In datos.Rows(0).ItemArray
                If Not IsDBNull(valor) AndAlso CStr(valor).Trim() <> "" Then texto.AppendLine(Centrar(CStr(valor), ancho))
            Next
        End If
        Return texto.ToString()
    End Function

    Public Function Centrar(texto As String, ancho As Integer) As String
        Dim lineas = Partir(Imprimir.WrapText(ancho, texto))
        Return String.Join(Environment.NewLine, lineas.Select(Function(l) New String(" "c, Math.Max(0, (ancho - l.Length) \ 2)) & l))
    End Function

    ''' <summary>texto on the left and valor at the right edge; a text too long for the line wraps above.</summary>
    Public Function Columnas(texto As String, valor As String, ancho As Integer) As String
        Dim lineas = Partir(Imprimir.WrapText(Math.Max(1, ancho - valor.Length - 1), texto))
        lineas(lineas.Length - 1) = lineas(lineas.Length - 1).PadRight(ancho - valor.Length) & valor
        Return String.Join(Environment.NewLine, lineas)
    End Function

    Private Function Partir(texto As String) As String()
        Return texto.Split({Environment.NewLine}, StringSplitOptions.None)
    End Function

    Private Function Cifra(valor As Object) As Double
        Return If(IsDBNull(valor), 0, CDbl(valor))
    End Function

    ''' <summary>
    ''' The lines of document numero in its part fraccion (table SERIES_VENTAS): quantity,
    ''' description and amount; then the base, the tax and the total.
    ''' </summary>
    Public Function CuerpoVenta(bd As ConexionBD, numero As Long, fraccion As String, ancho As Integer, decimales As Integer) As String
        If bd._conexion.State <> ConnectionState.Open Then bd._conexion.Open()
        Dim cmd As New OleDbCommand("SELECT CANTIDAD, DESCRIPCION, SUBTOTAL, CAL_IVA, TOTAL_VENTAS FROM SERIES_VENTAS WHERE NUMERO_VENTAS = ? AND FRACCION = ?", bd._conexion)
        cmd.Parameters.Add(New OleDbParameter("", numero))
        cmd.Parameters.Add(New OleDbParameter("", fraccion))
        Dim lineas As New DataTable()
        Using r = cmd.ExecuteReader()
            lineas.Load(r)
        End Using
        Dim texto As New Text.StringBuilder()
        Dim base, iva, total As Double
        For Each fila As DataRow In lineas.Rows
            Dim descripcion = Cifra(fila("CANTIDAD")) & " " & If(IsDBNull(fila("DESCRIPCION")), "", CStr(fila("DESCRIPCION")))
            texto.AppendLine(Columnas(descripcion, FormatNumber(Cifra(fila("SUBTOTAL")), decimales), ancho))
            base += Cifra(fila("SUBTOTAL"))
            iva += Cifra(fila("CAL_IVA"))
            total += Cifra(fila("TOTAL_VENTAS"))
        Next
        texto.AppendLine(New String("-"c, ancho))
        texto.AppendLine(Columnas("BASE", FormatNumber(base, decimales), ancho))
        texto.AppendLine(Columnas("IVA", FormatNumber(iva, decimales), ancho))
        texto.AppendLine(Columnas("TOTAL", FormatNumber(total, decimales), ancho))
        Return texto.ToString()
    End Function
End Module
