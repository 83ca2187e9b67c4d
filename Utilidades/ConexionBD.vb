Imports System.Configuration

''' <summary>
''' Wraps the program's OleDb connection: reads through readers and tables, writes, and the
''' "local" writes that the parts build from a table name and a field or value list.
''' </summary>
Public Class ConexionBD
    Public _conexion As OleDbConnection

    Public Sub New(conexion As OleDbConnection)
        _conexion = conexion
    End Sub

    ''' <summary>The connection string of an Access data file.</summary>
    Public Shared Function ObtenerConexionUtilidades(ruta As String) As String
        Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ruta & ";Persist Security Info=False"
    End Function

    ''' <summary>The program's data file: the start's setting BaseDatos (TPV.mdb by default), beside the program.</summary>
    Public Shared Function RutaBaseDatos() As String
        Dim nombre As String = ConfigurationManager.AppSettings("BaseDatos")
        If String.IsNullOrEmpty(nombre) Then nombre = "TPV.mdb"
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nombre)
    End Function

    ''' <summary>Opens the program's own database.</summary>
    Public Shared Function AbrirConexion() As ConexionBD
        Dim cn As New OleDbConnection(ObtenerConexionUtilidades(RutaBaseDatos()))
        cn.Open()
        Return New ConexionBD(cn)
    End Function

    ''' <summary>
    ''' Opens the database of the program type tipo (the product name). This program is one type,
    ''' whose database is the data file that AbrirConexion opens.
    ''' </summary>
    Public Shared Function AbrirConexionXTipoPrograma(tipo As String) As ConexionBD
        Return AbrirConexion()
    End Function

    Private Function Comando(sql As String) As OleDbCommand
        If _conexion.State <> ConnectionState.Open Then _conexion.Open()
        Return New OleDbCommand(sql, _conexion)
    End Function

    Public Function ConsultaBD(sql As String) As OleDbDataReader
        Return Comando(sql).ExecuteReader()
    End Function

    ''' <summary>Runs an insert, update or delete and returns the rows it touched.</summary>
    Public Function GrabacionBD(sql As String) As Integer
        Return Comando(sql).ExecuteNonQuery()
    End Function

    Public Function ConsultaBD_DataTable(sql As String) As DataTable
        Dim tabla As New DataTable()
        Using lector = ConsultaBD(sql)
            tabla.Load(lector)
        End Using
        Return tabla
    End Function

    Public Function ConsultaBD_DataTableReader(sql As String) As DataTableReader
        Return ConsultaBD_DataTable(sql).CreateDataReader()
    End Function

    Public Sub ConsultaBD_Insert_Update_Delete(sql As String)
        GrabacionBD(sql)
    End Sub

    ''' <summary>
    ''' Inserts a row into tabla. valores is a whole INSERT (or tabla is empty), a VALUES (…) clause,
    ''' a list of column=value pairs, or a list of values in column order; a trailing comma is
    ''' dropped. The other arguments carry the sync and migration state of the caller. Pairs each
    ''' ended by ";" hold plain values, which are bound as parameters.
    ''' </summary>
    Public Sub Insert_BD_Local(tabla As String, valores As String, usuario As String, sincronizar As Boolean, extra As String)
        If tabla = "" OrElse EsSentencia(valores) Then GrabacionBD(valores) : Return
        Dim crudos = ParesCrudos(valores)
        If crudos IsNot Nothing Then
            EjecutarConValores("INSERT INTO " & tabla & " (" & String.Join(", ", crudos.ConvertAll(Function(p) p.Key)) & ") VALUES (" & String.Join(", ", crudos.ConvertAll(Function(p) "?")) & ")", crudos)
            Return
        End If
        Dim texto = QuitarSeparadorFinal(valores)
        If texto.StartsWith("VALUES", StringComparison.OrdinalIgnoreCase) OrElse texto.StartsWith("(") Then
            GrabacionBD("INSERT INTO " & tabla & " " & texto)
            Return
        End If
        If InsertarPares(tabla, texto) Then Return
        Dim partes = PartirLista(texto)
        If partes.TrueForAll(Function(p) EsAsignacion(p)) Then
            Dim columnas = partes.ConvertAll(Function(p) p.Substring(0, p.IndexOf("="c)).Trim())
            Dim datos = partes.ConvertAll(Function(p) p.Substring(p.IndexOf("="c) + 1).Trim())
            GrabacionBD("INSERT INTO " & tabla & " (" & String.Join(", ", columnas) & ") VALUES (" & String.Join(", ", datos) & ")")
        Else
            GrabacionBD("INSERT INTO " & tabla & " VALUES (" & texto & ")")
        End If
    End Sub

    ''' <summary>
    ''' Inserts a list "column,value,column,value" (027's form): each item that names a column of
    ''' tabla starts a pair, and the items up to the next such name, commas and all, are its value,
    ''' sent as a parameter. False, with nothing inserted, when the first item names no column.
    ''' </summary>
    Private Function InsertarPares(tabla As String, texto As String) As Boolean
        Dim columnas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using r = Comando("SELECT * FROM " & tabla & " WHERE 1 = 0").ExecuteReader()
            For i = 0 To r.FieldCount - 1
                columnas.Add(r.GetName(i))
            Next
        End Using
        Dim items = texto.Split(","c)
        If Not columnas.Contains(items(0).Trim()) Then Return False
        Dim pares As New List(Of KeyValuePair(Of String, List(Of String)))
        For Each item In items
            If columnas.Contains(item.Trim()) AndAlso (pares.Count = 0 OrElse pares.Last().Value.Count > 0) Then
                pares.Add(New KeyValuePair(Of String, List(Of String))(item.Trim(), New List(Of String)))
            Else
                pares.Last().Value.Add(item)
            End If
        Next
        Dim cmd = Comando("INSERT INTO " & tabla & " (" & String.Join(", ", pares.Select(Function(p) p.Key)) & ") VALUES (" & String.Join(", ", pares.Select(Function(p) "?")) & ")")
        For Each p In pares
            cmd.Parameters.Add(New OleDbParameter("", String.Join(",", p.Value)))
        Next
        cmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Updates tabla: campos is a whole UPDATE, or the SET list (pairs split by commas or
    ''' semicolons); donde is the condition, with or without its WHERE. The other arguments carry
    ''' the sync state and the record of the change. Pairs each ended by ";" hold plain values,
    ''' which are bound as parameters.
    ''' </summary>
    Public Sub Update_BD_Local(tabla As String, campos As String, usuario As String, sincronizar As Boolean, donde As String, Optional espejo As Boolean = False, Optional s7 As String = "", Optional s8 As String = "", Optional s9 As String = "", Optional registro As Long = 0)
        If EsSentencia(campos) Then GrabacionBD(campos) : Return
        Dim crudos = ParesCrudos(campos)
        If crudos IsNot Nothing Then
            EjecutarConValores("UPDATE " & tabla & " SET " & String.Join(", ", crudos.ConvertAll(Function(p) p.Key & " = ?")) & Condicion(donde), crudos)
            Return
        End If
        ' A SET list that is a bare value, with no column to put it in (the column is hidden), has
        ' nothing to write.
        If Not campos.Contains("=") AndAlso Not campos.Trim().Contains(" ") Then Return
        Dim asignaciones = String.Join(", ", PartirLista(QuitarSeparadorFinal(campos.Replace(";", ","))))
        GrabacionBD("UPDATE " & tabla & " SET " & asignaciones & Condicion(donde))
    End Sub

    ''' <summary>Deletes the rows of tabla that meet donde (all of them when it is empty).</summary>
    Public Sub Delete_BD_Local(tabla As String, usuario As String, sincronizar As Boolean, donde As String)
        GrabacionBD("DELETE FROM " & tabla & Condicion(donde))
    End Sub

    ''' <summary>Records an incident: its type, text, urgency, the employee and the detail, with the time.</summary>
    Public Sub GenerarIncidencia(tipo As String, descripcion As String, s3 As String, s4 As String, urgencia As Object, codEmpleado As Long, detalle As String)
        Dim cmd = Comando("INSERT INTO Incidencias (Tipo, Descripcion, Urgencia, CodEmpleado, Detalle, Fecha) VALUES (?, ?, ?, ?, ?, ?)")
        For Each v In New Object() {tipo, descripcion, CStr(urgencia), codEmpleado, detalle, Date.Now}
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The pairs of a list of "column = value;" pairs (as 006's sale writes its rows), whose values
    ''' are written as they are, not as SQL (no value is quoted); Nothing when the text is not such a
    ''' list.
    ''' </summary>
    Private Shared Function ParesCrudos(texto As String) As List(Of KeyValuePair(Of String, String))
        If Not texto.TrimEnd().EndsWith(";") Then Return Nothing
        Dim partes = texto.Split(";"c).Select(Function(p) p.Trim()).Where(Function(p) p <> "").ToList()
        If Not partes.TrueForAll(Function(p) EsAsignacion(p) AndAlso Not p.Substring(p.IndexOf("="c) + 1).Trim().StartsWith("'")) Then Return Nothing
        Return partes.ConvertAll(Function(p) New KeyValuePair(Of String, String)(p.Substring(0, p.IndexOf("="c)).Trim(), p.Substring(p.IndexOf("="c) + 1).Trim()))
    End Function

    ''' <summary>Runs sql with the values of pares bound in order (True/False as 1/0).</summary>
    Private Sub EjecutarConValores(sql As String, pares As List(Of KeyValuePair(Of String, String)))
        Dim cmd = Comando(sql)
        For Each p In pares
            Dim v As Object = p.Value
            If String.Equals(p.Value, "True", StringComparison.OrdinalIgnoreCase) Then v = 1
            If String.Equals(p.Value, "False", StringComparison.OrdinalIgnoreCase) Then v = 0
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function EsSentencia(texto As String) As Boolean
        Dim t = texto.TrimStart()
        Return t.StartsWith("INSERT ", StringComparison.OrdinalIgnoreCase) OrElse t.StartsWith("UPDATE ", StringComparison.OrdinalIgnoreCase) OrElse t.StartsWith("DELETE ", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Condicion(donde As String) As String
        Dim d = donde.Trim()
        If d = "" Then Return ""
        If d.StartsWith("WHERE ", StringComparison.OrdinalIgnoreCase) Then Return " " & d
        Return " WHERE " & d
    End Function

    Private Shared Function QuitarSeparadorFinal(texto As String) As String
        Return texto.Trim().TrimEnd(","c, ";"c).Trim()
    End Function

    Private Shared Function EsAsignacion(parte As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(parte, "^\s*\[?[\w ]+\]?\s*=")
    End Function

    ''' <summary>Splits a comma list, leaving commas inside quotes or brackets alone.</summary>
    Private Shared Function PartirLista(texto As String) As List(Of String)
        Dim partes As New List(Of String)
        Dim actual As New Text.StringBuilder()
        Dim comilla As Char = Nothing
        Dim nivel As Integer = 0
        For Each c In texto
            If comilla <> Nothing Then
                If c = comilla Then comilla = Nothing
            ElseIf c = "'"c OrElse c = """"c Then
                comilla = c
            ElseIf c = "("c OrElse c = "["c Then
                nivel += 1
            ElseIf c = ")"c OrElse c = "]"c Then
                nivel -= 1
            ElseIf c = ","c AndAlso nivel = 0 Then
                partes.Add(actual.ToString().Trim()) : actual.Clear() : Continue For
            End If
            actual.Append(c)
        Next
        If actual.ToString().Trim() <> "" Then partes.Add(actual.ToString().Trim())
        Return partes
    End Function
End Class
