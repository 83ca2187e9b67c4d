''' <summary>
''' A report viewer shows the Informes table. The constructor scales the form to the dimensions held
''' in the shared resize settings, keeps the resulting size, and copies the text colour into the
''' shared secondary colour. On load, the table is filled and bound under the name "DataSet1", which
''' the local report must expect, and then the report is rendered.
''' </summary>
Public Class frmGrafico
    Dim anchoForm, altoForm As Double

    Public Sub New()

        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()

        InitializeComponent()
        Dim tamaño As Utilidades.Redimensionar = AppShared.AppState.ResizeSettings
        tamaño.ObtenerDimensiones(anchoForm, altoForm)
        AppShared.AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, anchoForm, altoForm, (Buscar.Base.Tactil <> 0))
        anchoForm = Me.Width
        altoForm = Me.Height
        AppShared.AppState.SecondaryColor = AppShared.AppState.ColorSettings.Obtenercolorletra

    End Sub

    Private Sub frmGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InformesTableAdapter.Fill(Me.InformesDataSet.Informes)
        Dim rds As New Microsoft.Reporting.WinForms.ReportDataSource

        rds.Name = "DataSet1"


        rds.Value = Me.InformesDataSet.Informes
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)


        Me.ReportViewer1.RefreshReport()

    End Sub

End Class
