' Records gift card spending in the card's movement history and handles the payment form's extra
' options: the observations dialog, printing a budget, which printer the ticket goes to, and
' choosing an email recipient for the ticket. GraboinformacionVentaenTarjetaRegalo looks up the
' invoice's customer, then builds and inserts one history row. The email handler keeps the chosen
' customer, recipient, sender and company name in form fields. CargarDatosCorreo shows the sending
' company from the store's external parameters. The remaining handlers show or hide panels and
' labels.
Imports System.Globalization
Imports System.Data.OleDb
Imports Utilidades
Imports Utilidades.ModConexion
Imports Utilidades.GestionInformes.ModeloInforme
Imports App

Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The new balance is the previous balance minus the amount spent, so a card with 50 that pays
    ''' 20 is stored with 30 available. If the invoice has no order header row, the customer is
    ''' written as "anonimo".
    ''' </summary>
    Public Sub GraboinformacionVentaenTarjetaRegalo(ByVal numTarjeta As Long, ByVal NumeroFacturaReal As Long, ByVal NuevoImporte As Double, ByVal AnteriorImporte As Double, ByVal fechacaja As Date)
        Dim Reader As OleDbDataReader
        Dim Strsql As String
        Dim Cliente As String


        Strsql = "SELECT CCAB_PED_COD_CLI from CABPEDIDO where ccab_ped_num_ped_loc= " & NumeroFacturaReal

        Reader = SalesGlobals.Database.ConsultaBD(Strsql)
        If Reader.Read Then
            Cliente = (Reader!CCAB_PED_COD_CLI)
        Else
            Cliente = "anonimo"
        End If
        Reader.Close()

        Dim NuevoImporteDisponibleEnTarjeta As Double

        NuevoImporteDisponibleEnTarjeta = AnteriorImporte - NuevoImporte

        Dim strSqlInsertarGasto As String
        strSqlInsertarGasto = "INSERT INTO Tarjetas_regalo_movim_historico (tarjetaRegalo,fecha_hora_consumo,importe_disponible_anterior,importe,importe_disponible_actu,fecha_actu_caja,hora_actu_caja,num_factura,observaciones) values (" & numTarjeta & (",")
        strSqlInsertarGasto = strSqlInsertarGasto & "Now()" & (",")

        ' Invariant culture keeps a decimal point in the numbers. A culture comma, as in "12,5",
        ' would split one value into two in the comma-separated VALUES list.
        strSqlInsertarGasto = strSqlInsertarGasto & AnteriorImporte.ToString(CultureInfo.InvariantCulture) & (",")

        strSqlInsertarGasto = strSqlInsertarGasto & NuevoImporte.ToString(CultureInfo.InvariantCulture) & (",")
        strSqlInsertarGasto = strSqlInsertarGasto & NuevoImporteDisponibleEnTarjeta.ToString(CultureInfo.InvariantCulture) & (",")

        ' The date is a #-delimited literal in month-first order, whatever the machine's culture.
        strSqlInsertarGasto = strSqlInsertarGasto & "#" & fechacaja.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#" & (",")
        ' The time is stored as text in the current culture's short time format.
        strSqlInsertarGasto = strSqlInsertarGasto & "'" & Date.Now.ToShortTimeString & "'" & (",")
        strSqlInsertarGasto = strSqlInsertarGasto & NumeroFacturaReal & (",")

        ' The customer code goes into observaciones, with single quotes doubled so it stays inside
        ' the string literal.
        strSqlInsertarGasto = strSqlInsertarGasto & "'" & Replace(Cliente, "'", "''") & "'" & (")")


        SalesGlobals.Database.Insert_BD_Local("Tarjetas_regalo_movim_historico", strSqlInsertarGasto, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "")
    End Sub

    ''' <summary>
    ''' Opens the dialog modally with InfVales, in the same place and at the same size as
    ''' frAbonoInfo. Its vertical position adds the form's own Top.
    ''' </summary>
    Private Sub OpenObservations(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim ubicacion As Point
        ubicacion.X = frAbonoInfo.Left
        ubicacion.Y = Me.Top + frAbonoInfo.Top
        Dim tam As Size
        tam.Height = frAbonoInfo.Height
        tam.Width = frAbonoInfo.Width
        Dim frmObs As New frmObsFinalesVales_TarjetasRegalo(InfVales, ubicacion, tam)
        frmObs.ShowDialog()
    End Sub

    Private Sub HandleUnusedEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnumVale.TextChanged

    End Sub

    ''' <summary>
    ''' Only checking the box acts; unchecking does nothing. The secondary connection is opened
    ''' before the printer object is built with it. The form then closes with Cancel. On an 800×600
    ''' form the printer window starts at (80, 130).
    ''' </summary>
    Private Sub PrintBudget(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            SalesGlobals.MarkAsPaid(SalesGlobals.DefaultRate)
            SalesGlobals.MarkAsCancelled(SalesGlobals.DefaultRate)
            Dim ubicacion As Point = New Point((Me.Width / 8) - 20, (Me.Height / 4) - 20)
            Dim tam As Size = New Size(200, 200)
            SalesGlobals.SecondaryConnection.Open()
            Dim myticketfactura As New Ticket.ImprimirFactura(SalesGlobals.DbConnection, SalesGlobals.SecondaryConnection, ubicacion, tam, _colorizer, SalesGlobals.Resizer, SalesGlobals.BranchCode)
            myticketfactura.CrearPresupuesto(SalesGlobals.DefaultRate)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        End If
    End Sub

    Private Sub UpdateObservationsVisibility2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFacturaA5.CheckedChanged
        ' The panel's visibility follows the sender's Tag, evaluated late-bound, not its Checked
        ' state.
        If sender.tag = True Then
            frObservacionesVenta.Visible = True
        Else
            frObservacionesVenta.Visible = False

        End If
    End Sub

    Private Sub UpdateTicketLabel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBoleta.CheckedChanged
        ' The printer and label change only while _boletaSelected is set. Otherwise this event
        ' leaves both alone.
        If _boletaSelected = True Then
            If optBoleta.Checked = True Then
                SalesGlobals.DefaultPrinter = "Estándar"
                chkImprimirTicket.Text = "&Imprimir Ticket"
            Else
                SalesGlobals.DefaultPrinter = "ST2"
                chkImprimirTicket.Text = "&Imprimir 1/2 separador"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only acts on checking. Cancelling the search dialog or unchecking keeps the previous
    ''' customer and email fields.
    ''' </summary>
    Private Sub SelectEmailRecipient(ByVal sender As Object, ByVal e As EventArgs) Handles chkTicketEmail.CheckedChanged
        'Elegir email para enviar el ticket de venta
        If chkTicketEmail.Checked Then
            Dim ubicacion As Point = New Point(Me.Left, Me.Top)
            Dim tam As Size = New Size(Me.Width, Me.Height)
            Dim frmEmail As New frmBuscarEmail(ubicacion, tam, _employee)
            Dim result As DialogResult
            result = frmEmail.ShowDialog()
            If result = DialogResult.OK Then
                _customerCode = frmEmail.CodCliente

                Dim bdinsert As Integer
                ' Saves the chosen customer as cod_boleta_defecto on the clientes_especifico row
                ' whose num_cliente equals DefaultRate.
                bdinsert = SalesGlobals.Database.GrabacionBD("update clientes_especifico set cod_boleta_defecto = " & _customerCode & " where num_cliente = " & SalesGlobals.DefaultRate)

                Dim datCliente As String = SalesGlobals.GetFormattedNumber(SalesGlobals.Database, _customerCode)
                lblNomCliente.Text = "Cliente: " & datCliente
                lblNomCliente.Visible = True
                ' Recipient, sender and company name are kept in fields for a later send.
                _emailRecipient = frmEmail.Destinatario
                _emailSender = frmEmail.RemitenteCorreo
                _companyName = frmEmail.NombreEmp

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of p_externos_tienda. A null company name shows an empty label, and
    ''' an empty table shows a message instead.
    ''' </summary>
    Public Sub CargarDatosCorreo()
        lblDisponibles.Text = ""
        lblDisponibles.Visible = False
        Dim Reader As OleDbDataReader
        Dim Sql As String = "Select nom_empresa_emisor,email_envio_cuentas from p_externos_tienda"
        Reader = SalesGlobals.Database.ConsultaBD(Sql)
        If Reader.Read Then
            lblDisponibles.Text = IIf(IsDBNull(Reader!nom_empresa_emisor) = True, "", Reader!nom_empresa_emisor)
            lblDisponibles.Visible = True
        Else
            lblDisponibles.Text = "No hay datos en parametros externos tienda"
            lblDisponibles.Visible = True
        End If
        Reader.Close()
    End Sub


    Private Sub ToggleDescriptionLabel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' When hiding, the label is also moved onto the email checkbox's position, so both then
        ' share one spot.
        If lb_descripcionnum.Visible = True Then
            lb_descripcionnum.Visible = False
            lb_descripcionnum.Top = chkTicketEmail.Top
            lb_descripcionnum.Left = chkTicketEmail.Left
            chkTicketEmail.Visible = False
        Else
            lb_descripcionnum.Visible = True
            chkTicketEmail.Visible = True
        End If
    End Sub


    Private Sub HideDescriptionControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_descripcionnum.Click
        lb_descripcionnum.Visible = False
        chkTicketEmail.Visible = False
    End Sub
End Class
