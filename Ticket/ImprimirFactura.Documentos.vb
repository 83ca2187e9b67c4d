Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' Prints invoices and budgets on the printer set for invoices (table Impresoras, document
''' FACTURA): the shop's lines, the document's number and date, its lines and totals
''' (SERIES_VENTAS).
''' </summary>
Partial Public Class ImprimirFactura

    Private Const DOCUMENTO_FACTURA As String = "FACTURA"
    Private Const DECIMALES As Integer = 2

    ''' <summary>
    ''' conexion is the program's database. The reports connection, the place and size of the
    ''' printing message, the colours, the sizing and the last argument (the caller's code) are
    ''' taken and not used: the documents are printed as text, with no report and no message.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, conexionInformes As OleDbConnection, posicion As Point, tamaño As Size, colores As Colorear, tamañoFormularios As Redimensionar, codigo As String)
        conexionBD = New ConexionBD(conexion)
    End Sub

    ''' <summary>Prints invoice numFactura (part "PARTE FACTURA").</summary>
    Public Sub CrearFactura(numFactura As Long)
        ImprimirDocumento("FACTURA", "PARTE FACTURA", numFactura)
    End Sub

    ''' <summary>Prints budget numPresupuesto (part "PARTE PRESUPUESTO").</summary>
    Public Sub CrearPresupuesto(numPresupuesto As Long)
        ImprimirDocumento("PRESUPUESTO", "PARTE PRESUPUESTO", numPresupuesto)
    End Sub

    Private Sub ImprimirDocumento(titulo As String, fraccion As String, numero As Long)
        Dim a As New AjustesImpresora(conexionBD._conexion, DOCUMENTO_FACTURA)
        Dim t As New Text.StringBuilder(Cabecera(conexionBD, a.NumCaracteres))
        t.AppendLine(Columnas(titulo & " " & numero, Now.ToString("g"), a.NumCaracteres))
        t.AppendLine(New String("-"c, a.NumCaracteres))
        t.Append(CuerpoVenta(conexionBD, numero, fraccion, a.NumCaracteres, DECIMALES))
        Call New TextoImpreso(t.ToString()).Imprimir(a.Impresora, titulo & " " & numero)
    End Sub
End Class
