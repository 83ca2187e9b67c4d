Imports Utilidades
Imports System.Data.OleDb

''' <summary>
''' The notice that the licence allows no more items of a kind (the tag names it: "Clientes",
''' "proveedores"…, or is empty). Shown when Utilidades1.ComprobarLimiteItems refuses; it only
''' tells and closes.
''' </summary>
Public Class frmAvisoLimite
    Inherits frmAviso

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As Redimensionar, ByVal _idioma As String, ByVal tag As String)
        MyBase.New(conexion, disco, proc, _tam, _idioma, "Ha alcanzado el número máximo que permite su licencia." & If(tag.Trim = "", "", vbCrLf & "(" & tag & ")"))
    End Sub
End Class
