Imports System.Data.OleDb
Imports App

' The dialogs of the payment and the till options. Each opens at the place and size its caller
' gives and closes with Aceptar or Cancelar; what they read and write is below.

''' <summary>
''' The rest of the sale left as the customer's debt: the customer and the amount show, and
''' Aceptar answers Abort, which the payment window takes as "close the sale with the debt".
''' </summary>
Public Class frmInfoDeuda
    Inherits frmDialogoCaja

    Friend ReadOnly lblCliente As New Label With {.Name = "lblCliente", .Location = New Point(12, 12), .AutoSize = True}
    Friend ReadOnly lblImporte As New Label With {.Name = "lblImporte", .Location = New Point(12, 44), .AutoSize = True, .Font = New Font("Arial", 16)}

    Public Sub New(ubicacion As Point, tamaño As Size, codCliente As Long, nombreCliente As String, total As Double)
        MyBase.New(ubicacion, tamaño)
        lblCliente.Text = nombreCliente
        lblImporte.Text = FormatNumber(total, SalesGlobals.TaxPercent)
        cmdAceptar.DialogResult = DialogResult.Abort
        Controls.AddRange({lblCliente, lblImporte})
    End Sub
End Class

''' <summary>
''' A gift card to pay with: its number is typed, and Aceptar takes it when it has a balance and has
''' not expired (numTarjetaRegal, and its balance in importeTotalVale).
''' </summary>
Public Class frmSelTarjetaRegalo
    Inherits frmDialogoCaja

    Public numTarjetaRegal As Long
    Public importeTotalVale As Double
    Friend ReadOnly txtTarjeta As TextBox
    Friend ReadOnly lblNoValida As New Label With {.Name = "lblNoValida", .Text = "Tarjeta no válida", .Location = New Point(12, 48), .AutoSize = True, .Visible = False}

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
        txtTarjeta = CajaImporte("txtTarjeta")
        Controls.Add(lblNoValida)
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim numero As Long
        If Long.TryParse(txtTarjeta.Text, numero) Then
            Using cmd As New OleDbCommand("SELECT saldo, hasta FROM TarjetasRegalo WHERE NumFactura = ? AND saldo > 0", SalesGlobals.DbConnection)
                cmd.Parameters.Add(New OleDbParameter("", numero))
                Using lector = cmd.ExecuteReader()
                    If lector.Read() AndAlso (IsDBNull(lector("hasta")) OrElse CDate(lector("hasta")) = Nothing OrElse CDate(lector("hasta")) >= Date.Today) Then
                        numTarjetaRegal = numero
                        importeTotalVale = CDbl(lector("saldo"))
                        Return
                    End If
                End Using
            End Using
        End If
        lblNoValida.Visible = True
        DialogResult = DialogResult.None
    End Sub
End Class

