Imports PanelTactil
Partial Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Friend WithEvents frAbonoInfo As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frInfoDinDep As System.Windows.Forms.Panel
    Friend WithEvents lblNomclienteDindep As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtDinDep As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelarDinDep As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarDinDep As System.Windows.Forms.Button
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents frObservacionesVenta As System.Windows.Forms.Panel
    Friend WithEvents txtObsVenta As System.Windows.Forms.TextBox
    Friend WithEvents lblCaracteresObsVenta As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tmrParpadeoTerminarVenta As System.Windows.Forms.Timer
    Friend WithEvents frPideVale As System.Windows.Forms.Panel
    Friend WithEvents lblFaltaNumero As System.Windows.Forms.Label
    Friend WithEvents cmdAplicaVale As System.Windows.Forms.Button
    Friend WithEvents cmdCancelaVale As System.Windows.Forms.Button
    Friend WithEvents frNoExisteVale As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtnumVale As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdEntregarVale As System.Windows.Forms.Button
    Friend WithEvents cmdapliVale As System.Windows.Forms.Button
    Friend WithEvents lblInfoVale As System.Windows.Forms.Label
    Friend WithEvents cmdPagoTarjetaRegalo As System.Windows.Forms.Button
    Friend WithEvents lblInfoTarjetaRegalo As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblCaducidad As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado As System.Windows.Forms.Label
    Friend WithEvents lblFactura As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFacturaA5 As System.Windows.Forms.CheckBox
    Friend WithEvents frBoletaFactura As System.Windows.Forms.GroupBox
    Friend WithEvents optFactura As System.Windows.Forms.RadioButton
    Friend WithEvents optBoleta As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblDisponibles As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkTicketEmail As System.Windows.Forms.CheckBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents lb_descripcionnum As System.Windows.Forms.Label
    Friend WithEvents objFPago As ObjetoPanel
    Public ReadOnly Property FormaPago As String
        Get
            Return _paymentMethod
        End Get
    End Property
    Public ReadOnly Property Entrega As Double
        Get
            Return _amountHandedOver
        End Get
    End Property

End Class
