Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The change of a payment's amount, at the position and size the debts window gives: it shows the
''' payment's date and amount (its row in the payments list) and takes the new amount. Aceptar
''' writes it to the payment (table pagos, by its number num_pago) and closes with OK; an amount that
''' is not a number above 0 writes nothing. Cancelar closes with Cancel.
''' </summary>
Public Class frmModificarDetallePago
    Inherits Form

    Private ReadOnly _numPago As Long
    Friend WithEvents lblFecha As New Label With {.Name = "lblFecha", .Location = New Point(12, 12), .Size = New Size(336, 24)}
    Friend WithEvents txtImporte As New TextBox With {.Name = "txtImporte", .Location = New Point(12, 44), .Size = New Size(336, 24)}
    Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 80), .Size = New Size(160, 40)}
    Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(188, 80), .Size = New Size(160, 40), .DialogResult = DialogResult.Cancel}

    Public Sub New(posicion As Point, tamaño As Size, fila As DataGridViewRow)
        _numPago = CLng(fila.Cells("num_pago").Value)
        Name = "frmModificarDetallePago"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        Controls.AddRange({lblFecha, txtImporte, cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
        lblFecha.Text = fila.Cells(CONST_GRID_PAGOS_COLUMN_FECHAOCUlTA).FormattedValue.ToString()
        txtImporte.Text = fila.Cells(CONST_GRID_PAGOS_COLUMN_IMPORTE).Value.ToString()
        Call New Colorear(A.conexion, A.cDisco, A.cProcesador, GetType(frmModificarDetallePago).Assembly.GetName.Name & "." & GetType(frmModificarDetallePago).ToString).ColorearFormulario(Me)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Not IsNumeric(txtImporte.Text) OrElse CDbl(txtImporte.Text) <= 0 Then Return
        Dim cmd As New OleDbCommand("UPDATE pagos SET totalPago = ? WHERE num_pago = ?", A.conexion)
        cmd.Parameters.Add(New OleDbParameter("", CDbl(txtImporte.Text)))
        cmd.Parameters.Add(New OleDbParameter("", _numPago))
        cmd.ExecuteNonQuery()
        DialogResult = DialogResult.OK
    End Sub

End Class
