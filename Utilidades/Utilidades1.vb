''' <summary>
''' The program's licence checks. The licence is granted by the maker's licence service, which
''' cannot be had here: no licence is on record, so every check answers as for an unlicensed
''' copy (type 0, expired, no full licence, no room for more items). What a window does with
''' those answers is its own rule: some gates only stop the licence types they check the dates
''' of (004, 008, 023, 028, 029's touch menu), and 025 and 026 compare the type with
''' "Individual", so there an unlicensed copy (type 0) goes on.
''' </summary>
Public Class Utilidades1
    Private ReadOnly _bd As ConexionBD

    Public cod_tipo_programa As Integer
    Public procAzure As String = ""

    Public Sub New(bd As ConexionBD, disco As String, proc As String, nombreBD As String, rutaApp As String)
        _bd = bd
    End Sub

    ''' <summary>The type of the licence on record: 0, none.</summary>
    Public Function ObtenerTipoLic() As Integer
        Return 0
    End Function

    ''' <summary>Whether the licence of that type has expired: with none on record, it has.</summary>
    Public Function ComprobarFechas(tipo As Object) As Boolean
        Return True
    End Function

    ''' <summary>Whether one more item of that kind may be added: not without a licence.</summary>
    Public Function ComprobarLimiteItems(item As String, Optional fecha As Date = Nothing) As Boolean
        Return False
    End Function

    Public Function ObtenerFechaCaducidad() As Date
        Return Date.MinValue
    End Function

    Public Function LicCompleta() As Boolean
        Return False
    End Function
End Class

Public Enum Licencia
    Evaluacion = 2
    Monousuario = 4
    MultiUsuario = 5
    Expansion = 6
    Academica = 7
    Evento = 9
    NoMantenimiento = 10
End Enum

Public Enum Licencias
    Full_Caducada = 11
End Enum

Public Enum TipoIncidenciasUrgencia
    MuyBaja = 1
    Media = 3
End Enum

Public Class Incidencia
    Public Const URGENTE_FAC As String = "URGENTE_FAC"
End Class

Public Enum ModoImpresion
    NuevaImpresionExterna = 1
End Enum
