' Stand-in for the report viewer control (Microsoft.Reporting.WinForms), which no registry serves.
' It holds the members that the parts call and shows, instead of the laid-out report (whose .rdlc
' layouts are missing), the report's first data source as a table.
Imports System.Collections.ObjectModel

Namespace Microsoft.Reporting.WinForms

    ''' <summary>The viewer: RefreshReport shows the data of the local report's first data source in a grid.</summary>
    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _informe As New LocalReport()
        Private ReadOnly _tabla As New DataGridView With {.Name = "Datos", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

        Public Sub New()
            Controls.Add(_tabla)
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _informe
            End Get
        End Property

        Public Sub RefreshReport()
            _tabla.DataSource = If(_informe.DataSources.Count > 0, _informe.DataSources(0).Value, Nothing)
        End Sub
    End Class

    ''' <summary>A report processed on this machine: the name of its embedded layout and its data sources.</summary>
    Public Class LocalReport
        Public Property ReportEmbeddedResource As String = ""
        Public ReadOnly Property DataSources As New ReportDataSourceCollection()
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    ''' <summary>A named data source of a report: a DataTable, a BindingSource or a list of objects.</summary>
    Public Class ReportDataSource
        Public Property Name As String = ""
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(nombre As String, valor As Object)
            Name = nombre
            Value = valor
        End Sub
    End Class
End Namespace
