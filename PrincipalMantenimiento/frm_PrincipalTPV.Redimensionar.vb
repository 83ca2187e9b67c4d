' Keeps the main point-of-sale window's layout scaled to its size, reads one computer record, and
' opens the customer and employee forms. When a drag begins, the handlers save the window size.
' When the drag ends, or the window is maximized, they put that saved size back and call
' _resizer.CambiarTamaño with both the saved size and the new size. They then save the resulting
' size as the starting point for the next resize.
Imports Utilidades.ComboBoxItem
Imports System.Data.OleDb
Imports System.IO.Ports
Imports Utilidades.TiposDatosReport

Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Private Sub SaveWindowSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' The saved size is what ScaleToSavedSize later passes to CambiarTamaño as the starting
        ' dimensions.
        Me._formWidth = Me.Width
        Me._formHeight = Me.Height
    End Sub

    Private Sub ScaleToSavedSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim An As Double
        Dim Al As Double
        An = Me.Width
        Al = Me.Height
        ' An and Al keep the dragged size, and the form is set back to the saved size before
        ' CambiarTamaño receives both pairs.
        Me.Width = Me._formWidth
        Me.Height = Me._formHeight
        Me._resizer.CambiarTamaño(Me, Me._formWidth, Me._formHeight, An, Al, My.Settings.NuevoTamanioConBarraEstado)
        ' Saving again after the call makes the next resize start from the current size rather
        ' than the one before this drag.
        Me._formWidth = Me.Width
        Me._formHeight = Me.Height

    End Sub

    Private Sub ScaleWhenMaximized(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only the Maximized state triggers rescaling here, so ordinary Resize events leave the
        ' layout to the ResizeEnd handler.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim An As Double
            Dim Al As Double
            An = Me.Width
            Al = Me.Height
            Me.Width = Me._formWidth
            Me.Height = Me._formHeight
            Me._resizer.CambiarTamaño(Me, Me._formWidth, Me._formHeight, An, Al, My.Settings.NuevoTamanioConBarraEstado)
            Me._formWidth = Me.Width
            Me._formHeight = Me.Height
        End If
    End Sub

#Region "***************       DEVUELVE DISCO DURO & PROCESADOR DEL USUARIO ACTUAL         *****************"
    ''' <summary>
    ''' Devuelve el disco y el procesador registrados en la tabla Ordenador.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        ' Both outputs stay empty when the Ordenador table has no rows.
        disco = ""
        procesador = ""

        Dim strConex As String
        Dim conex As OleDbConnection
        Dim conect As Utilidades.ConexionBD
        Dim dr As OleDbDataReader

        strConex = Utilidades.ConexionBD.ObtenerConexionUtilidades(Application.StartupPath & "\TPV.mdb")
        conex = New OleDbConnection(strConex)
        conex.Open()
        ' If Open fails, the exception propagates before the Try, so Finally only guards the
        ' query.
        Try
            conect = New Utilidades.ConexionBD(conex)

            dr = conect.ConsultaBD("SELECT * from Ordenador")
            ' Only the first row is used, with Num_serie going to disco and id to procesador.
            If (dr.Read) Then
                disco = dr("Num_serie")
                procesador = dr("id")
            End If
        Finally
            conex.Close()
        End Try
    End Sub
#End Region

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub OpenClientes(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClientes.Click
        Dim frm As Clientes.frm_Principal
        ' The new form gets this window's connection, disk, processor, resizer and language, and
        ' Show opens it without blocking this window.
        frm = Clientes.frm_Principal.Instance(Me._dbConnection, Me._userName, Me._password, Me._resizer, Me._idioma)
        frm.Show()
    End Sub

    Private Sub OpenEmpleados(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEmpleados.Click
        Dim frm As Empleados.frm_Principal
        ' It passes the same connection, credentials, resizer and language as the customer form.
        frm = Empleados.frm_Principal.Instance(Me._dbConnection, Me._userName, Me._password, Me._resizer, Me._idioma)
        frm.Show()
    End Sub

End Class
