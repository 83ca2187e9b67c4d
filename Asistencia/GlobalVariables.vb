''' <summary>
''' The program's global connection strings (a module of the missing main program that the
''' support window reads): conKey, the program's database, which holds the administracion table;
''' conKeyInfo, the database of the reports. Here both are the program's data file.
''' </summary>
Public Module GlobalVariables
    Public conKey As String = Utilidades.ConexionBD.ObtenerConexionUtilidades(Utilidades.ConexionBD.RutaBaseDatos())
    Public conKeyInfo As String = conKey
End Module
