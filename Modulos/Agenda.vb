Imports Utilidades

Namespace Agenda

    ''' <summary>
    ''' The appointments module's windows that the till opens: the appointments book (frm_Citas) or
    ''' the general agenda (frm_General), as the agenda mode says. The module is not part of this
    ''' source: each window only opens, coloured as the program's windows are, and closes.
    ''' </summary>
    Public Class frm_Citas
        Inherits Form

        Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(312, 60), .Size = New Size(100, 30)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            Name = Me.GetType.Name
            Text = "Agenda"
            ClientSize = New Size(424, 102)
            Controls.Add(cmd_Salir)
            CancelButton = cmd_Salir
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class

    Public Class frm_General
        Inherits frm_Citas

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class

    ''' <summary>
    ''' The agenda's window that schedules the appointments of a voucher's service for its holders
    ''' (the vouchers' desk opens it with the service and the holders' codes). The module is not part
    ''' of this source: the window only opens, holding them, and closes, as the agenda's others do.
    ''' </summary>
    Public Class frm_ProgramarCitas
        Inherits frm_Citas

        Public ReadOnly Servicio As Object
        Public ReadOnly Clientes As List(Of Long)

        Public Sub New(conexion As OleDbConnection, servicio As Object, clientes As List(Of Long))
            MyBase.New(conexion, "", "", Nothing, "")
            Me.Servicio = servicio
            Me.Clientes = clientes
        End Sub
    End Class
End Namespace
