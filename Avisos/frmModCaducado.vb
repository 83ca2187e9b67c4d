Imports Utilidades
Imports System.Data.OleDb

''' <summary>
''' The notice that the licence of the module has expired (or that there is none). The parts show
''' it modally when Utilidades1's check fails and then close; it only tells and closes.
''' </summary>
Public Class frmModCaducado
    Inherits frmAviso

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As Redimensionar, ByVal _idioma As String)
        MyBase.New(conexion, disco, proc, _tam, _idioma, "El periodo de uso de este módulo ha caducado." & vbCrLf & "Para seguir usándolo, renueve su licencia.")
    End Sub
End Class
