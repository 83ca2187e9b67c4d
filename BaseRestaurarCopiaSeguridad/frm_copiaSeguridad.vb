Imports System.Data.OleDb

Namespace Global.CopiaSeguridad
    ''' <summary>
    ''' The backup window under the name 009 opens it by (New with the caller's connection, disco,
    ''' proc, Redimensionar and language): it is this part's restore window. The window opens its
    ''' own connection to the data file and closes it at Load, to free the file for the restore, so
    ''' it takes none of the caller's values.
    ''' </summary>
    Public Class frm_copiaSeguridad
        Inherits BaseRestaurarCopiaSeguridad.frm_Principal

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idioma As String)
            MyBase.New()
        End Sub
    End Class
End Namespace
