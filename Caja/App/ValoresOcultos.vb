Namespace Global.App

    ''' <summary>
    ''' The reader of this part's hidden strings (SQL, table and column names, messages). Their table
    ''' is not part of this source, so it reads nothing: every string is empty.
    ''' </summary>
    Friend NotInheritable Class StringTable
        Friend Shared Function GetString(indice As Integer) As String
            Return ""
        End Function

        Friend Shared Function [Get](indice As Integer) As String
            Return ""
        End Function

        Friend Shared Function GetText(indice As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The reader of this part's hidden numbers. Their table is not part of this source, so it
    ''' reads nothing: every number is 0.
    ''' </summary>
    Friend NotInheritable Class NumericConstants
        Friend Shared Function GetInt32(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function GetValue(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function GetInt(indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function [Get](indice As Integer) As Integer
            Return 0
        End Function

        Friend Shared Function GetDouble(indice As Integer) As Double
            Return 0
        End Function

        Friend Shared Function GetSingle(indice As Integer) As Single
            Return 0
        End Function
    End Class

    ''' <summary>The part's empty values, read where its fields and arguments start out empty.</summary>
    Friend NotInheritable Class ObjectHolder
        Friend Shared StoredObject As Object
    End Class

    Friend NotInheritable Class EventArgsHolder
        Friend Shared LastEventArgs As EventArgs
    End Class

    Friend NotInheritable Class RowHolder
        Friend Shared CurrentRow As DataGridViewRow
    End Class

    Friend NotInheritable Class StringHolder
        Friend Shared CurrentText As String
    End Class

    Friend NotInheritable Class UltimaVentaHolder
        Friend Shared UltimaVentaForm As Caja.frmUltimaVenta
    End Class

    Friend NotInheritable Class PanelHolder
        Friend Shared CurrentPanel As Panel
    End Class

    Friend NotInheritable Class CajaFormHolder
        Friend Shared CurrentForm As Caja.frm_Caja
    End Class

    Friend NotInheritable Class ImageHolder
        Friend Shared CurrentImage As Image
    End Class

    Friend NotInheritable Class StringArrayFactory
        ''' <summary>A new array of that many empty strings.</summary>
        Friend Shared Function NewStringArray(longitud As Integer) As String()
            Return New String(longitud - 1) {}
        End Function
    End Class
End Namespace
