''' <summary>
''' Stand-in for the report viewer control of Microsoft.Reporting.WinForms, which no registry
''' serves: a plain control in the namespace the parts import.
''' </summary>
Public Class ReportViewer
    Inherits UserControl
End Class
