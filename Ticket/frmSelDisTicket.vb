Imports System.Data.OleDb
Imports Utilidades

''' <summary>Chooses how the ticket is designed: the on/off design window or the line-by-line layout designer.</summary>
Public Class frmSelDisTicket
    Inherits Form

    Private Shared _instancia As frmSelDisTicket
    Private ReadOnly _conexion As OleDbConnection
    Private ReadOnly _disco, _proc, _idioma As String
    Private ReadOnly _tamaño As Redimensionar
    Friend WithEvents cmdOnOff As New Button With {.Name = "cmdOnOff", .Text = "Diseño por opciones", .Location = New Point(12, 12), .Size = New Size(200, 48)}
    Friend WithEvents cmdLineas As New Button With {.Name = "cmdLineas", .Text = "Diseño por líneas", .Location = New Point(224, 12), .Size = New Size(200, 48)}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(304, 72), .Size = New Size(120, 36)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        _conexion = conexion
        _disco = disco
        _proc = proc
        _tamaño = tamaño
        _idioma = idioma
        Name = "frmSelDisTicket"
        ClientSize = New Size(436, 120)
        Controls.AddRange({cmdOnOff, cmdLineas, cmd_Salir})
        Call New Colorear(conexion, disco, proc, Name).ColorearFormulario(Me)
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frmSelDisTicket
        Get
            If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frmSelDisTicket(conexion, disco, proc, tamaño, idioma)
            Return _instancia
        End Get
    End Property

    Private Sub cmdOnOff_Click(sender As Object, e As EventArgs) Handles cmdOnOff.Click
        Call New frm_DisTicketOnOff().Show()
    End Sub

    Private Sub cmdLineas_Click(sender As Object, e As EventArgs) Handles cmdLineas.Click
        frm_DiseñoTicket.Instance(_conexion, _disco, _proc, _tamaño, _idioma).Show()
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub
End Class
