' Declares the state of a Windows Forms payment form as fields only: customer, sale date,
' employee, focused text box, payment method and the money amounts.
Imports Utilidades
Imports App.SalesGlobals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private _customerCode As Long
    Private _customerLabel As String
    Private _incomeInCashOrDeposit As Boolean
    Private _customer As CommissionEntry
    Private _saleDate As Date
    Private _colorizer As Colorear
    Private _employee As EmployeeEntry
    Private _components As System.ComponentModel.IContainer

    Private _focusedTextBox As System.Windows.Forms.TextBox
    Private _paymentMethod As String
    ''' <summary>
    ''' These amounts are binary floating-point Doubles, so decimal currency values may not be
    ''' stored exactly.
    ''' </summary>
    Private _amountHandedOver As Double
    Private _total As Double
    Private _change As Double

End Class
