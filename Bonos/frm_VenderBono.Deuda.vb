' Handles the debt side of a voucher sale: it computes the balance still owed, loads a saved sale
' with its debt into the form for editing, and writes the edited sale back. LoadSaleDetails fills
' the controls and stores the debt amount in txtDesc.Tag, while txtDesc.Text shows that debt as a
' percentage. CalculateBalanceDue, the two update methods and FinalizeDebtSale all read
' txtDesc.Tag, so LoadSaleDetails must run before them. ServiceType chooses which tables and
' resource strings the load and the debt update use.
Imports Utilidades
Imports BonoReferences
Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

#Region "Funciones/procedimientos"

    ''' <summary>
    ''' Returns price minus debt minus amount handed over; for example, price 50, debt 10 and 30
    ''' delivered leave 10. The result goes negative when more is delivered than is owed.
    ''' </summary>
    Private Function CalculateBalanceDue() As Double
        Dim importe As Double = 0
        Dim entregado As Double

        ' A "MIXTO" payment adds the cash and card boxes, and an empty box counts as 0. Any other
        ' payment method reads only txtEntrega.
        If lblNomFPago.Tag = "MIXTO" Then
            entregado = If(txtMixtoEfectivo.Text.Length > 0, CDbl(txtMixtoEfectivo.Text), 0) + If(txtMixtoTarjeta.Text.Length > 0, CDbl(txtMixtoTarjeta.Text), 0)
        Else
            If txtEntrega.Text.Length > 0 Then
                entregado = txtEntrega.Text
            Else
                entregado = 0
            End If
        End If

        ' FormatNumber rounds each value to _decimalDigits and returns text, which is converted
        ' back to Double. The subtraction therefore works on rounded figures.
        Dim precio As Double = FormatNumber(CDbl(txtPrecio.Text), _decimalDigits, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        ' The Tag holds the debt amount set by LoadSaleDetails, not the percentage shown in
        ' txtDesc.
        Dim descuento As Double = FormatNumber(CDbl(txtDesc.Tag), _decimalDigits, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        entregado = FormatNumber(entregado, _decimalDigits, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        importe = precio - descuento - entregado
        Return importe
    End Function

#End Region

    ''' <summary>
    ''' Visibilidad de paneles "Deuda" - aspecto
    ''' </summary>
    Private Sub OnAceptarDeudaClick(sender As Object, e As EventArgs) Handles cmdAceptarDeuda.Click
        ' The button frame and Panel1 stay disabled during the employee step. OnCancelarDeudaClick
        ' enables them again.
        Me.fr_botones.Enabled = False
        Me.Panel1.Enabled = False
        Me.frInfoDeuda.Visible = False

        ' A missing or empty payment method falls back to "Efectivo" before the employee step
        ' runs.
        If Me.lblNomFPago.Tag = Nothing Then
            Me.lblNomFPago.Tag = "Efectivo"
        ElseIf Me.lblNomFPago.Tag = "" Or Me.lblNomFPago.Tag.ToString.Length = 0 Then
            Me.lblNomFPago.Tag = "Efectivo"
        End If

        Me.OnShowEmployeesClick(sender, e)
    End Sub

    ''' <summary>
    ''' Visibilidad de paneles "Deuda" - aspecto
    ''' </summary>
    Private Sub OnCancelarDeudaClick(sender As Object, e As EventArgs) Handles cmdCancelarDeuda.Click
        ' Undoes the disabling done by OnAceptarDeudaClick and closes the debt panel.
        Me.fr_botones.Enabled = True
        Me.Panel1.Enabled = True
        Me.frInfoDeuda.Visible = False
    End Sub

    ''' <summary>
    ''' Muestra los datos de la deuda para poderlos modificar.
    ''' </summary>
    ''' <param name="pIdSesionBono">Id de la sesion-bono a mostrar o modificar la deuda</param>
    Private Sub LoadSaleDetails(pIdSesionBono As Long)

        ' Sessions use ClientesBonosSesiones as the join table, and every other service type uses
        ' ConsumosProductos. The same name is spliced into the FROM and WHERE parts below.
        Dim CadNombreTablaAuxiliar As String = "ClientesBonosSesiones"
        If ServiceType <> "ClientesBonosSesiones" Then
            CadNombreTablaAuxiliar = "ConsumosProductos"
        End If

        Dim strSql As String = "SELECT FacturasCabecera.NumeroFactura, ClientesEmpleados.NombreEmpleado, Clientes.Nombre, " & _
            "Bonos.NombreBono, ClientesBono.NumeroSesiones, ClientesBono.FechaDesde, ClientesBono.FechaHasta, " & _
            "ClientesBono.Precio, FacturasCabecera.FechaFactura, " & _
            "ClientesBono.IdCliente, ClientesBono.IdClienteBono, Bonos.IdBono, ClientesEmpleados.IdEmpleado, ClientesEmpleados.NombreEmpleado, FacturasCabecera.TotalDeuda, " & _
            "ClientesBono.DeudaBono, FacturasCabecera.DeudaCliente " & _
            "FROM FacturasCabecera, Bonos, Clientes, ClientesBono, " & CadNombreTablaAuxiliar & ", ClientesEmpleados " & _
            "WHERE FacturasCabecera.IdFactura=" & CadNombreTablaAuxiliar & ".IdFactura AND " & CadNombreTablaAuxiliar & ".IdClienteBono=ClientesBono.IdClienteBono " & _
            "AND " & CadNombreTablaAuxiliar & ResourceStrings.ReadString(20459) & _
            IIf(ServiceType = "ClientesBonosSesiones", ResourceStrings.ReadString(20805), ResourceStrings.ReadString(20852)) & _
            ResourceStrings.ReadString(20897) & CadNombreTablaAuxiliar & ResourceStrings.ReadString(20904) & ResourceStrings.ReadString(20921) & pIdSesionBono

        ' Only the first row is read; if there is none, the form is left unchanged and the reader
        ' is still closed.
        Dim cn As New ConexionBD(AppSettings.CadenaConexion)
        Dim dr As System.Data.OleDb.OleDbDataReader = cn.ConsultaBD(strSql)

        If dr.Read = True Then
            ' _isInitialized stays False while the controls are filled, and is set back to True
            ' only after a row has been loaded.
            Me._isInitialized = False

            Me.txtServicio.Tag = dr("IdBono")
            Me.txtServicio.Text = dr("NombreBono")
            Me.txtCliente.Tag = dr("IdCliente")
            Me.txtCliente.Text = dr("Nombre")
            Me.txtNumSesiones.Text = dr("NumeroSesiones")
            Me.CurrentDate = dr("FechaFactura")
            Me.txtFecha.Text = Me.CurrentDate

            Me.dtpFechaDesde.Value = dr("FechaDesde")
            Me.dtpFechaHasta.Value = dr("FechaHasta")
            Me.txtPrecio.Text = dr("Precio")
            ' Observation receives the employee id and VoucherId the client id; the update methods
            ' write these two fields back.
            Me.Observation = dr("IdEmpleado")
            Me.VoucherId = CLng(dr("IdCliente"))

            Me.lblNomEmpleado.Text = dr("NombreEmpleado")
            Me.txtNumFactura.Text = dr("NumeroFactura")

            Dim decDeuda As Double
            ' A NULL client debt counts as 0.
            decDeuda = IIf(IsDBNull(dr("DeudaCliente")) = True, 0, dr("DeudaCliente"))

            Dim decImporteTotal As Double
            decImporteTotal = txtPrecio.Text + decDeuda
            Dim decDescTotal As Double
            ' The debt is shown as a share of price plus debt; for example, price 80 and debt 20
            ' give 20 / 100 × 100 = 20%.
            decDescTotal = (decDeuda / decImporteTotal) * 100

            Me.txtDesc.Text = FormatNumber(decDescTotal, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            Me.txtDesc.Tag = decDeuda

            ' UnitPrice and TaxRate hold the invoice's TotalDeuda and the voucher's DeudaBono,
            ' with NULL read as 0.
            Me.UnitPrice = IIf(IsDBNull(dr("TotalDeuda")) = True, 0, dr("TotalDeuda"))
            Me.TaxRate = IIf(IsDBNull(dr("DeudaBono")) = True, 0, dr("DeudaBono"))


            Dim objVW As Caja.Venta
            objVW = New Caja.Venta(Me._dbConnection)

            ' Price and discount become editable, and the debt frame is shown, only when the
            ' invoice still carries debt.
            If objVW.FacturaTieneDeuda(cn, dr("NumeroFactura")) = True Then
                Me.txtPrecio.ReadOnly = False
                Me.txtDesc.ReadOnly = False

                Me.frBonoDeuda.BackColor = Me._colorizer.ObtenercolorBisNieto
                Me.frBonoDeuda.Visible = True
            End If

            Me.Panel3.Visible = False
            Me.Panel4.Visible = False

            ' The edit layout replaces Panel3/Panel4 with frInfoMod1 and the normal title and
            ' accept button with lblTitulo2 and cmdAceptarCambios. lblTitulo2.Tag keeps the
            ' session-voucher id.
            Me.frInfoMod1.Location = Me.Panel3.Location
            Me.frInfoMod1.Visible = True
            Me.lblTitulo2.Text = Me.lblTitulo2.Text & " - Deuda" & pIdSesionBono
            Me.lblTitulo2.Tag = pIdSesionBono

            Me.lblTitulo2.Location = Me.lblTitulo.Location

            Me.lblTitulo.Visible = False
            Me.lblTitulo2.Visible = True

            Me.cmdAceptar.Visible = False
            Me.cmdDeuda.Visible = False
            Me.cmdAceptarCambios.Location = Me.cmdAceptar.Location
            Me.cmdAceptarCambios.Visible = True

            Me._isInitialized = True
        End If
        dr.Close()

    End Sub

    ''' <summary>
    ''' Controla las visibilidad del formulario para registrar empleados
    ''' </summary>
    Private Sub ShowEmployeesPanel(sender As Object, e As EventArgs) Handles Button13.Click
        Me.frEmpleados.Visible = True
    End Sub


    Private Sub OnSaveClick(sender As Object, e As EventArgs) Handles cmdAceptarCambios.Click
        Me.SaveSale()
    End Sub

    Private Sub UpdateSaleWithDebt()
        Dim strUpdate As String = ""
        ' Converting to Long and back fails on a non-numeric invoice number before any SQL is
        ' built.
        Dim strNumFactura As String = CLng(Me.txtNumFactura.Text).ToString()

        strUpdate = strUpdate & " Numero_Sesiones=" & CLng(Me.txtNumSesiones.Text) & ","
        ' Dots are stripped as thousands separators, and the invariant culture then writes the
        ' decimal mark as "."; for example, "1.234,50" in a comma-decimal culture becomes
        ' "1234.5".
        strUpdate = strUpdate & " Precio_Bono=" & CDbl(Replace(Me.txtPrecio.Text, ".", "")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        ' The stored discount is the debt amount from txtDesc.Tag, not the percentage text.
        strUpdate = strUpdate & " Descuento_Bono=" & CDbl(Me.txtDesc.Tag).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        strUpdate = strUpdate & " IdCliente=" & Me.VoucherId & ","
        strUpdate = strUpdate & " IdEmpleado=" & Me.Observation & ","

        ' The resource string appended here depends on ServiceType and follows the trailing comma
        ' of the list above.
        If (ServiceType = "ClientesBonosSesiones") Then
            strUpdate = strUpdate & ResourceStrings.ReadString(28247)
        Else
            strUpdate = strUpdate & ResourceStrings.ReadString(28274)
        End If

        ' The target table comes from a resource string, and the row is filtered by invoice
        ' number.
        Me._dbConnection.Update_BD_Local(ResourceStrings.ReadString(28303), strUpdate, _
                                                Me.UserName, Me.IsLocalMode, _
                                                " AND NumeroFactura=" & strNumFactura, True, "", _
                                                "", "", -1)
    End Sub

    Private Sub UpdateSaleWithoutDebt()
        Dim strUpdate As String = ""
        Dim strNumFactura As String = CLng(Me.txtNumFactura.Text).ToString()

        ' Unlike the debt variant, this variant leaves the session count alone and writes
        ' VoucherId into IdBono of PackCliente.
        strUpdate = strUpdate & " IdEmpleado=" & Me.Observation & ","
        strUpdate = strUpdate & " Precio_Bono=" & CDbl(Replace(Me.txtPrecio.Text, ".", "")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        strUpdate = strUpdate & " Descuento_Bono=" & CDbl(Me.txtDesc.Tag).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        strUpdate = strUpdate & " IdBono=" & Me.VoucherId & ","

        Me._dbConnection.Update_BD_Local("PackCliente", strUpdate, _
                                                Me.UserName, Me.IsLocalMode, _
                                                " AND NumeroFactura=" & strNumFactura, True, "", _
                                                "", "", -1)

    End Sub

    ''' <summary>
    ''' Ends the change of a sale with debt: the invoice's header (FacturasCabecera, where
    ''' LoadSaleDetails reads the debt) takes the debt as edited, which the two updates above write
    ''' as the voucher's discount.
    ''' </summary>
    Private Sub FinalizeDebtSale()
        ' OleDb binds "?" markers by position, so the two parameters must be added in the order
        ' debt, then invoice number.
        Using cmd As New System.Data.OleDb.OleDbCommand("UPDATE FacturasCabecera SET DeudaCliente = ? WHERE NumeroFactura = ?", Me._dbConnection._conexion)
            ' The debt written is txtDesc.Tag, the same amount the voucher updates store as
            ' Descuento_Bono.
            cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("", CDbl(Me.txtDesc.Tag)))
            cmd.Parameters.Add(New System.Data.OleDb.OleDbParameter("", CLng(Me.txtNumFactura.Text)))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
