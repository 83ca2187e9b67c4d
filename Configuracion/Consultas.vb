' The program's catalogue of queries (consultasAsignaCampos.asignaConsulta) and the names it is
' indexed by (ID). The catalogue's texts are not in the source: no query is written, every text is
' empty.
Friend NotInheritable Class consultasAsignaCampos
    Public Shared Function asignaConsulta(consulta As ID.Consultas) As String
        Return ""
    End Function
End Class

Friend NotInheritable Class ID
    Public Enum Consultas
        comprobarReglasNegocioFacturas
        updateFACTURASSerieFT
    End Enum

    Public NotInheritable Class EstructuraFacturas
        Public Const serie As String = "serie"
    End Class

    ''' <summary>The letters of the document types, which make up an invoice series ("FT").</summary>
    Public NotInheritable Class Tablas
        Public Const factura As String = "F"
        Public Const ticket As String = "T"
    End Class
End Class
