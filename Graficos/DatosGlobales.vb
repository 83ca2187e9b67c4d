Imports System.Data.OleDb

''' <summary>
''' The values that the rest of the charts program (its main window is empty in this source) kept
''' for every window: the connection to the sales data (conGlobal) and to the temporary tables that
''' the charts read (contmp), the colour scheme, the scaling, the language, whether it runs on a
''' touch panel, the decimals shown in amounts, and the names of employees and months. The start
''' sets them before it opens a chart.
''' </summary>
Public Module DatosGlobales
    Public panelTactil As Boolean
    Public conGlobal As OleDbConnection
    Public contmp As OleDbConnection
    Public MiConfiguracion As Utilidades.Colorear
    Public MiReDimension As Utilidades.Redimensionar
    Public IdiomaTraduccion As String = ""
    ''' <summary>Amounts are money: two decimals.</summary>
    Public DecimalesMostrar As Integer = 2

    ''' <summary>The name and surnames of the employee whose code is codigo; "" when there is none.</summary>
    Public Function NombreEmpleado(codigo As String) As String
        Using cmd As New OleDbCommand("SELECT nombre, apellidos FROM empleados WHERE codigo = ?", conGlobal)
            cmd.Parameters.Add(New OleDbParameter("", Val(codigo)))
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return ""
                Return Trim(dr("nombre") & " " & dr("apellidos"))
            End Using
        End Using
    End Function

    ''' <summary>The name of the month mes (1 to 12) in the current language.</summary>
    Public Function NombreMeses(mes As Integer) As String
        Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(mes)
    End Function
End Module
