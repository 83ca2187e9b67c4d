Namespace App.Runtime

    ''' <summary>
    ''' The reader of this part's hidden strings. Their table is not part of this source, so it reads
    ''' nothing and every string is empty.
    ''' </summary>
    Friend NotInheritable Class StringTable
        Friend Shared Function GetString(indice As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The reader of this part's hidden numbers. Their table is not part of this source, so it reads
    ''' nothing and every number is 0.
    ''' </summary>
    Friend NotInheritable Class IntConstants
        Friend Shared Function GetInt32(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function GetSingle(indice As Integer) As Single
            Return 0
        End Function

        Friend Shared Function GetDouble(indice As Integer) As Double
            Return 0
        End Function
    End Class

    ''' <summary>A hidden string held for comparison: empty, as the others.</summary>
    Friend NotInheritable Class StringHolder
        Friend Shared ReadOnly Text As String = ""
    End Class

    ''' <summary>
    ''' The bits of a Decimal that the designer fills and hands to New Decimal(Integer()): always the
    ''' four Integers a Decimal is made of (the hidden length reads 0, which New Decimal refuses).
    ''' </summary>
    Friend NotInheritable Class IntArrayFactory
        Friend Shared Function CreateArray(longitud As Integer) As Integer()
            Return New Integer(3) {}
        End Function
    End Class

    ''' <summary>
    ''' The list of items that the designer fills and hands to a ComboBox: at least one slot, since the
    ''' designer writes at the hidden index 0 (the hidden length reads 0 too).
    ''' </summary>
    Friend NotInheritable Class ObjectArrayFactory
        Friend Shared Function CreateArray(longitud As Integer) As Object()
            Return New Object(Math.Max(longitud, 1) - 1) {}
        End Function
    End Class
End Namespace
