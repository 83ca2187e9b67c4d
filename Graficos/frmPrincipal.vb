' Declares an empty class frmPrincipal and imports System.Data.OleDb and Avisos so their names can
' be used without qualification.
Imports System.Data.OleDb
Imports Avisos
Public Class frmPrincipal
End Class
