Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frmReimpresion

    ''' <summary>Opens the chooser on the program's database with the ticket documents listed.</summary>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        InitializeComponent()
        _dbConnection = New ConexionBD(conexion)
        _colorer = New Colorear(conexion, disco, proc, Name)
        _colorer.ColorearFormulario(Me)
        LoadSales()
    End Sub

    Private Sub cmdConsumoBonos_Click(sender As Object, e As EventArgs) Handles cmdConsumoBonos.Click
        CargarConsumoBonos()
    End Sub
End Class
