Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' The printer set for a kind of document (table Impresoras, one row per document: TICKET,
''' FACTURA): its name (the system's default printer when none is set), the characters per line,
''' the cut sequence (byte codes separated by "/") and the print mode (Utilidades.ModoImpresion).
''' </summary>
Friend Class AjustesImpresora
    Public Impresora As String = ""
    Public NumCaracteres As Integer = 40
    Public SecuenciaCorte As String = ""
    Public Modo As Integer

    Public Sub New(conexion As OleDbConnection, documento As String)
        If conexion.State <> ConnectionState.Open Then conexion.Open()
        Dim cmd As New OleDbCommand("SELECT Impresora, NumCaracteres, SecuenciaCorte, ModoImpresion FROM Impresoras WHERE Documento = ?", conexion)
        cmd.Parameters.Add(New OleDbParameter("", documento))
        Using r = cmd.ExecuteReader()
            If r.Read() Then
                If Not IsDBNull(r("Impresora")) Then Impresora = CStr(r("Impresora"))
                If Not IsDBNull(r("NumCaracteres")) AndAlso CInt(r("NumCaracteres")) > 0 Then NumCaracteres = CInt(r("NumCaracteres"))
                If Not IsDBNull(r("SecuenciaCorte")) Then SecuenciaCorte = CStr(r("SecuenciaCorte"))
                If Not IsDBNull(r("ModoImpresion")) Then Modo = CInt(r("ModoImpresion"))
            End If
        End Using
        If Impresora = "" Then Impresora = New PrinterSettings().PrinterName
    End Sub
End Class
