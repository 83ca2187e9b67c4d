' Holds application-wide state as module-level fields that any form can read or change: two OleDb
' connections, resize and color settings, the current code, category, step, status, active key and
' language, colors, and a list of pending items. Helper routines work from that state.
' UpdatePanelVisibility and TranslateKey depend on ActiveKey, and UpdateButtonEnabled builds its
' query from CurrentCode and CurrentCategory, so those fields must be set before these helpers are
' called. Each lookup function runs one query through a ConexionBD, reads at most the first row,
' and closes the reader before returning. RecordInfo is a holder of eight values that are fixed
' once it is constructed.
Imports Stock
Imports System.Data.OleDb
Imports Utilidades.Traducir
Imports Utilidades
Namespace Global.AppShared
Public Module AppState
    '--COMANDOS ABRIR BLOQUEAR MESA
    Public MainConnection, SecondaryConnection As OleDbConnection

    'Pantalla redimensionable
    Public ResizeSettings As Redimensionar
    '----Datos del colores
    Public ColorSettings As Colorear
    '---Empresa
    Public CurrentCode As String '--Codigo    
    ''' <summary>
    ''' UpdateButtonEnabled puts this value directly after CurrentCode in its query, with no
    ''' separator between them.
    ''' </summary>
    Public CurrentCategory As String '--Tabla
    Public CurrentStep As String
    Public CurrentStatus As String
    ''' <summary>
    ''' UpdatePanelVisibility calls Contains on this value, so it must not be Nothing when that
    ''' runs. TranslateKey compares it against a fixed set of resource strings.
    ''' </summary>
    Public ActiveKey As String
    Public CurrentLanguage As Utilidades.Idiomas

    Public PrimaryColor As Color
    Public SecondaryColor As Color
    '---Control cambio
    Public PendingItems As List(Of Object)
    '---Solo tocar pantalla
    Public IsActive As Boolean = PackedResource.ReadInt32(16656) <> 0
    '-- Tipos divisas
    Public Const Option1 As Integer = 1
    Public Const Option2 As Integer = 2
    Public Const Option3 As Integer = 3
    Public Const Option4 As Integer = 4
    Public Const Option5 As Integer = 5
    Public Const Option6 As Integer = 6
    Public Const Option7 As Integer = 7
    Public Const Option8 As Integer = 8
    Public Const Option9 As Integer = 9
    Public Const Option10 As Integer = 10
    '-- Letra de los botones de los paneles
    Public Const NOMBREFUENTE As String = "Arial"
#Region "Funciones generales"
    ''' <summary>
    ''' Sets Visible to a fixed value only when ActiveKey contains the resource text. If it does
    ''' not, the panel keeps whatever visibility it already had.
    ''' </summary>
    Public Sub UpdatePanelVisibility(ByVal panel As Panel)
        If ActiveKey.Contains(ResourceStrings.ReadString(735)) Then panel.Visible = PackedResource.ReadInt32(16316) <> 0
    End Sub

    ''' <summary>
    ''' The query of a whole table: every column of tabla, the rows meeting condicion when one is
    ''' given, in the order given (a column name or number, as ORDER BY takes it).
    ''' </summary>
    Public Function SQLBusca(ByVal tabla As String, Optional ByVal condicion As String = "", Optional ByVal orden As String = "") As String
        Dim sql As String = "SELECT * FROM " & tabla
        ' Empty arguments drop their clauses. For example, SQLBusca("T", "", "1") gives "SELECT *
        ' FROM T ORDER BY 1", with no WHERE clause.
        If condicion <> "" Then sql &= " WHERE " & condicion
        If orden <> "" Then sql &= " ORDER BY " & orden
        Return sql
    End Function
#End Region
    
