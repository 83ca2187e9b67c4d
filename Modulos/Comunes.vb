Imports Microsoft.Reporting.WinForms

Namespace Comunes

    ''' <summary>
    ''' The window that shows a report: a part sets the embedded layout (and the data) of its
    ''' ReportViewer1 and shows it; the viewer draws the report when the window loads.
    ''' </summary>
    Public Class frmMostrarInforme
        Inherits Form

        Public WithEvents ReportViewer1 As New ReportViewer With {.Name = "ReportViewer1", .Dock = DockStyle.Fill}

        Public Sub New()
            Name = "frmMostrarInforme"
            ClientSize = New Size(800, 600)
            Controls.Add(ReportViewer1)
        End Sub

        Private Sub frmMostrarInforme_Load(sender As Object, e As EventArgs) Handles Me.Load
            ReportViewer1.RefreshReport()
        End Sub
    End Class
End Namespace
