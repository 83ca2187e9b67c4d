' Holds the state and control fields for a Windows form. The form's work is carried by a few plain
' values, one reference shared across the whole type, a component container, and a group of
' buttons and grid columns. Every control is declared WithEvents, so a method in any part of this
' partial class can attach to its events with a Handles clause.
Imports System.Data.OleDb
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Dim declares both fields as Double. At class level they are private, and each starts at
    ''' 0 until code assigns it.
    ''' </summary>
    Dim _amountValue, _formHeight As Double
    ''' <summary>
    ''' Being Shared, this slot is one per type rather than one per form. It stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private Shared _defaultInstance As frmMovimientos

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents cmdImprimirValStock As System.Windows.Forms.Button
    ''' <summary>
    ''' Assigning a new column to a WithEvents field moves any Handles bindings from the old column
    ''' to the new one.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaInv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stock_ant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cint_ant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents blanco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stock_Actual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CInterno_Actual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coste_Actual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor_Actual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductoActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomTalla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomColor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConsInterno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CosteActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codInterno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ticket As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stockTextil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorTextil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents costeTextil As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The field is Friend, so other code in the same assembly can reach it.
    ''' </summary>
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button

End Class
