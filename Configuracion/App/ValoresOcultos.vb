' The hidden-value readers and the small holders and factories that this part's files use (with
' Imports App). The tables behind StringDecoder and IntConstants are not in the source: no decoder
' is written, each returns its type's empty value ("" / 0) without reading anything. The holders
' are never set, so they hold Nothing. They are Friend: this part's own copy, beside other parts'
' readers of the same names.
Namespace Global.App

    Friend NotInheritable Class StringDecoder
        Public Shared Function GetString(id As Integer) As String
            Return ""
        End Function
    End Class

    Friend NotInheritable Class IntConstants
        Public Shared Function GetValue(id As Integer) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>Makes a String array of the given length.</summary>
    Friend NotInheritable Class StringArrayFactory
        Public Shared Function Create(longitud As Integer) As String()
            Return New String(longitud - 1) {}
        End Function
    End Class

    ''' <summary>Makes an Object array of the given length.</summary>
    Friend NotInheritable Class ObjectArrayFactory
        Public Shared Function Create(longitud As Integer) As Object()
            Return New Object(longitud - 1) {}
        End Function
    End Class

    ''' <summary>The type of Visual Basic's Strings functions, called by name through late binding.</summary>
    Friend NotInheritable Class StringsTypeHandle
        Public Shared Function GetTypeHandle() As RuntimeTypeHandle
            Return GetType(Microsoft.VisualBasic.Strings).TypeHandle
        End Function
    End Class

    ''' <summary>The copy-back flags of a late-bound call: none.</summary>
    Friend NotInheritable Class BoolArrayHolder
        Public Shared Value As Boolean()
    End Class

    ''' <summary>The picture that clears the logo: none.</summary>
    Friend NotInheritable Class ImageHolder
        Public Shared Value As Image
    End Class

    ''' <summary>The text that marks a row as not to be imported: none.</summary>
    Friend NotInheritable Class StringHolder
        Public Shared Value As String
    End Class

    ''' <summary>The hidden title of this part's message boxes: nothing.</summary>
    Friend NotInheritable Class ObjectHolder
        Public Shared Value As Object
    End Class
End Namespace
