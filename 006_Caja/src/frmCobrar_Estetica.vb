Imports Utilidades
Imports App.SalesGlobals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private _customerCode As Long
    Private _customerLabel As String
    Private _incomeInCashOrDeposit As Boolean
    Private _currentSale As CommissionEntry
    Private _saleDate As Date
    Private _colorizer As Colorear
    Private _clientSearchCriteria As EmployeeEntry
    Private _components As System.ComponentModel.IContainer

    Private _focusedTextBox As System.Windows.Forms.TextBox
    Private _customerName As String
    Private _subtotal As Double
    Private _discountAmount As Double
    Private _taxAmount As Double

End Class
