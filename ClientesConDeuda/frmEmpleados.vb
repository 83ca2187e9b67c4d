Imports Utilidades

''' <summary>
''' The employee picker of the debts window, at the position and size the window gives: a button for
''' each employee not on leave (table empleados). Choosing one closes it with OK and leaves the
''' employee in Valor; Cancelar closes it with Cancel and Valor stays Nothing. The till's own picker
''' (006's frmEmpleados) cannot serve here: the till opens this part, so this part cannot refer to it.
''' </summary>
Public Class frmEmpleados
    Inherits Form

    Public Valor As _Empleado
    Friend WithEvents panelEmpleados As New FlowLayoutPanel With {.Name = "panelEmpleados", .Dock = DockStyle.Fill, .AutoScroll = True}
    Friend WithEvents cmdSalir As New Button With {.Name = "cmdSalir", .Text = "Cancelar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}

    Public Sub New(posicion As Point, tamaño As Size)
        Name = "frmEmpleados"
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        Controls.AddRange({panelEmpleados, cmdSalir})
        CancelButton = cmdSalir
        Using r = A.conBaseDatos.ConsultaBD("SELECT codigo, nombre, apellidos FROM empleados WHERE codigo IS NOT NULL AND (baja IS NULL OR baja = False) ORDER BY nombre")
            While r.Read()
                Dim boton As New Button With {.Name = "cmdEmpleado" & r("codigo").ToString(), .Text = (r("nombre").ToString() & " " & r("apellidos").ToString()).Trim(),
                    .Size = New Size(140, 60), .Tag = New _Empleado With {.codEmpleado = CLng(r("codigo"))}}
                AddHandler boton.Click, AddressOf Elegir
                panelEmpleados.Controls.Add(boton)
            End While
        End Using
        Call New Colorear(A.conexion, A.cDisco, A.cProcesador, GetType(frmEmpleados).Assembly.GetName.Name & "." & GetType(frmEmpleados).ToString).ColorearFormulario(Me)
    End Sub

    Private Sub Elegir(sender As Object, e As EventArgs)
        Valor = CType(CType(sender, Button).Tag, _Empleado)
        DialogResult = DialogResult.OK
    End Sub
End Class

''' <summary>An employee as the debts window uses one: the employee's code.</summary>
Public Class _Empleado
    Public codEmpleado As Long
End Class
