' The hidden-value readers of this part (App.Support), whose tables are not in the source. No
' decoder is written: each one returns its type's empty value ("" / 0) without reading anything.
' They are Friend, so they stay this part's own copy beside other parts' readers of the same names.
Namespace Global.App.Support

    Friend NotInheritable Class StringTable
        Public Shared Function GetString(id As Integer) As String
            Return ""
        End Function

        Public Shared Function GetText(id As Integer) As String
            Return ""
        End Function
    End Class

    Friend NotInheritable Class IntConstants
        Public Shared Function GetValue(id As Integer) As Integer
            Return 0
        End Function

        Public Shared Function GetInt32(id As Integer) As Integer
            Return 0
        End Function

        Public Shared Function GetDouble(id As Integer) As Double
            Return 0
        End Function
    End Class

    ''' <summary>The hidden title of this part's message boxes: nothing.</summary>
    Friend NotInheritable Class ObjectHolder
        Public Shared Value As Object
    End Class

    ''' <summary>Makes a Char array whose upper bound is the given size, as VB's Dim a(n) does.</summary>
    Friend NotInheritable Class CharArrayFactory
        Public Shared Function Create(tamaño As Integer) As Char()
            Return New Char(tamaño) {}
        End Function
    End Class
End Namespace
