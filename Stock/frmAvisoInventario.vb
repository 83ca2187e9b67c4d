' A warning dialog that takes its colours and size from shared application settings when built,
' translates its controls unless AppState.CurrentStep is "Castellano", and closes with Cancel or
' OK. Its accept button first steps back from the second warning panel, and a timer makes the
' attention label blink.
Imports AppShared

Public Class frmAvisoInventario
    Private pImagenAtencion As Double
    Private pImagenAtencion2 As Double
    Sub New()
        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
        AppState.ColorSettings = New Utilidades.Colorear(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        AppState.ColorSettings.ColorearFormulario(Me)
        AppState.ResizeSettings.ObtenerDimensiones(pImagenAtencion, pImagenAtencion2)
        AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, pImagenAtencion, pImagenAtencion2, True)
        ' Keeps the form's size after the resize step.
        pImagenAtencion = Me.Width
        pImagenAtencion2 = Me.Height
        traducir()
    End Sub

    Private Sub traducir()
        If AppState.CurrentStep <> "Castellano" Then
            AppState.CurrentLanguage = New Utilidades.Idiomas()
            AppState.CurrentLanguage.TraducirFormulario(AppState.MainConnection, Me)
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub



    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' If the second panel is showing, the accept button returns to the first panel and stops
        ' the blinking without closing the dialog.
        If frAviso2.Visible = True Then
            frAviso1.Visible = 1
            frAviso2.Visible = 0
            tmrAtencion.Enabled = 0
            Exit Sub
        End If
        tmrAtencion.Enabled = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmAvisoInventario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Puts both panels in the same place so that switching Visible swaps them.
        frAviso2.Location = frAviso1.Location
        lblAtencion.ForeColor = Color.Red
        Call AppState.UpdatePanelVisibility(Frame4)
    End Sub

    Private Sub tmrAtencion_Tick(sender As System.Object, e As System.EventArgs) Handles tmrAtencion.Tick
        ' The label starts red on Load, so each tick switches it between red and the configured
        ' text colour.
        If lblAtencion.ForeColor = Color.Red Then
            lblAtencion.ForeColor = AppState.ColorSettings.Obtenercolorletra
        Else
            lblAtencion.ForeColor = Color.Red
        End If
    End Sub
End Class
