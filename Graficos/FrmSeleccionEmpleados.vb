' Declares an empty class frmSeleccionEmpleados and imports four namespaces so their names can be
' used without qualification.
Imports Avisos
Imports System.Data.OleDb
Imports PanelTactil
Imports ConfRegional
Public Class frmSeleccionEmpleados
End Class
