' Stand-in for the Access database engine: the System.Data.OleDb classes that the program calls,
' with only the members it uses, running on SQLite through Mono.Data.Sqlite. The connection
' string's Data Source is the SQLite file; the Access SQL that the program sends is turned into
' SQLite's by SqlAccess.Traducir.
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _cadena As String = ""
        Friend Interna As SqliteConnection

        Shared Sub New()
            SqlAccess.RegistrarFunciones()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(cadenaConexion As String)
            _cadena = cadenaConexion
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _cadena
            End Get
            Set(value As String)
                _cadena = value
            End Set
        End Property

        ''' <summary>The file named by the connection string's Data Source, with Windows separators made local.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder()
                Try
                    b.ConnectionString = _cadena
                Catch
                    Return ""
                End Try
                Dim ds As Object = Nothing
                If Not b.TryGetValue("Data Source", ds) Then Return ""
                Return CStr(ds).Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return IO.Path.GetFileNameWithoutExtension(DataSource)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "SQLite"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Interna Is Nothing Then Return ConnectionState.Closed
                Return Interna.State
            End Get
        End Property

        ''' <summary>As Access does, a missing file is an error; SQLite would make an empty one.</summary>
        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim ruta As String = DataSource
            If ruta = "" OrElse Not IO.File.Exists(ruta) Then Throw New IO.FileNotFoundException("Could not find file '" & ruta & "'.", ruta)
            Interna = New SqliteConnection("Data Source=" & ruta & ";Version=3")
            Interna.Open()
        End Sub

        Public Overrides Sub Close()
            If Interna IsNot Nothing Then Interna.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Interna.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>Lists the file's tables (OleDbSchemaGuid.Tables) in the columns Access gives.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restricciones As Object()) As DataTable
            Dim t As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                t.Columns.Add(c, GetType(String))
            Next
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%' ORDER BY name", Interna)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        t.Rows.Add(Nothing, Nothing, r.GetString(0), "TABLE")
                    End While
                End Using
            End Using
            Return t
        End Function

        ''' <summary>
        ''' The provider's description that a command builder reads (DataSourceInformation): as with
        ''' Access, parameters are ? markers with no names, so the builder numbers them.
        ''' </summary>
        Public Overrides Function GetSchema(collectionName As String) As DataTable
            If collectionName <> DbMetaDataCollectionNames.DataSourceInformation Then Return MyBase.GetSchema(collectionName)
            Dim t As New DataTable(collectionName)
            t.Columns.Add(DbMetaDataColumnNames.ParameterMarkerFormat, GetType(String))
            t.Columns.Add(DbMetaDataColumnNames.ParameterNameMaxLength, GetType(Integer))
            t.Columns.Add(DbMetaDataColumnNames.ParameterNamePattern, GetType(String))
            t.Rows.Add("?", 0, Nothing)
            Return t
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Interna IsNot Nothing Then Interna.Dispose() : Interna = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private _conexion As OleDbConnection
        Private ReadOnly _parametros As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(texto As String)
            CommandText = texto
        End Sub

        Public Sub New(texto As String, conexion As OleDbConnection)
            CommandText = texto
            _conexion = conexion
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _conexion
            End Get
            Set(value As OleDbConnection)
                _conexion = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _conexion
            End Get
            Set(value As DbConnection)
                _conexion = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        ''' <summary>The SQLite command for this one: the SQL translated, the parameters bound in order.</summary>
        Private Function Preparar() As SqliteCommand
            If _conexion Is Nothing OrElse _conexion.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
            ' Text that holds no statement (SQL the program hides, blank or only the values joined
            ' to it) has nothing to run: it reads as an empty result and writes nothing.
            Dim texto = If(SqlAccess.EsSentencia(CommandText), SqlAccess.FechasEscritas(SqlAccess.Traducir(CommandText), _conexion.Interna), "SELECT NULL WHERE 1 = 0")
            Dim cmd As New SqliteCommand(texto, _conexion.Interna)
            For Each p As OleDbParameter In _parametros
                cmd.Parameters.Add(New SqliteParameter() With {.Value = SqlAccess.ValorSqlite(p.Value)})
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = Preparar()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                If r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(comportamiento As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Preparar().ExecuteReader(comportamiento))
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(nombre As String, valor As Object)
            ParameterName = nombre
            Value = valor
        End Sub

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _lista As New List(Of OleDbParameter)

        Public Function AddWithValue(nombre As String, valor As Object) As OleDbParameter
            Dim p As New OleDbParameter(nombre, valor)
            _lista.Add(p)
            Return p
        End Function

        Public Overrides Function Add(value As Object) As Integer
            _lista.Add(CType(value, OleDbParameter))
            Return _lista.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _lista.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _lista.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_lista, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _lista.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _lista(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _lista(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _lista.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _lista.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _lista.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _lista.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _lista.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _lista(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _lista(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _lista
            End Get
        End Property
    End Class

    ''' <summary>Reads the SQLite rows; a text value in a date column comes back as a Date.</summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _r As SqliteDataReader
        Private _nombres As String()

        Friend Sub New(r As SqliteDataReader)
            _r = r
        End Sub

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _r.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Public Overrides Sub Close()
            _r.Close()
        End Sub

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _r.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _r.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return NombresAccess()(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i = Array.FindIndex(NombresAccess(), Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            Return If(i >= 0, i, _r.GetOrdinal(name))
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim t = _r.GetSchemaTable()
            t.Columns("ColumnName").ReadOnly = False
            For i = 0 To t.Rows.Count - 1
                t.Rows(i)("ColumnName") = NombresAccess()(i)
            Next
            Return t
        End Function

        ''' <summary>The columns' names as Access gives them: a computed column with no alias is Expr1000, Expr1001…</summary>
        Private Function NombresAccess() As String()
            If _nombres Is Nothing Then
                _nombres = New String(_r.FieldCount - 1) {}
                Dim siguiente = 1000
                For i = 0 To _r.FieldCount - 1
                    _nombres(i) = _r.GetName(i)
                    If Text.RegularExpressions.Regex.IsMatch(_nombres(i), "[()*/+|=<>']") Then _nombres(i) = "Expr" & siguiente : siguiente += 1
                Next
            End If
            Return _nombres
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim v As Object = _r.GetValue(ordinal)
            If TypeOf v Is String AndAlso _r.GetFieldType(ordinal) Is GetType(Date) Then
                Dim d As Date
                If Date.TryParse(CStr(v), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            End If
            Return v
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _r.IsDBNull(ordinal)
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _r.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return _r.Read()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _r.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(seleccion As OleDbCommand)
            SelectCommand = seleccion
        End Sub

        Public Sub New(textoSeleccion As String, conexion As OleDbConnection)
            SelectCommand = New OleDbCommand(textoSeleccion, conexion)
        End Sub

        Public Sub New(textoSeleccion As String, cadenaConexion As String)
            SelectCommand = New OleDbCommand(textoSeleccion, New OleDbConnection(cadenaConexion))
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub

        ''' <summary>The select as an OleDbCommand, so its parameters can be added as Access takes them.</summary>
        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
    End Class

    ''' <summary>Builds the insert, update and delete commands of an adapter from its select, with ? parameters as Access takes them.</summary>
    Public Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adaptador As OleDbDataAdapter)
            Me.New()
            DataAdapter = adaptador
        End Sub

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Private Sub AlActualizarFila(sender As Object, e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim a = CType(adapter, OleDbDataAdapter)
            ' The base class calls this for the adapter it lets go (still its DataAdapter) and then for the new one.
            If adapter Is DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf AlActualizarFila
            Else
                AddHandler a.RowUpdating, AddressOf AlActualizarFila
            End If
        End Sub
    End Class

End Namespace
