Imports Utilidades
Imports System.Data.OleDb

''' <summary>
''' Information on moving the data to SQL Server, opened by frmAvisoBaseDatos.cmdComprar when the
''' database nears its size limit. It only tells and closes.
''' </summary>
Public Class frmAvisoInfoSqlServer
    Inherits frmAviso

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As Redimensionar, ByVal _idioma As String)
        MyBase.New(conexion, disco, proc, _tam, _idioma, "Con SQL Server la base de datos no tiene este límite de espacio." & vbCrLf & "Consulte a su distribuidor.")
    End Sub
End Class
