''' <summary>
''' Shows the Informes table in a local report once the form loads.
''' </summary>
Public Class frmGrafico
    Private col As Utilidades.Colorear
    Private base As Double
    Private total As Double

    Public Sub New()

        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()
        ' llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    Private Sub frmGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InformesTableAdapter.Fill(Me.InformesDataSet.Informes)

        Dim fuente As New Microsoft.Reporting.WinForms.ReportDataSource
        ' Must match the dataset name in the report definition, or the report gets no data.
        fuente.Name = "DataSet1"
        fuente.Value = InformesDataSet.Informes
        Me.ReportViewer1.LocalReport.DataSources.Add(fuente)

        ' Renders only after the source is added, so the report uses the filled table.
        Me.ReportViewer1.RefreshReport()

    End Sub

End Class
