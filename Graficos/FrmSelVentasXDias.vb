' Declares an empty class FrmSelVentasXDias; Option Strict Off allows implicit narrowing
' conversions and late binding.
Option Strict Off
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Avisos
Imports PanelTactil
Imports ConfRegional
Public Class FrmSelVentasXDias
End Class
