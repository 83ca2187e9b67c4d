' Part of the Access stand-in (see OleDb.vb): turns the Access SQL that the program sends into
' SQLite's, and gives SQLite the Access functions that the program's SQL calls.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module SqlAccess

        Friend Const FormatoFecha As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>How a value is stored: dates as ISO text, Booleans as 1/0.</summary>
        Friend Function ValorSqlite(v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return CDate(v).ToString(FormatoFecha, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Return v
        End Function

        ''' <summary>
        ''' Access SQL to SQLite SQL. Outside quoted text: #date# literals become ISO text, "text"
        ''' becomes 'text', &amp; joins text, True/False are 1/0, TOP n becomes LIMIT n, Delete * loses
        ''' its *, COUNTER is an autonumber key, and Access functions whose names SQLite keeps for
        ''' itself are renamed.
        ''' </summary>
        Friend Function Traducir(sql As String) As String
            Dim sb As New StringBuilder()
            Dim codigo As New StringBuilder()
            Dim i As Integer = 0
            Dim volcar = Sub()
                             sb.Append(TraducirCodigo(codigo.ToString()))
                             codigo.Clear()
                         End Sub
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    volcar()
                    Dim texto As New StringBuilder()
                    i += 1
                    While i < sql.Length
                        If sql(i) = c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = c Then
                                texto.Append(c) : i += 2 : Continue While
                            End If
                            Exit While
                        End If
                        texto.Append(sql(i)) : i += 1
                    End While
                    sb.Append("'").Append(texto.ToString().Replace("'", "''")).Append("'")
                    i += 1
                ElseIf c = "["c Then
                    volcar()
                    Dim fin = sql.IndexOf("]"c, i)
                    If fin < 0 Then fin = sql.Length - 1
                    sb.Append(sql, i, fin - i + 1)
                    i = fin + 1
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, i + 1) > 0 Then
                    Dim fin = sql.IndexOf("#"c, i + 1)
                    Dim d As Date
                    If Date.TryParse(sql.Substring(i + 1, fin - i - 1), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        volcar()
                        sb.Append("'").Append(d.ToString(FormatoFecha, CultureInfo.InvariantCulture)).Append("'")
                        i = fin + 1
                    Else
                        codigo.Append(c) : i += 1
                    End If
                Else
                    codigo.Append(c) : i += 1
                End If
            End While
            volcar()
            Dim res = ColumnasInsertSelect(sb.ToString())
            Dim top = Regex.Match(res, "^\s*SELECT\s+(DISTINCT\s+)?TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If top.Success Then
                res = res.Remove(top.Groups(2).Index - 4, top.Groups(2).Length + 5).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value
            End If
            Return res
        End Function

        Private Function TraducirCodigo(t As String) As String
            If t = "" Then Return t
            t = t.Replace("&", "||")
            t = Regex.Replace(t, "\bTrue\b", "1", RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "\bFalse\b", "0", RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "\bCOUNTER\b(\s+PRIMARY\s+KEY)?", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "\b(Left|Right)\s*\(", "Acc$1(", RegexOptions.IgnoreCase)
            ' Access takes table names that begin with digits (03_00_Retiradas_de_caja) unbracketed.
            t = Regex.Replace(t, "(?<![\w.])(\d+_\w*)", "[$1]")
            Return t
        End Function

        ''' <summary>
        ''' As Access does, a quoted date written into a Date/Time column (INSERT INTO t (…) VALUES (…),
        ''' UPDATE t SET column = '…') is stored as a date: the text, read in the current culture as the
        ''' program wrote it, becomes ISO text. The columns' declared types tell which are Date/Time;
        ''' text that is no date is left as it is.
        ''' </summary>
        Friend Function FechasEscritas(sql As String, cn As SqliteConnection) As String
            Dim m = Regex.Match(sql, "^\s*(?:INSERT\s+INTO\s+(\[[^\]]+\]|\w+)\s*\(([^)]*)\)\s*VALUES\s*\((.*)\)|UPDATE\s+(\[[^\]]+\]|\w+)\s+SET\s+(.*))\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success OrElse Not sql.Contains("'") Then Return sql
            Dim fechas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New SqliteCommand("PRAGMA table_info(" & If(m.Groups(1).Success, m.Groups(1), m.Groups(4)).Value & ")", cn)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        If Regex.IsMatch(CStr(r("type")), "DATE|TIME", RegexOptions.IgnoreCase) Then fechas.Add(CStr(r("name")))
                    End While
                End Using
            End Using
            If fechas.Count = 0 Then Return sql
            Dim fecha = Function(columna As String, texto As String) As Date?
                            Dim d As Date
                            If fechas.Contains(columna.Trim().Trim("["c, "]"c)) AndAlso Date.TryParse(texto.Replace("''", "'"), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                            Return Nothing
                        End Function
            Dim lista = If(m.Groups(1).Success, m.Groups(3), m.Groups(5))
            Dim items = Elementos(lista.Value)
            If m.Groups(1).Success Then
                Dim columnas = Elementos(m.Groups(2).Value)
                If columnas.Count <> items.Count Then Return sql
                For i = 0 To items.Count - 1
                    Dim texto = Regex.Match(items(i), "^\s*'((?:[^']|'')*)'\s*$")
                    Dim d = If(texto.Success, fecha(columnas(i), texto.Groups(1).Value), Nothing)
                    If d.HasValue Then items(i) = " '" & ACadenaFecha(d.Value) & "'"
                Next
            Else
                ' Each column = 'text' of the SET list (the last item holds the WHERE that follows).
                For i = 0 To items.Count - 1
                    Dim par = Regex.Match(items(i), "^(\s*(\[[^\]]+\]|\w+)\s*=\s*)'((?:[^']|'')*)'(.*)$", RegexOptions.Singleline)
                    Dim d = If(par.Success, fecha(par.Groups(2).Value, par.Groups(3).Value), Nothing)
                    If d.HasValue Then items(i) = par.Groups(1).Value & "'" & ACadenaFecha(d.Value) & "'" & par.Groups(4).Value
                Next
            End If
            Return sql.Substring(0, lista.Index) & String.Join(",", items) & sql.Substring(lista.Index + lista.Length)
        End Function

        ''' <summary>The items of a comma list, split at the commas outside quotes and parentheses.</summary>
        Private Function Elementos(lista As String) As List(Of String)
            Dim items As New List(Of String)
            Dim actual As New StringBuilder()
            Dim nivel As Integer = 0
            Dim enTexto As Boolean = False
            For Each c As Char In lista
                If c = "'"c Then enTexto = Not enTexto
                If Not enTexto AndAlso c = "("c Then nivel += 1
                If Not enTexto AndAlso c = ")"c Then nivel -= 1
                If Not enTexto AndAlso nivel = 0 AndAlso c = ","c Then
                    items.Add(actual.ToString()) : actual.Clear()
                Else
                    actual.Append(c)
                End If
            Next
            items.Add(actual.ToString())
            Return items
        End Function

        ''' <summary>
        ''' INSERT INTO t SELECT … with no column list: Access fills the columns named as the
        ''' selected items (by alias or column name), SQLite fills them in order; the names are
        ''' given to SQLite. Left as it is when an item is * or an expression with no alias.
        ''' </summary>
        Private Function ColumnasInsertSelect(sql As String) As String
            Dim m = Regex.Match(sql, "^\s*INSERT\s+INTO\s+(\[[^\]]+\]|\w+)\s+SELECT\s+(DISTINCT\s+)?", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            Dim nombres As New List(Of String)
            Dim actual As New StringBuilder()
            Dim nivel As Integer = 0
            Dim i As Integer = m.Length
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c Then
                    Dim fin = sql.IndexOf("'"c, i + 1)
                    While fin >= 0 AndAlso fin + 1 < sql.Length AndAlso sql(fin + 1) = "'"c
                        fin = sql.IndexOf("'"c, fin + 2)
                    End While
                    If fin < 0 Then Return sql
                    actual.Append(sql, i, fin - i + 1)
                    i = fin + 1
                    Continue While
                End If
                If c = "("c Then nivel += 1
                If c = ")"c Then nivel -= 1
                Dim finLista = nivel = 0 AndAlso Regex.IsMatch(sql.Substring(i), "^\s+FROM\s", RegexOptions.IgnoreCase)
                If nivel = 0 AndAlso c = ","c OrElse finLista Then
                    nombres.Add(NombreColumna(actual.ToString()))
                    actual.Clear()
                    If finLista Then Exit While
                Else
                    actual.Append(c)
                End If
                i += 1
            End While
            If nombres.Count = 0 OrElse nombres.Contains(Nothing) Then Return sql
            Dim finTabla = m.Groups(1).Index + m.Groups(1).Length
            Return sql.Substring(0, finTabla) & " (" & String.Join(", ", nombres) & ")" & sql.Substring(finTabla)
        End Function

        ''' <summary>The column a selected item fills: its alias, or the column it reads; Nothing for * or an unnamed expression.</summary>
        Private Function NombreColumna(item As String) As String
            Dim conAlias = Regex.Match(item, "\s+AS\s+(\[[^\]]+\]|\w+)\s*$", RegexOptions.IgnoreCase)
            If conAlias.Success Then Return conAlias.Groups(1).Value
            Dim columna = Regex.Match(item.Trim(), "^(?:(?:\[[^\]]+\]|\w+)\.)?(\[[^\]]+\]|[A-Za-z_]\w*)$")
            If columna.Success Then Return columna.Groups(1).Value
            Return Nothing
        End Function

        Friend Sub RegistrarFunciones()
            For Each tipo In GetType(SqlAccess).Assembly.GetTypes()
                If tipo.IsSubclassOf(GetType(SqliteFunction)) Then SqliteFunction.RegisterFunction(tipo)
            Next
        End Sub

        ''' <summary>
        ''' Whether sql is a statement: it starts with one, and is not cut off where a hidden value was
        ''' blanked ("… WHERE x=", "… AND ", or parentheses left open: "… WHERE ((x=1"), nor holds a
        ''' comparison whose blanked value leaves the next clause after it ("… AND x= ORDER BY …").
        ''' </summary>
        Friend Function EsSentencia(sql As String) As Boolean
            Dim codigo = Regex.Replace(sql, "'[^']*'|""[^""]*""|\[[^\]]*\]", "")
            Return Regex.IsMatch(sql, "^[\s(]*(SELECT|TRANSFORM|INSERT|UPDATE|DELETE|CREATE|ALTER|DROP|WITH)\b", RegexOptions.IgnoreCase) AndAlso
                Not Regex.IsMatch(sql, "(=|<|>|\bAND|\bOR|\bWHERE|\bORDER BY)\s*$", RegexOptions.IgnoreCase) AndAlso
                Not Regex.IsMatch(sql, "(=|<|>)\s*(ORDER\s+BY|GROUP\s+BY|AND|OR)\b", RegexOptions.IgnoreCase) AndAlso
                codigo.Count(Function(c) c = "("c) <= codigo.Count(Function(c) c = ")"c)
        End Function

        Friend Function EsNulo(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        ''' <summary>A stored value as a Date: ISO text and numbers alike.</summary>
        Friend Function AFecha(v As Object) As Date
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is String Then Return Date.Parse(CStr(v), CultureInfo.InvariantCulture)
            Return Date.FromOADate(Convert.ToDouble(v))
        End Function

        Friend Function ACadenaFecha(d As Date) As String
            Return d.ToString(FormatoFecha, CultureInfo.InvariantCulture)
        End Function
    End Module

    <SqliteFunction(Name:="IIf", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionIIf
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(Not EsNulo(a(0)) AndAlso Convert.ToDouble(a(0)) <> 0, a(1), a(2))
        End Function
    End Class

    <SqliteFunction(Name:="Nz", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionNz
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If Not EsNulo(a(0)) Then Return a(0)
            Return If(a.Length > 1, a(1), CObj(""))
        End Function
    End Class

    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If EsNulo(a(0)) Then Return DBNull.Value
            Dim v As Object = a(0)
            Dim d As Date
            If TypeOf v Is String AndAlso Date.TryParseExact(CStr(v), {FormatoFecha, "yyyy-MM-dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then v = d
            ' In a date pattern Access reads m as the month, unless it follows an hour or comes before
            ' seconds (then minutes).
            If TypeOf v Is Date AndAlso Regex.IsMatch(CStr(a(1)), "^[dmyhs\W]*$") Then Return Microsoft.VisualBasic.Strings.Format(v, Regex.Replace(CStr(a(1)), "(?<!h\W?m*)m(?!m*\W?s)", "M"))
            Return Microsoft.VisualBasic.Strings.Format(v, CStr(a(1)))
        End Function
    End Class

    ''' <summary>FormatShort(date): the date as short-date text (what 027's template list shows).</summary>
    <SqliteFunction(Name:="FormatShort", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionFormatShort
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), AFecha(a(0)).ToShortDateString())
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), AFecha(a(0)).Year)
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), AFecha(a(0)).Month)
        End Function
    End Class

    <SqliteFunction(Name:="Day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), AFecha(a(0)).Day)
        End Function
    End Class

    <SqliteFunction(Name:="Val", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionVal
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), 0.0, Microsoft.VisualBasic.Conversion.Val(Convert.ToString(a(0), CultureInfo.InvariantCulture)))
        End Function
    End Class

    <SqliteFunction(Name:="Mid", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If EsNulo(a(0)) Then Return DBNull.Value
            If a.Length > 2 Then Return Microsoft.VisualBasic.Strings.Mid(CStr(a(0)), CInt(a(1)), CInt(a(2)))
            Return Microsoft.VisualBasic.Strings.Mid(CStr(a(0)), CInt(a(1)))
        End Function
    End Class

    <SqliteFunction(Name:="AccLeft", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), Microsoft.VisualBasic.Strings.Left(CStr(a(0)), CInt(a(1))))
        End Function
    End Class

    <SqliteFunction(Name:="AccRight", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionRight
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), Microsoft.VisualBasic.Strings.Right(CStr(a(0)), CInt(a(1))))
        End Function
    End Class

    <SqliteFunction(Name:="Now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return ACadenaFecha(Date.Now)
        End Function
    End Class

    <SqliteFunction(Name:="Date", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return ACadenaFecha(Date.Today)
        End Function
    End Class

    <SqliteFunction(Name:="UCase", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionUCase
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), CStr(a(0)).ToUpper())
        End Function
    End Class

    <SqliteFunction(Name:="Hour", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionHour
        Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(EsNulo(a(0)), CObj(DBNull.Value), AFecha(a(0)).Hour)
        End Function
    End Class
End Namespace
