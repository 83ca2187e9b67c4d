' Keeps the form's controls scaled to its size and handles the header buttons. ResizeBegin records
' the size before a drag, and ResizeEnd or a maximise passes the recorded and new sizes to
' MiFuncion.CambiarTamaño, then records the result as the next baseline. The header buttons show a
' hint label while hovered, and their clicks lower the resolution or cycle the colours. A separate
' method reads disk and processor numbers from the permissions table.
Imports System.Data.OleDb
Imports Utilidades.ConstantesVB
Imports Utilidades
Imports EnvioMensajes

Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

#Region "Redimensionado y cabecera"

    ''' <summary>
    ''' Size before the current resize, the baseline the new size is scaled from; rewritten after
    ''' each scaling.
    ''' </summary>
    Dim anchoForm As Double
    Dim altoForm As Double

    Dim col As Colorear

    ''' <summary>
    ''' Both outputs are cleared first, so they stay empty when no Permisos row has Nombre_BD equal
    ''' to BD_ZTL; otherwise they take NumeroDisco and NumeroProcesador from the first matching row.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim miConexion As OleDbConnection
        Dim sCon As String = PROVIDER & Application.StartupPath & BD_MULTILENGUA

        miConexion = New OleDbConnection(sCon)
        miConexion.Open()

        Dim micon As New ConexionBD(miConexion)
        Dim miReader As OleDbDataReader

        miReader = micon.ConsultaBD("Select * from Permisos WHERE Nombre_BD = 'BD_ZTL' ")
        If miReader.Read() Then
            disco = miReader("NumeroDisco")
            procesador = miReader("NumeroProcesador")
        End If

        miConexion.Close()

    End Sub


    Private Sub frmClientesConDeuda_ResizeBegin(sender As Object, e As System.EventArgs) Handles Me.ResizeBegin
        anchoForm = Me.Width
        altoForm = Me.Height
    End Sub

    ''' <summary>
    ''' Example: dragged from 800x600 to 1000x750, the form is set back to 800x600 and CambiarTamaño
    ''' receives 800, 600, 1000, 750; the last argument is False only when the default language is
    ''' FRANCES.
    ''' </summary>
    Private Sub frmClientesConDeuda_ResizeEnd(sender As Object, e As System.EventArgs) Handles Me.ResizeEnd
        Dim anchoNuevo As Double
        Dim altoNuevo As Double

        anchoNuevo = Me.Width
        altoNuevo = Me.Height

        Me.Width = anchoForm
        Me.Height = altoForm
        MiFuncion.CambiarTamaño(Me, anchoForm, altoForm, anchoNuevo, altoNuevo, Idioma_Por_Defecto <> "FRANCES")

        ' Reads back the size actually reached, so the next resize scales from it.
        anchoForm = Me.Width
        altoForm = Me.Height

    End Sub

    ''' <summary>
    ''' Maximising does not go through ResizeBegin/ResizeEnd, so it is scaled here from the last
    ''' recorded size; other size changes are left to ResizeEnd.
    ''' </summary>
    Private Sub frmClientesConDeuda_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = Windows.Forms.FormWindowState.Maximized Then
            Dim anchoNuevo As Double
            Dim altoNuevo As Double

            anchoNuevo = Me.Width
            altoNuevo = Me.Height

            Me.Width = anchoForm
            Me.Height = altoForm
            MiFuncion.CambiarTamaño(Me, anchoForm, altoForm, anchoNuevo, altoNuevo, Idioma_Por_Defecto <> "FRANCES")

            anchoForm = Me.Width
            altoForm = Me.Height

        End If
    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click

        MiFuncion.ReducirResolucion(Me)

    End Sub

    ''' <summary>
    ''' The hint label shows while the pointer moves over the button and hides on MouseLeave; the
    ''' other buttons and the flag follow the same pattern.
    ''' </summary>
    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False

    End Sub

    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click
    End Sub

    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' The index is advanced before colouring, so each click applies the next colour set.
        mColores.AumentarIndicecol()
        mColores.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub
#End Region

End Class
