' Lets the user pick the client for an invoice, either by searching existing clients or by
' registering a new one. The constructor colours, resizes, positions and translates the form. Both
' paths call consultaCliente, which loads the client row, fills _selectedClient and resultado, and
' assigns the client to the invoice header when the default rate equals the cobrando value. The
' form then closes with OK. Cancel closes with Cancel and leaves both fields unset.
Imports System.Data.OleDb
Imports App

Public Class frmSelClienteFactura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in the constructor before lanzarPrincipal, which colours the form with it; the
    ''' panel's Paint handler also reads its child colour.
    ''' </summary>
    Private col As Utilidades.Colorear

    Private BD As SalesGlobals.EmployeeEntry

    ''' <summary>
    ''' Filled only by consultaCliente when a row matches, so it stays Nothing, and resultado stays
    ''' 0, after Cancel or when no row is found.
    ''' </summary>
    Friend _selectedClient As SalesGlobals.CommissionEntry
    Public resultado As Long

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object)

        ' Must come before lanzarPrincipal, which calls col.ColorearFormulario.
        col = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)

        ' CType throws if the passed object is not an EmployeeEntry; BD supplies the code and name
        ' used when registering a client.
        BD = CType(_empleado, SalesGlobals.EmployeeEntry)
        ' InitializeComponent runs inside lanzarPrincipal, so translation has to follow it or
        ' there are no controls to translate.
        lanzarPrincipal(tamaño, posicion)
        TraducirFormulario()

    End Sub

    Private Sub TraducirFormulario()

        ' Branch 1034 keeps the designer texts; other branches replace the shared
        ' SalesGlobals.Languages with a new Idiomas on every call.
        If SalesGlobals.BranchCode <> "1034" Then
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If

    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()

        col.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size before placing it at the
        ' given point.
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Private Sub frSelCliente_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frSelCliente.Paint
        Dim top As Integer = 0
        Dim left As Integer = 0
        Dim width As Integer = CInt(sender.Width)
        Dim height As Integer = CInt(sender.Height)
        Dim colori As Color = Color.White
        Dim colorf As Color = col.ObtenercolorHijo
        ' The vertical gradient runs from white at the top edge to the colour's child shade at the
        ' bottom.
        Dim myBrush As New Drawing2D.LinearGradientBrush(New Point(left, top), New Point(left, top + height), colori, colorf)
        e.Graphics.FillRectangle(myBrush, left, top, width, height)
        myBrush.Dispose()
        top = top + (height + 10)
    End Sub

    Private Sub Label11_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label11.Paint, Label17.Paint
        ' Applied on every paint so these labels let the gradient behind them show.
        sender.BackColor = Color.Transparent
        sender.ForeColor = Color.Black
    End Sub

    Private Sub cmdCancelarSelCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelarSelCliente.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Buscar.Clientes.CANCELADO means the search was cancelled. Otherwise the first field of the result is the client's
    ''' prikod.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim respuesta As String
        Dim BuscarClientes As New Buscar.Clientes()
        respuesta = BuscarClientes.Buscar(SalesGlobals.DbConnection)
        ' PRIKOD
        If respuesta <> Buscar.Clientes.CANCELADO Then
            Dim clientes As String()
            ' Fields are separated by Conexion.c_separador_campo and the first is the prikod; CLng
            ' throws if it is not numeric.
            clientes = Split(respuesta, Conexion.c_separador_campo, , CompareMethod.Text)
            Dim nombres() As String
            nombres = Split(respuesta, Conexion.c_separador_campo, , CompareMethod.Text)
            consultaCliente(CLng(clientes(0)))
            ' OK is set even if consultaCliente found no row, so callers still see resultado as 0.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub consultaCliente(ByVal prikod As Long)
        'defino el objeto lector
        Dim lector As OleDbDataReader

        'Ejecuto la consulta
        lector = SalesGlobals.Database.ConsultaBD("select * from clientes where prikod=" & prikod)

        ' Only the first matching row is read.
        If lector.Read() Then
            'Instancio un cliente
            Dim _cliente As New SalesGlobals.CommissionEntry(SalesGlobals.DbConnection, SalesGlobals.Database, CLng(lector("prikod")), CStr(lector("nOMAPEL1")), CStr(lector("nOMAPEL2")), CStr(lector("codigo_provincia")), CBool(lector("HOjaAbierta")), CDbl(IIf(IsDBNull(lector("importe_total")), 0, lector("importe_total"))), CType(IIf(IsDBNull(lector("numero_visita")), 0, lector("numero_visita")), Double))

            If SalesGlobals.DefaultRate = SalesGlobals.DefaultEmployee.cobrando Then
                SalesGlobals.Sale.AsignarClienteCabeceraFactura(SalesGlobals.Database, SalesGlobals.DefaultRate, _cliente.RecordId)
            End If

            _selectedClient = _cliente

            resultado = CLng(lector("prikod"))
        End If
        lector.Close()


    End Sub

    Private Sub cmdAltaCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAltaCliente.Click
        ' Creo un nuevo objeto de comprobación de límite de items
        Dim comLimitItems As New Utilidades.Utilidades1(SalesGlobals.Database, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.UserRole, System.Windows.Forms.Application.StartupPath)

        ' False means the limit for "20" is not reached, so registration is allowed; otherwise a
        ' limit notice is shown.
        If comLimitItems.ComprobarLimiteItems("20") = False Then
            Dim form As Clientes.frmAltaClientesCaja
            Dim pos As Point = Me.Location
            Dim tam As Size = Me.Size
            form = New Clientes.frmAltaClientesCaja(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, tam, SalesGlobals.BranchCode, CLng(BD.Code), BD.Name & "." & BD.Surname, pos)
            Dim result As System.Windows.Forms.DialogResult = form.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                ' The new client's prikod comes back in form.Valor and is loaded like a searched
                ' client.
                consultaCliente(form.Valor)
                form.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                form.Dispose()
            End If
        Else
            Dim form2 As Avisos.frmAvisoLimite
            form2 = New Avisos.frmAvisoLimite(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, SalesGlobals.Resizer, SalesGlobals.BranchCode, "20")
            form2.ShowDialog()
            form2.Dispose()
        End If
    End Sub

End Class
