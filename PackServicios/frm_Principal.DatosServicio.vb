' Copies two columns of one query result into a caller's variables over an OleDb connection built
' from the application's startup folder. It also defines a private holder for five strings. The
' reader and connection are closed in Finally, even when opening or querying throws.
Imports System.Data.OleDb

Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so a query with no rows leaves them empty rather than
        ' holding the caller's earlier values.
        disco = ""
        procesador = ""
        Dim cadena As String = "" & Application.StartupPath & ""
        Dim conexion As New OleDbConnection(cadena)
        ' Declared before Try as Nothing so Finally can tell whether a reader was ever created.
        Dim lector As DataTableReader = Nothing
        Try
            conexion.Open()
            Dim bd As New Utilidades.ConexionBD(conexion)
            lector = bd.ConsultaBD_DataTableReader("")
            ' Only the first row is read; any further rows are ignored.
            If lector.Read() Then
                ' CStr throws InvalidCastException on a DBNull column, and the exception leaves
                ' the method after Finally runs.
                disco = CStr(lector(""))
                procesador = CStr(lector(""))
            End If
        Finally
            If lector IsNot Nothing Then lector.Close()
            conexion.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The five values are set once by the constructor and only exposed through read-only
    ''' properties, so an instance never changes.
    ''' </summary>
    Private Class DatosServicio
        Private mDato1 As String
        Private mDato2 As String
        Private mDato3 As String
        Private mDato4 As String
        Private mDato5 As String

        Public Sub New(ByVal v1 As String, ByVal v2 As String, ByVal v3 As String, ByVal v4 As String, ByVal v5 As String)
            mDato1 = v1
            mDato2 = v2
            mDato3 = v3
            mDato4 = v4
            mDato5 = v5
        End Sub

        Public ReadOnly Property Dato1() As String
            Get
                Return mDato1
            End Get
        End Property

        Public ReadOnly Property Dato2() As String
            Get
                Return mDato2
            End Get
        End Property

        Public ReadOnly Property Dato3() As String
            Get
                Return mDato3
            End Get
        End Property

        Public ReadOnly Property Dato4() As String
            Get
                Return mDato4
            End Get
        End Property

        Public ReadOnly Property Dato5() As String
            Get
                Return mDato5
            End Get
        End Property
    End Class
End Class
