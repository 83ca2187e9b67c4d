Namespace Global.AppShared

    ''' <summary>
    ''' The reader of this part's hidden strings. Their table is not part of this source, so it reads
    ''' nothing and every string is empty.
    ''' </summary>
    Friend NotInheritable Class ResourceStrings
        Friend Shared Function ReadString(indice As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The reader of this part's hidden numbers. Their packed table is not part of this source, so
    ''' it reads nothing and every number is 0.
    ''' </summary>
    Friend NotInheritable Class PackedResource
        Friend Shared Function ReadInt32(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function ReadDouble(indice As Integer) As Double
            Return 0
        End Function

        Friend Shared Function ReadSingle(indice As Integer) As Single
            Return 0
        End Function
    End Class

    ''' <summary>The type whose resources frmGrafico's designer reads: frmGrafico itself.</summary>
    Friend NotInheritable Class ChartFormTypeHolder
        Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
            Return GetType(Stock.frmGrafico).TypeHandle
        End Function
    End Class
End Namespace
