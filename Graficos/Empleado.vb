''' <summary>
''' The employee whose sales a chart shows (its name and surnames head the title). The selection
''' windows that picked one are empty in this source; the start builds it from the employees table.
''' </summary>
Public Class Empleado
    Public Property nombre As String = ""
    Public Property apellidos As String = ""
End Class
