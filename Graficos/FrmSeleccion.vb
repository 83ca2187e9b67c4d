' Declares an empty class FrmSeleccion and imports Avisos and System.Data.OleDb so their names can
' be used without qualification.
Imports Avisos
Imports System.Data.OleDb
Public Class FrmSeleccion
End Class
