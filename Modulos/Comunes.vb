Imports Utilidades
Imports Microsoft.Reporting.WinForms

Namespace Comunes

    ''' <summary>
    ''' The window that shows a report: a part sets the embedded layout (and the data) of its
    ''' ReportViewer1 and shows it; the viewer draws the report when the window loads.
    ''' </summary>
    Public Class frmMostrarInforme
        Inherits Form

        Public WithEvents ReportViewer1 As New ReportViewer With {.Name = "ReportViewer1", .Dock = DockStyle.Fill}

        Public Sub New()
            Name = "frmMostrarInforme"
            ClientSize = New Size(800, 600)
            Controls.Add(ReportViewer1)
        End Sub

        Private Sub frmMostrarInforme_Load(sender As Object, e As EventArgs) Handles Me.Load
            ReportViewer1.RefreshReport()
        End Sub
    End Class

    ''' <summary>The program's shared values: its local database, which the start sets to its connection.</summary>
    Public Module Programa
        Public BD_Local As BaseDatosLocal
    End Module

    ''' <summary>
    ''' The program's local database (its data file, on the program's connection), as the debts window
    ''' (008) writes to it. A record comes as its fields separated by "{d}", each "label: value", stored
    ''' in the order of the table's columns; the rows to change or delete are named as "column: value"
    ''' pairs separated by commas. Values go as parameters. The company and parent codes that go with
    ''' each change are taken and not used.
    ''' </summary>
    Public Class BaseDatosLocal
        Private Const SEPARADOR_CAMPOS As String = "{d}"
        Private ReadOnly _bd As ConexionBD

        Public Sub New(bd As ConexionBD)
            _bd = bd
        End Sub

        Public Function ConsultaBD(sql As String) As OleDbDataReader
            Return _bd.ConsultaBD(sql)
        End Function

        Public Sub Insert_BD_Local(tabla As String, registro As String, codEmpresa As Object, codPadre As Object, descripcion As String)
            Dim valores = registro.Split({SEPARADOR_CAMPOS}, StringSplitOptions.RemoveEmptyEntries).Select(Function(c) If(c.Contains(": "), c.Substring(c.IndexOf(": ") + 2), c)).ToList()
            Dim campos = Columnas(tabla).Take(valores.Count).ToList()
            Dim cmd As New OleDbCommand("INSERT INTO " & tabla & " (" & String.Join(", ", campos.Select(Function(c) c.Key)) & ") VALUES (" & String.Join(", ", campos.Select(Function(c) "?")) & ")", _bd._conexion)
            For i = 0 To campos.Count - 1
                cmd.Parameters.Add(New OleDbParameter("", Valor(valores(i), campos(i).Value)))
            Next
            cmd.ExecuteNonQuery()
        End Sub

        ''' <summary>Sets campos on the rows named by clave; with incidencia, records the change as an incident of the employee.</summary>
        Public Sub Update_BD_Local(tabla As String, campos As String, codEmpresa As Object, codPadre As Object, clave As String, incidencia As Boolean, codIncidencia As Object, detalle As String, codEmpleado As Long)
            Ejecutar(tabla, "UPDATE " & tabla & " SET " & campos, clave)
            If incidencia Then GenerarIncidencia(tabla, clave, "", "", codIncidencia, codEmpleado, detalle)
        End Sub

        Public Sub Delete_BD_Local(tabla As String, codEmpresa As Object, codPadre As Object, clave As String)
            Ejecutar(tabla, "DELETE FROM " & tabla, clave)
        End Sub

        Public Sub GenerarIncidencia(tabla As String, descripcion As String, s3 As String, s4 As String, codIncidencia As Object, codEmpleado As Long, Optional detalle As String = "")
            _bd.GenerarIncidencia(tabla, descripcion, s3, s4, codIncidencia, codEmpleado, detalle)
        End Sub

        ''' <summary>Runs sql on the rows of tabla named by clave ("column: value, column: value").</summary>
        Private Sub Ejecutar(tabla As String, sql As String, clave As String)
            Dim pares = clave.Split(","c).Select(Function(p) p.Split({":"c}, 2)).ToList()
            Dim tipos = Columnas(tabla)
            Dim cmd As New OleDbCommand(sql & " WHERE " & String.Join(" AND ", pares.Select(Function(p) p(0).Trim() & " = ?")), _bd._conexion)
            For Each p In pares
                cmd.Parameters.Add(New OleDbParameter("", Valor(p(1).Trim(), tipos.First(Function(c) String.Equals(c.Key, p(0).Trim(), StringComparison.OrdinalIgnoreCase)).Value)))
            Next
            cmd.ExecuteNonQuery()
        End Sub

        ''' <summary>The table's columns, in order, with their types.</summary>
        Private Function Columnas(tabla As String) As List(Of KeyValuePair(Of String, Type))
            Dim lista As New List(Of KeyValuePair(Of String, Type))
            Using r = _bd.ConsultaBD("SELECT * FROM " & tabla & " WHERE 1 = 0")
                For i = 0 To r.FieldCount - 1
                    lista.Add(New KeyValuePair(Of String, Type)(r.GetName(i), r.GetFieldType(i)))
                Next
            End Using
            Return lista
        End Function

        ''' <summary>A value written as text, as its column holds it (numbers and dates as the culture writes them).</summary>
        Private Shared Function Valor(texto As String, tipo As Type) As Object
            If tipo Is GetType(Date) AndAlso IsDate(texto) Then Return CDate(texto)
            If tipo IsNot GetType(String) AndAlso tipo IsNot GetType(Date) AndAlso IsNumeric(texto) Then Return CDbl(texto)
            Return texto
        End Function
    End Class
End Namespace