#Region "Valores moneda"
    ''' <summary>
    ''' Maps ActiveKey to its paired resource string. Cases are tested from top to bottom and the
    ''' first equal key wins, so if two keys read the same, only the earlier pair is used.
    ''' </summary>
    Friend Function TranslateKey() As String
        Dim valor As String = ActiveKey
        Select Case valor
            Case ResourceStrings.ReadString(42336) : Return ResourceStrings.ReadString(42942)
            Case ResourceStrings.ReadString(735) : Return ResourceStrings.ReadString(43005)
            Case ResourceStrings.ReadString(742) : Return ResourceStrings.ReadString(43042)
            Case ResourceStrings.ReadString(12055) : Return ResourceStrings.ReadString(43083)
            Case ResourceStrings.ReadString(42363) : Return ResourceStrings.ReadString(43154)
            Case ResourceStrings.ReadString(42388) : Return ResourceStrings.ReadString(43195)
            Case ResourceStrings.ReadString(42413) : Return ResourceStrings.ReadString(43254)
            Case ResourceStrings.ReadString(42444) : Return ResourceStrings.ReadString(43295)
            Case ResourceStrings.ReadString(42467) : Return ResourceStrings.ReadString(43356)
            Case ResourceStrings.ReadString(42488) : Return ResourceStrings.ReadString(43393)
            Case ResourceStrings.ReadString(42511) : Return ResourceStrings.ReadString(43452)
            Case ResourceStrings.ReadString(42538) : Return ResourceStrings.ReadString(43495)
            Case ResourceStrings.ReadString(42565) : Return ResourceStrings.ReadString(43538)
            Case ResourceStrings.ReadString(42590) : Return ResourceStrings.ReadString(43579)
            Case ResourceStrings.ReadString(42621) : Return ResourceStrings.ReadString(43634)
            Case ResourceStrings.ReadString(19093) : Return ResourceStrings.ReadString(43667)
            Case ResourceStrings.ReadString(42652) : Return ResourceStrings.ReadString(43718)
            Case ResourceStrings.ReadString(42681) : Return ResourceStrings.ReadString(43751)
            Case ResourceStrings.ReadString(42710) : Return ResourceStrings.ReadString(43802)
            Case ResourceStrings.ReadString(42745) : Return ResourceStrings.ReadString(43835)
            Case ResourceStrings.ReadString(42772) : Return ResourceStrings.ReadString(43888)
            Case ResourceStrings.ReadString(42797) : Return ResourceStrings.ReadString(43917)
            Case ResourceStrings.ReadString(42824) : Return ResourceStrings.ReadString(43968)
            Case ResourceStrings.ReadString(42855) : Return ResourceStrings.ReadString(44003)
            Case ResourceStrings.ReadString(42886) : Return ResourceStrings.ReadString(44038)
            Case ResourceStrings.ReadString(19120) : Return ResourceStrings.ReadString(44071)
            Case ResourceStrings.ReadString(42915) : Return ResourceStrings.ReadString(44090)
        End Select
        ' When no key matches, ActiveKey is returned as it is rather than an empty value.
        Return valor
    End Function

    ''' <summary>
    ''' Looks up one record by id and code. It returns the default resource text when no row
    ''' matches; otherwise it joins two columns of the first row with a separator.
    ''' </summary>
    Friend Function LookupText(ByVal database2 As ConexionBD, ByVal id As Long, ByVal code As String) As String
        Dim valor As String = ResourceStrings.ReadString(744)
        ' Single quotes in code are doubled so they stay inside the SQL string literal. For
        ' example, O'Neil becomes O''Neil, while id is inserted as a plain number.
        Dim strconsulta As String = ResourceStrings.ReadString(44119) & id & ResourceStrings.ReadString(44627) & Replace(code, "'", "''") & ResourceStrings.ReadString(30022)
        Dim rsconsulta As OleDbDataReader = database2.ConsultaBD(strconsulta)
        If rsconsulta.Read Then _
            valor = rsconsulta.Item(ResourceStrings.ReadString(44702)) & ResourceStrings.ReadString(44735) & rsconsulta.Item(ResourceStrings.ReadString(4022))
        ' The reader is closed before returning on both paths, whether or not a row was found.
        rsconsulta.Close()
        Return valor
    End Function

    ''' <summary>
    ''' This overload uses a different query prefix and also returns a third column through
    ''' valordecimales.
    ''' </summary>
    Friend Function LookupText(ByVal database2 As ConexionBD, ByVal id As Long, ByVal code As String, ByRef valordecimales As Double) As String
        ' valordecimales is reset first, so the caller gets a defined value even when no row
        ' matches.
        valordecimales = PackedResource.ReadDouble(16600)
        Dim valor As String = ResourceStrings.ReadString(744)
        Dim strconsulta As String = ResourceStrings.ReadString(44742) & id & ResourceStrings.ReadString(44627) & Replace(code, "'", "''") & ResourceStrings.ReadString(30022)
        Dim rsconsulta As OleDbDataReader = database2.ConsultaBD(strconsulta)
        If rsconsulta.Read Then
            valor = rsconsulta.Item(ResourceStrings.ReadString(44702)) & ResourceStrings.ReadString(44735) & rsconsulta.Item(ResourceStrings.ReadString(4022))
            valordecimales = rsconsulta.Item(ResourceStrings.ReadString(4491))
        End If
        rsconsulta.Close()
        Return valor
    End Function

