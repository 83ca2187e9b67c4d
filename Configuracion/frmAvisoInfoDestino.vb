Public Class frmAvisoInfoDestino

    Public Sub New(ByVal tabla As String, ByVal registros As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Me.Label1.Text = Me.Label1.Text.Replace("TABLA", tabla)
        Me.Label1.Text = Me.Label1.Text.Replace("REGISTROS", registros)

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        If optEliminar.Checked Then
            ' Yes means delete the originals; Retry means keep them, and the import numbers on after them.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        ElseIf optConservar.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.Retry
        Else
            ' DialogResult stays None here, so the modal dialog stays open until an option is
            ' picked.
            MsgBox("Seleccione que quiere hacer con los datos originales.", MsgBoxStyle.Exclamation, "")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Ignore returns the view choice.
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
    End Sub

End Class
