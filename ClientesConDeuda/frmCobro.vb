Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The payment of a customer's debt, at the position and size the debts window gives: it shows the
''' customer's name and what is pending and takes the amount paid (the pending amount to begin
''' with). Aceptar records the payment (table pagos: the customer, today, the amount and the
''' employee) and closes with OK; an amount that is not a number above 0 records nothing. Cancelar
''' closes with Cancel. The family of debts is taken and not used.
''' </summary>
Public Class frmCobro
    Inherits Form

    Private ReadOnly _codCliente As Long
    Private ReadOnly _codEmpleado As Long
    Friend WithEvents lblCliente As New Label With {.Name = "lblCliente", .Location = New Point(12, 12), .Size = New Size(336, 24)}
    Friend WithEvents lblPendiente As New Label With {.Name = "lblPendiente", .Location = New Point(12, 40), .Size = New Size(336, 24)}
    Friend WithEvents txtImporte As New TextBox With {.Name = "txtImporte", .Location = New Point(12, 72), .Size = New Size(336, 24)}
    Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(12, 108), .Size = New Size(160, 40)}
    Friend WithEvents cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(188, 108), .Size = New Size(160, 40), .DialogResult = DialogResult.Cancel}

    Public Sub New(posicion As Point, tamaño As Size, codCliente As Long, nombreCliente As String, codEmpleado As Long, idFamiliaDeudas As Long, pendiente As Double)
        _codCliente = codCliente
        _codEmpleado = codEmpleado
        Name = "frmCobro"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        Controls.AddRange({lblCliente, lblPendiente, txtImporte, cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
        lblCliente.Text = nombreCliente
        lblPendiente.Text = FormatNumber(pendiente, ClientesConDeuda_PuntosDecimales)
        txtImporte.Text = FormatNumber(pendiente, ClientesConDeuda_PuntosDecimales, TriState.False, TriState.False, TriState.False)
        Call New Colorear(A.conexion, A.cDisco, A.cProcesador, GetType(frmCobro).Assembly.GetName.Name & "." & GetType(frmCobro).ToString).ColorearFormulario(Me)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Not IsNumeric(txtImporte.Text) OrElse CDbl(txtImporte.Text) <= 0 Then Return
        Dim cmd As New OleDbCommand("INSERT INTO pagos (id_cliente, fecha, totalPago, codempleado) VALUES (?, ?, ?, ?)", A.conexion)
        For Each v In New Object() {_codCliente, Date.Today, CDbl(txtImporte.Text), _codEmpleado}
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        cmd.ExecuteNonQuery()
        DialogResult = DialogResult.OK
    End Sub

End Class
