' The readers of this part's hidden values and the small holders and factories that its files use
' (with Imports BonoReferences). The tables behind ResourceStrings and NumericConstants are not in
' the source: no decoder is written, each returns its type's empty value ("" / 0) without reading
' anything.
Namespace Global.BonoReferences

    ''' <summary>The reader of this part's hidden strings: every string is empty.</summary>
    Friend NotInheritable Class ResourceStrings
        Friend Shared Function ReadString(indice As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>The reader of this part's hidden numbers: every number is 0.</summary>
    Friend NotInheritable Class NumericConstants
        Friend Shared Function GetInt32(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function GetSingle(indice As Integer) As Single
            Return 0
        End Function

        Friend Shared Function Value(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function ValorParametro(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function ReadInt(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function ReadDouble(indice As Integer) As Double
            Return 0
        End Function
    End Class

    ''' <summary>The type whose resources frm_AltaBono's designer reads: frm_AltaBono itself.</summary>
    Friend NotInheritable Class FormResourceLocator
        Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
            Return GetType(Bonos.frm_AltaBono).TypeHandle
        End Function
    End Class

    ''' <summary>
    ''' The column and item lists that frm_AltaBono's designer fills and hands to its grids and its
    ''' language list: at least one slot, since the designer writes at the hidden index 0 (the hidden
    ''' length reads 0 too).
    ''' </summary>
    Friend NotInheritable Class ColumnArrayFactory
        Friend Shared Function Create(longitud As Integer) As DataGridViewColumn()
            Return New DataGridViewColumn(Math.Max(longitud, 1) - 1) {}
        End Function
    End Class

    Friend NotInheritable Class ObjectArrayFactory
        Friend Shared Function Create(longitud As Integer) As Object()
            Return New Object(Math.Max(longitud, 1) - 1) {}
        End Function
    End Class

    ''' <summary>The desk that frm_AltaBono.Instance compares with: none, so Instance builds one when none is open.</summary>
    Friend NotInheritable Class BondRegistrationFormHolder
        Friend Shared ReadOnly RegistrationForm As Bonos.frm_AltaBono = Nothing
    End Class
End Namespace