#End Region

#Region "Bloqueo Desbloqueo mesa"
    ''' <summary>
    ''' Returns a packed default amount when no row exists for key, and a second packed default when
    ''' the row exists but the column is null.
    ''' </summary>
    Friend Function LookupAmount(ByVal database2 As ConexionBD, ByVal key As Long) As Double
        Dim valor As Double = PackedResource.ReadDouble(16632)
        Dim strconsulta As String = ResourceStrings.ReadString(45296) + CStr(key)
        Dim rsconsulta As OleDbDataReader = database2.ConsultaBD(strconsulta)
        If rsconsulta.Read Then
            ' IIf evaluates both arguments before choosing between them, so the column is read
            ' even when it is null. The Object result is then converted to Double on assignment.
            valor = IIf(IsDBNull(rsconsulta.Item(ResourceStrings.ReadString(4491))), PackedResource.ReadInt32(16640), rsconsulta.Item(ResourceStrings.ReadString(4491)))
        End If
        rsconsulta.Close()

        Return valor
    End Function

    ''' <summary>
    ''' The query joins CurrentCode and CurrentCategory between two resource texts, so both fields
    ''' must already hold the intended values.
    ''' </summary>
    Friend Sub UpdateButtonEnabled(ByVal database2 As Utilidades.ConexionBD, ByVal button As Button)
        Dim strconsulta As String = ResourceStrings.ReadString(45430) + CurrentCode + CurrentCategory + ResourceStrings.ReadString(45706)
        Dim rsconsulta As OleDbDataReader = database2.ConsultaBD(strconsulta)
        If rsconsulta.Read Then
            ' Only the first row's column is compared. When it matches, Enabled is set to a fixed
            ' packed value; otherwise the button's state is left unchanged, and this routine never
            ' restores it.
            If rsconsulta.Item(ResourceStrings.ReadString(5279)) = PackedResource.ReadInt32(16644) Then
                button.Enabled = PackedResource.ReadInt32(16652) <> 0
            End If
        End If
        rsconsulta.Close()
    End Sub
#End Region

#Region "Clase Util Varios"

    ''' <summary>
    ''' Stores eight values passed in together to the constructor. There are no setters, so the
    ''' values cannot change after construction.
    ''' </summary>
    Public Class RecordInfo
        Private _key As String
        Private _title As String
        Private _description As String
        Private _category As String
        Private _owner As String
        Private _reference As String
        Private _status As String
        ''' <summary>
        ''' The only non-string value; every other field is text.
        ''' </summary>
        Private _amount As Double

        Public Sub New(ByVal key As String, ByVal title As String, ByVal description As String,
                       ByVal category As String, ByVal owner As String, ByVal reference As String,
                       ByVal status As String, ByVal amount As Double)
            _key = key
            _title = title
            _description = description
            _category = category
            _owner = owner
            _reference = reference
            _status = status
            _amount = amount
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return _key
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property
        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Owner As String
            Get
                Return _owner
            End Get
        End Property

        Public ReadOnly Property Reference As String
            Get
                Return _reference
            End Get
        End Property

        Public ReadOnly Property Status As String
            Get
                Return _status
            End Get
        End Property

        Public ReadOnly Property Amount As Double
            Get
                Return _amount
            End Get
        End Property
    End Class

#End Region
End Module
End Namespace
