' Declares an empty class FrmSelComparacion; Option Strict On rejects implicit narrowing
' conversions and late binding.
Option Strict On
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Avisos
Imports PanelTactil
Imports ConfRegional

Imports Microsoft.Reporting.WinForms

Public Class FrmSelComparacion
End Class
