Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The printer notice shown before a receipt is printed, or in its place: it names the printer
''' the tickets go to (table Impresoras, TICKET). Aceptar goes on (OK), Cancelar does not.
''' </summary>
Public Class frmAvisoImpresora
    Inherits Form

    Private Shared _instancia As frmAvisoImpresora
    Friend WithEvents lblImpresora As New Label With {.Name = "lblImpresora", .Location = New Point(12, 16), .Size = New Size(376, 40)}
    Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(132, 68), .Size = New Size(120, 36)}
    Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(268, 68), .Size = New Size(120, 36)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        Name = "frmAvisoImpresora"
        ClientSize = New Size(400, 116)
        Controls.AddRange({lblImpresora, cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
        lblImpresora.Text = "Impresora: " & New AjustesImpresora(conexion, "TICKET").Impresora
        Call New Colorear(conexion, disco, proc, Name).ColorearFormulario(Me)
    End Sub

    ''' <summary>
    ''' 008's form: its connection (a ConexionBD or an OleDbConnection), then its licence, user and
    ''' help values, which the notice does not use.
    ''' </summary>
    Public Sub New(conexion As Object, numRegistro As Object, razonSocial As Object, nombreEquipo As Object, pathFicheros As Object, idioma As Object, gestor As Object, usuario As Object, reducido As Boolean, accion As String, campo As String, ayuda As Object)
        Me.New(If(TypeOf conexion Is ConexionBD, CType(conexion, ConexionBD)._conexion, CType(conexion, OleDbConnection)), "", "", Nothing, CStr(idioma))
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frmAvisoImpresora
        Get
            If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frmAvisoImpresora(conexion, disco, proc, tamaño, idioma)
            Return _instancia
        End Get
    End Property
End Class