''' <summary>
''' Who gets the ticket by e-mail: a customer is searched (Buscar.Clientes) and their address shows
''' and may be changed; the shop's name and sending address come from p_externos_tienda.
''' </summary>
Public Class frmBuscarEmail
    Inherits frmDialogoCaja

    Public CodCliente As Long
    Public Destinatario As String = ""
    Public RemitenteCorreo As String = ""
    Public NombreEmp As String = ""
    Friend WithEvents cmdBuscar As New Button With {.Name = "cmdBuscar", .Text = "Buscar", .Location = New Point(12, 12), .Size = New Size(100, 30)}
    Friend ReadOnly lblCliente As New Label With {.Name = "lblCliente", .Location = New Point(124, 18), .AutoSize = True}
    Friend ReadOnly txtDestinatario As New TextBox With {.Name = "txtDestinatario", .Location = New Point(12, 52), .Width = 300}

    Public Sub New(ubicacion As Point, tamaño As Size, empleado As Object)
        MyBase.New(ubicacion, tamaño)
        Controls.AddRange({cmdBuscar, lblCliente, txtDestinatario})
        Dim tienda = SalesGlobals.Database.ConsultaBD_DataTable("SELECT nom_empresa_emisor, email_envio_cuentas FROM p_externos_tienda")
        If tienda.Rows.Count > 0 Then
            NombreEmp = tienda.Rows(0)("nom_empresa_emisor").ToString()
            RemitenteCorreo = tienda.Rows(0)("email_envio_cuentas").ToString()
        End If
    End Sub

    Private Sub BuscarCliente(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        Dim elegido As String = New Buscar.Clientes().Buscar(SalesGlobals.DbConnection)
        If elegido = Buscar.Clientes.CANCELADO Then Return
        CodCliente = CLng(Split(elegido, ":")(0))
        lblCliente.Text = Split(elegido, ":")(1)
        Using cmd As New OleDbCommand("SELECT Email FROM Clientes WHERE Codigo = ?", SalesGlobals.DbConnection)
            cmd.Parameters.Add(New OleDbParameter("", CodCliente))
            txtDestinatario.Text = If(cmd.ExecuteScalar(), "").ToString()
        End Using
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Destinatario = txtDestinatario.Text
        If CodCliente <= 0 Then DialogResult = DialogResult.None
    End Sub
End Class

''' <summary>
''' The notes printed at the end of the vouchers (vales True) or of the gift cards: they show and
''' Aceptar keeps the text as written (ObservacionesFinales).
''' </summary>
Public Class frmObsFinalesVales_TarjetasRegalo
    Inherits frmDialogoCaja

    Private ReadOnly _vales As Boolean
    Friend ReadOnly txtObservaciones As New TextBox With {.Name = "txtObservaciones", .Location = New Point(12, 12), .Multiline = True, .MaxLength = 500}

    Public Sub New(vales As Boolean, ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
        _vales = vales
        txtObservaciones.Size = New Size(ClientSize.Width - 24, Math.Max(cmdAceptar.Top - 24, 40))
        Controls.Add(txtObservaciones)
        Using cmd As New OleDbCommand("SELECT Texto FROM ObservacionesFinales WHERE Vales = ?", SalesGlobals.DbConnection)
            cmd.Parameters.Add(New OleDbParameter("", vales))
            txtObservaciones.Text = If(cmd.ExecuteScalar(), "").ToString()
        End Using
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        For Each orden As String In {"DELETE FROM ObservacionesFinales WHERE Vales = ?", "INSERT INTO ObservacionesFinales (Vales, Texto) VALUES (?, ?)"}
            Using cmd As New OleDbCommand(orden, SalesGlobals.DbConnection)
                cmd.Parameters.Add(New OleDbParameter("", _vales))
                If orden.StartsWith("INSERT") Then cmd.Parameters.Add(New OleDbParameter("", txtObservaciones.Text))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class

''' <summary>
''' A dialog behind the till's password: the password typed (frmPedirClave) names the employee
''' (empleados.clave) on whose behalf it writes, for this shop (SalesGlobals.LastDocumentCode); a
''' password that names none lets nothing be written.
''' </summary>
Public Class frmDialogoClave
    Inherits frmDialogoCaja

    Protected ReadOnly CodEmpleado As Long = -1
    Friend ReadOnly txtImporte As TextBox
    Friend ReadOnly lblEmpleado As New Label With {.Name = "lblEmpleado", .Text = "Clave incorrecta", .Location = New Point(230, 16), .AutoSize = True}

    Public Sub New(ubicacion As Point, tamaño As Size, clave As Object)
        MyBase.New(ubicacion, tamaño)
        txtImporte = CajaImporte("txtImporte")
        Controls.Add(lblEmpleado)
        Using cmd As New OleDbCommand("SELECT codigo, nombre, apellido1 FROM empleados WHERE clave = ?", SalesGlobals.DbConnection)
            cmd.Parameters.Add(New OleDbParameter("", CStr(clave)))
            Using lector = cmd.ExecuteReader()
                If lector.Read() Then
                    CodEmpleado = CLng(lector("codigo"))
                    lblEmpleado.Text = Trim(lector("nombre").ToString() & " " & lector("apellido1").ToString())
                End If
            End Using
        End Using
        cmdAceptar.Enabled = CodEmpleado >= 0
    End Sub

    ''' <summary>
    ''' Writes sql with the values given, then now, the employee and the shop. The till's options
    ''' open these windows with Show, so their Aceptar closes them too.
    ''' </summary>
    Protected Sub Grabar(sql As String, ParamArray valores() As Object)
        Using cmd As New OleDbCommand(sql, SalesGlobals.DbConnection)
            For Each v In valores.Concat({Date.Now, CodEmpleado, SalesGlobals.LastDocumentCode})
                cmd.Parameters.Add(New OleDbParameter("", v))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

''' <summary>An expense paid from the till: its reason and amount (gastos).</summary>
Public Class frmGastos
    Inherits frmDialogoClave

    Friend ReadOnly txtMotivo As New TextBox With {.Name = "txtMotivo", .Location = New Point(12, 52), .Width = 300, .MaxLength = 255}

    Public Sub New(ubicacion As Point, tamaño As Size, clave As Object)
        MyBase.New(ubicacion, tamaño, clave)
        Controls.Add(txtMotivo)
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Grabar("INSERT INTO gastos (motivo, importe, fecha, empleado, tienda) VALUES (?, ?, ?, ?, ?)", txtMotivo.Text, Importe(txtImporte))
        Close()
    End Sub
End Class

''' <summary>The cash the till opens the day with (caja_inicial).</summary>
Public Class frmCajaInicial
    Inherits frmDialogoClave

    Public Sub New(ubicacion As Point, tamaño As Size, clave As Object)
        MyBase.New(ubicacion, tamaño, clave)
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Grabar("INSERT INTO caja_inicial (importe, fecha, empleado, tienda) VALUES (?, ?, ?, ?)", Importe(txtImporte))
        Close()
    End Sub
End Class

''' <summary>A budget to open in the till: the budgets not yet invoiced are listed; Valor is the one chosen.</summary>
Public Class frmPresupuestos
    Inherits frmDialogoCaja

    Public Valor As Long
    Friend ReadOnly gridPresupuestos As New DataGridView With {.Name = "gridPresupuestos", .Location = New Point(12, 12), .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
        gridPresupuestos.Size = New Size(ClientSize.Width - 24, Math.Max(cmdAceptar.Top - 24, 60))
        Controls.Add(gridPresupuestos)
        gridPresupuestos.DataSource = SalesGlobals.Database.ConsultaBD_DataTable("SELECT numero, nomCliente, importe FROM Presupuesto WHERE SEriefac = '' ORDER BY numero")
    End Sub

    Private Sub Aceptar(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If gridPresupuestos.CurrentRow Is Nothing Then DialogResult = DialogResult.None : Return
        Valor = CLng(gridPresupuestos.CurrentRow.Cells("numero").Value)
    End Sub
End Class

''' <summary>The warning before a step that cannot be undone (deleting a closed sale): Aceptar goes on.</summary>
Public Class frmProcesoIrreversible
    Inherits frmDialogoCaja

    Public Sub New(ubicacion As Point, tamaño As Size)
        MyBase.New(ubicacion, tamaño)
        Controls.Add(New Label With {.Name = "lblAviso", .Text = "Este proceso es irreversible.", .Location = New Point(12, 12), .AutoSize = True})
    End Sub
End Class
