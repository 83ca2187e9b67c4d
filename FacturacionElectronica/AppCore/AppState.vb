' Holds process-wide shared state for the program: an OLE DB connection, a database wrapper, two
' text values, a default setting and a resizer.
Imports System.Data.OleDb
Imports Utilidades
Imports FirmaXadesNet
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs

Namespace AppCore
Module AppState
    Public Connection As OleDbConnection
    Public DatabaseConnection As ConexionBD
    Public PrimaryText As String
    Public SecondaryText As String

    ''' <summary>
    ''' Set once, when the module is first touched.
    ''' </summary>
    Public DefaultSetting As String = ValueProvider.GetString(28587)

    Public Resizer As Utilidades.Redimensionar

End Module
End Namespace
