Partial Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobrar_Estetica))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.frInfoDinDep = New System.Windows.Forms.Panel()
        Me.cmdCancelarDinDep = New System.Windows.Forms.Button()
        Me.cmdAceptarDinDep = New System.Windows.Forms.Button()
        Me.lblNomclienteDindep = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtDinDep = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdDeuda = New System.Windows.Forms.Button()
        Me.fr_SeparacionV2 = New System.Windows.Forms.Panel()
        Me.lb_descripcionnum = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkTicketEmail = New System.Windows.Forms.CheckBox()
        Me.chkFacturaA5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.frPideVale = New System.Windows.Forms.Panel()
        Me.frNoExisteVale = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblCaducidad = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblEmpleado = New System.Windows.Forms.Label()
        Me.lblFactura = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblFaltaNumero = New System.Windows.Forms.Label()
        Me.cmdAplicaVale = New System.Windows.Forms.Button()
        Me.cmdCancelaVale = New System.Windows.Forms.Button()
        Me.txtnumVale = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.frPagoMixto = New System.Windows.Forms.Panel()
        Me.txtMixtoCambio = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMixtoEfectivo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMixtoTarjeta = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.frObservacionesVenta = New System.Windows.Forms.Panel()
        Me.txtObsVenta = New System.Windows.Forms.TextBox()
        Me.lblCaracteresObsVenta = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.frAbonoInfo = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.cmdEntregarVale = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_Cajetin = New System.Windows.Forms.CheckBox()
        Me.chkImprimirTicket = New System.Windows.Forms.CheckBox()
        Me.chkFactura = New System.Windows.Forms.CheckBox()
        Me.txtCambio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEntrega = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdapliVale = New System.Windows.Forms.Button()
        Me.cmdPagoTarjetaRegalo = New System.Windows.Forms.Button()
        Me.lblInfoVale = New System.Windows.Forms.Label()
        Me.lblInfoTarjetaRegalo = New System.Windows.Forms.Label()
        Me.frBoletaFactura = New System.Windows.Forms.GroupBox()
        Me.optFactura = New System.Windows.Forms.RadioButton()
        Me.optBoleta = New System.Windows.Forms.RadioButton()
        Me.cmdTerminarVenta = New System.Windows.Forms.Button()
        Me.cmdSalirCobrar = New System.Windows.Forms.Button()
        Me.frFormasPago = New System.Windows.Forms.Panel()
        Me.panelFormasPago = New PanelTactil.PanelTactil()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNomFPago = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.tmrFormasPago = New System.Windows.Forms.Timer(Me._components)
        Me.tmrParpadeoTerminarVenta = New System.Windows.Forms.Timer(Me._components)
        Me.Panel1.SuspendLayout()
        Me.frInfoDinDep.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.fr_SeparacionV2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frPideVale.SuspendLayout()
        Me.frNoExisteVale.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.frPagoMixto.SuspendLayout()
        Me.frObservacionesVenta.SuspendLayout()
        Me.frAbonoInfo.SuspendLayout()
        Me.frBoletaFactura.SuspendLayout()
        Me.frFormasPago.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.lblCliente)
        Me.Panel1.Controls.Add(Me.frInfoDinDep)
        Me.Panel1.Controls.Add(Me.cmdDeuda)
        Me.Panel1.Controls.Add(Me.fr_SeparacionV2)
        Me.Panel1.Controls.Add(Me.cmdTerminarVenta)
        Me.Panel1.Controls.Add(Me.cmdSalirCobrar)
        Me.Panel1.Controls.Add(Me.frFormasPago)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.fr_SeparacionH2)
        Me.Panel1.Controls.Add(Me.fr_SeparacionH1)
        Me.Panel1.Controls.Add(Me.fr_SeparacionV)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 749)
        Me.Panel1.TabIndex = 0
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(15, 250)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(0, 23)
        Me.lblCliente.TabIndex = 253
        Me.lblCliente.Text = "lblCliente"
        Me.lblCliente.Visible = False
        '
        'frInfoDinDep
        '
        Me.frInfoDinDep.Controls.Add(Me.cmdCancelarDinDep)
        Me.frInfoDinDep.Controls.Add(Me.cmdAceptarDinDep)
        Me.frInfoDinDep.Controls.Add(Me.lblNomclienteDindep)
        Me.frInfoDinDep.Controls.Add(Me.Label6)
        Me.frInfoDinDep.Controls.Add(Me.Panel2)
        Me.frInfoDinDep.Location = New System.Drawing.Point(172, 16)
        Me.frInfoDinDep.Name = "frInfoDinDep"
        Me.frInfoDinDep.Size = New System.Drawing.Size(448, 190)
        Me.frInfoDinDep.TabIndex = 252
        Me.frInfoDinDep.Visible = False
        '
        'cmdCancelarDinDep
        '
        Me.cmdCancelarDinDep.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdCancelarDinDep.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelarDinDep.Image = CType(resources.GetObject("cmdCancelarDinDep.Image"), System.Drawing.Image)
        Me.cmdCancelarDinDep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarDinDep.Location = New System.Drawing.Point(234, 123)
        Me.cmdCancelarDinDep.Name = "cmdCancelarDinDep"
        Me.cmdCancelarDinDep.Size = New System.Drawing.Size(163, 49)
        Me.cmdCancelarDinDep.TabIndex = 30
        Me.cmdCancelarDinDep.Text = "Cancelar"
        Me.cmdCancelarDinDep.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancelarDinDep.UseVisualStyleBackColor = False
        '
        'cmdAceptarDinDep
        '
        Me.cmdAceptarDinDep.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdAceptarDinDep.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAceptarDinDep.Image = CType(resources.GetObject("cmdAceptarDinDep.Image"), System.Drawing.Image)
        Me.cmdAceptarDinDep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarDinDep.Location = New System.Drawing.Point(54, 123)
        Me.cmdAceptarDinDep.Name = "cmdAceptarDinDep"
        Me.cmdAceptarDinDep.Size = New System.Drawing.Size(163, 49)
        Me.cmdAceptarDinDep.TabIndex = 31
        Me.cmdAceptarDinDep.Text = "Aceptar"
        Me.cmdAceptarDinDep.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptarDinDep.UseVisualStyleBackColor = False
        '
        'lblNomclienteDindep
        '
        Me.lblNomclienteDindep.Font = New System.Drawing.Font("Century Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomclienteDindep.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomclienteDindep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomclienteDindep.Location = New System.Drawing.Point(18, 10)
        Me.lblNomclienteDindep.Name = "lblNomclienteDindep"
        Me.lblNomclienteDindep.Size = New System.Drawing.Size(408, 32)
        Me.lblNomclienteDindep.TabIndex = 25
        Me.lblNomclienteDindep.Text = "Nombre Cliente"
        Me.lblNomclienteDindep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(3, -2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(439, 43)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Dinero en Depósito"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.Controls.Add(Me.txtDinDep)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(56, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(342, 55)
        Me.Panel2.TabIndex = 23
        '
        'txtDinDep
        '
        Me.txtDinDep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDinDep.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDinDep.Location = New System.Drawing.Point(169, 9)
        Me.txtDinDep.MaxLength = 12
        Me.txtDinDep.Name = "txtDinDep"
        Me.txtDinDep.ReadOnly = True
        Me.txtDinDep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDinDep.Size = New System.Drawing.Size(164, 38)
        Me.txtDinDep.TabIndex = 4
        Me.txtDinDep.Text = "0"
        Me.txtDinDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 38)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Saldo en Depósito"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDeuda
        '
        Me.cmdDeuda.BackColor = System.Drawing.Color.White
        Me.cmdDeuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDeuda.Font = New System.Drawing.Font("Century Gothic", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeuda.Image = CType(resources.GetObject("cmdDeuda.Image"), System.Drawing.Image)
        Me.cmdDeuda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDeuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDeuda.Location = New System.Drawing.Point(16, 143)
        Me.cmdDeuda.Name = "cmdDeuda"
        Me.cmdDeuda.Size = New System.Drawing.Size(140, 49)
        Me.cmdDeuda.TabIndex = 229
        Me.cmdDeuda.Text = "Deuda"
        Me.cmdDeuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDeuda.UseVisualStyleBackColor = False
        Me.cmdDeuda.Visible = False
        '
        'fr_SeparacionV2
        '
        Me.fr_SeparacionV2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.fr_SeparacionV2.Controls.Add(Me.frPideVale)
        Me.fr_SeparacionV2.Controls.Add(Me.frPagoMixto)
        Me.fr_SeparacionV2.Controls.Add(Me.frObservacionesVenta)
        Me.fr_SeparacionV2.Controls.Add(Me.frAbonoInfo)
        Me.fr_SeparacionV2.Controls.Add(Me.chk_Cajetin)
        Me.fr_SeparacionV2.Controls.Add(Me.chkImprimirTicket)
        Me.fr_SeparacionV2.Controls.Add(Me.chkFactura)
        Me.fr_SeparacionV2.Controls.Add(Me.txtCambio)
        Me.fr_SeparacionV2.Controls.Add(Me.Label3)
        Me.fr_SeparacionV2.Controls.Add(Me.txtEntrega)
        Me.fr_SeparacionV2.Controls.Add(Me.txtTotal)
        Me.fr_SeparacionV2.Controls.Add(Me.Label1)
        Me.fr_SeparacionV2.Controls.Add(Me.Label9)
        Me.fr_SeparacionV2.Controls.Add(Me.Label7)
        Me.fr_SeparacionV2.Controls.Add(Me.Label2)
        Me.fr_SeparacionV2.Controls.Add(Me.cmdapliVale)
        Me.fr_SeparacionV2.Controls.Add(Me.cmdPagoTarjetaRegalo)
        Me.fr_SeparacionV2.Controls.Add(Me.lblInfoVale)
        Me.fr_SeparacionV2.Controls.Add(Me.lblInfoTarjetaRegalo)
        Me.fr_SeparacionV2.Controls.Add(Me.frBoletaFactura)
        Me.fr_SeparacionV2.Controls.Add(Me.chkFacturaA5)
        Me.fr_SeparacionV2.Controls.Add(Me.CheckBox1)
        Me.fr_SeparacionV2.Controls.Add(Me.lb_descripcionnum)
        Me.fr_SeparacionV2.Controls.Add(Me.chkTicketEmail)
        Me.fr_SeparacionV2.Controls.Add(Me.PictureBox1)
        Me.fr_SeparacionV2.Controls.Add(Me.lblDisponibles)
        Me.fr_SeparacionV2.Controls.Add(Me.Label20)
        Me.fr_SeparacionV2.Controls.Add(Me.lblNomCliente)
        Me.fr_SeparacionV2.Location = New System.Drawing.Point(317, 3)
        Me.fr_SeparacionV2.Name = "fr_SeparacionV2"
        Me.fr_SeparacionV2.Size = New System.Drawing.Size(683, 659)
        Me.fr_SeparacionV2.TabIndex = 228
        '
        'lb_descripcionnum
        '
        Me.lb_descripcionnum.AutoSize = True
        Me.lb_descripcionnum.BackColor = System.Drawing.Color.Transparent
        Me.lb_descripcionnum.Location = New System.Drawing.Point(6, 2)
        Me.lb_descripcionnum.Name = "lb_descripcionnum"
        Me.lb_descripcionnum.Size = New System.Drawing.Size(47, 17)
        Me.lb_descripcionnum.TabIndex = 182
        Me.lb_descripcionnum.Text = "Label3"
        Me.lb_descripcionnum.Visible = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(203, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 15)
        Me.Label20.TabIndex = 79
        Me.Label20.Text = "saldo en depósito"
        '
        'lblDisponibles
        '
        Me.lblDisponibles.BackColor = System.Drawing.Color.White
        Me.lblDisponibles.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.ForeColor = System.Drawing.Color.Black
        Me.lblDisponibles.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDisponibles.Location = New System.Drawing.Point(208, 79)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(90, 20)
        Me.lblDisponibles.TabIndex = 80
        Me.lblDisponibles.Text = "0"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(190, 62)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(122, 38)
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "vacio"
        '
        'chkTicketEmail
        '
        Me.chkTicketEmail.AutoSize = True
        Me.chkTicketEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkTicketEmail.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTicketEmail.Location = New System.Drawing.Point(323, 18)
        Me.chkTicketEmail.Name = "chkTicketEmail"
        Me.chkTicketEmail.Size = New System.Drawing.Size(14, 14)
        Me.chkTicketEmail.TabIndex = 20
        Me.chkTicketEmail.Tag = "vacio"
        Me.chkTicketEmail.Text = "Enviar ticket por email"
        Me.chkTicketEmail.UseVisualStyleBackColor = False
        '
        'chkFacturaA5
        '
        Me.chkFacturaA5.AutoSize = True
        Me.chkFacturaA5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkFacturaA5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFacturaA5.Location = New System.Drawing.Point(250, 393)
        Me.chkFacturaA5.Name = "chkFacturaA5"
        Me.chkFacturaA5.Size = New System.Drawing.Size(258, 27)
        Me.chkFacturaA5.TabIndex = 255
        Me.chkFacturaA5.Text = "Esperar a Factura A5"
        Me.chkFacturaA5.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(388, 430)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(83, 27)
        Me.CheckBox1.TabIndex = 253
        Me.CheckBox1.Text = "Cajetin"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'frPideVale
        '
        Me.frPideVale.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.frPideVale.Controls.Add(Me.frNoExisteVale)
        Me.frPideVale.Controls.Add(Me.lblFaltaNumero)
        Me.frPideVale.Controls.Add(Me.cmdAplicaVale)
        Me.frPideVale.Controls.Add(Me.cmdCancelaVale)
        Me.frPideVale.Controls.Add(Me.txtnumVale)
        Me.frPideVale.Controls.Add(Me.Label15)
        Me.frPideVale.Location = New System.Drawing.Point(380, 443)
        Me.frPideVale.Name = "frPideVale"
        Me.frPideVale.Size = New System.Drawing.Size(302, 208)
        Me.frPideVale.TabIndex = 181
        Me.frPideVale.Visible = False
        '
        'frNoExisteVale
        '
        Me.frNoExisteVale.Controls.Add(Me.Panel3)
        Me.frNoExisteVale.Controls.Add(Me.Label16)
        Me.frNoExisteVale.Location = New System.Drawing.Point(17, 75)
        Me.frNoExisteVale.Name = "frNoExisteVale"
        Me.frNoExisteVale.Size = New System.Drawing.Size(270, 126)
        Me.frNoExisteVale.TabIndex = 186
        Me.frNoExisteVale.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblFecha)
        Me.Panel3.Controls.Add(Me.lblCaducidad)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.lblEmpleado)
        Me.Panel3.Controls.Add(Me.lblFactura)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Location = New System.Drawing.Point(21, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(231, 83)
        Me.Panel3.TabIndex = 222
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(72, 58)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(0, 15)
        Me.lblFecha.TabIndex = 215
        Me.lblFecha.Text = "lblFecha"
        '
        'lblCaducidad
        '
        Me.lblCaducidad.AutoSize = True
        Me.lblCaducidad.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaducidad.Location = New System.Drawing.Point(72, 33)
        Me.lblCaducidad.Name = "lblCaducidad"
        Me.lblCaducidad.Size = New System.Drawing.Size(0, 15)
        Me.lblCaducidad.TabIndex = 214
        Me.lblCaducidad.Text = "lblCaducidad"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.TabIndex = 213
        Me.Label10.Text = "Fecha"
        '
        'lblEmpleado
        '
        Me.lblEmpleado.AutoSize = True
        Me.lblEmpleado.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleado.Location = New System.Drawing.Point(72, 6)
        Me.lblEmpleado.Name = "lblEmpleado"
        Me.lblEmpleado.Size = New System.Drawing.Size(0, 15)
        Me.lblEmpleado.TabIndex = 210
        Me.lblEmpleado.Text = "lblEmpleadoGenera"
        '
        'lblFactura
        '
        Me.lblFactura.AutoSize = True
        Me.lblFactura.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFactura.Location = New System.Drawing.Point(72, 19)
        Me.lblFactura.Name = "lblFactura"
        Me.lblFactura.Size = New System.Drawing.Size(0, 15)
        Me.lblFactura.TabIndex = 211
        Me.lblFactura.Text = "lblFactura"
        Me.lblFactura.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 15)
        Me.Label17.TabIndex = 203
        Me.Label17.Text = "Num Vale:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 15)
        Me.Label18.TabIndex = 201
        Me.Label18.Text = "Empleado:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 15)
        Me.Label19.TabIndex = 202
        Me.Label19.Text = "Caducidad:"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(20, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(229, 24)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "Número de Vale no coincide"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFaltaNumero
        '
        Me.lblFaltaNumero.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltaNumero.Location = New System.Drawing.Point(139, 19)
        Me.lblFaltaNumero.Name = "lblFaltaNumero"
        Me.lblFaltaNumero.Size = New System.Drawing.Size(158, 27)
        Me.lblFaltaNumero.TabIndex = 185
        Me.lblFaltaNumero.Text = "Falta número vale"
        Me.lblFaltaNumero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFaltaNumero.Visible = False
        '
        'cmdAplicaVale
        '
        Me.cmdAplicaVale.BackColor = System.Drawing.Color.White
        Me.cmdAplicaVale.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAplicaVale.Image = CType(resources.GetObject("cmdAplicaVale.Image"), System.Drawing.Image)
        Me.cmdAplicaVale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAplicaVale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAplicaVale.Location = New System.Drawing.Point(22, 112)
        Me.cmdAplicaVale.Name = "cmdAplicaVale"
        Me.cmdAplicaVale.Size = New System.Drawing.Size(107, 82)
        Me.cmdAplicaVale.TabIndex = 4
        Me.cmdAplicaVale.Text = "Aceptar"
        Me.cmdAplicaVale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAplicaVale.UseVisualStyleBackColor = False
        '
        'cmdCancelaVale
        '
        Me.cmdCancelaVale.BackColor = System.Drawing.Color.White
        Me.cmdCancelaVale.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelaVale.Image = CType(resources.GetObject("cmdCancelaVale.Image"), System.Drawing.Image)
        Me.cmdCancelaVale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelaVale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelaVale.Location = New System.Drawing.Point(178, 112)
        Me.cmdCancelaVale.Name = "cmdCancelaVale"
        Me.cmdCancelaVale.Size = New System.Drawing.Size(107, 82)
        Me.cmdCancelaVale.TabIndex = 5
        Me.cmdCancelaVale.Text = "Cancelar"
        Me.cmdCancelaVale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelaVale.UseVisualStyleBackColor = False
        '
        'txtnumVale
        '
        Me.txtnumVale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnumVale.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnumVale.Location = New System.Drawing.Point(25, 47)
        Me.txtnumVale.Name = "txtnumVale"
        Me.txtnumVale.Size = New System.Drawing.Size(107, 27)
        Me.txtnumVale.TabIndex = 2
        Me.txtnumVale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(25, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 34)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Introduzca el numero de tu Vale"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frPagoMixto
        '
        Me.frPagoMixto.Controls.Add(Me.txtMixtoCambio)
        Me.frPagoMixto.Controls.Add(Me.Label14)
        Me.frPagoMixto.Controls.Add(Me.txtMixtoEfectivo)
        Me.frPagoMixto.Controls.Add(Me.Label12)
        Me.frPagoMixto.Controls.Add(Me.txtMixtoTarjeta)
        Me.frPagoMixto.Controls.Add(Me.Label13)
        Me.frPagoMixto.Location = New System.Drawing.Point(160, 186)
        Me.frPagoMixto.Name = "frPagoMixto"
        Me.frPagoMixto.Size = New System.Drawing.Size(174, 131)
        Me.frPagoMixto.TabIndex = 43
        Me.frPagoMixto.Visible = False
        '
        'txtMixtoCambio
        '
        Me.txtMixtoCambio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMixtoCambio.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixtoCambio.Location = New System.Drawing.Point(92, 83)
        Me.txtMixtoCambio.Name = "txtMixtoCambio"
        Me.txtMixtoCambio.ReadOnly = True
        Me.txtMixtoCambio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMixtoCambio.Size = New System.Drawing.Size(79, 32)
        Me.txtMixtoCambio.TabIndex = 53
        Me.txtMixtoCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(4, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 29)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Cambio"
        '
        'txtMixtoEfectivo
        '
        Me.txtMixtoEfectivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMixtoEfectivo.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixtoEfectivo.Location = New System.Drawing.Point(92, 47)
        Me.txtMixtoEfectivo.Name = "txtMixtoEfectivo"
        Me.txtMixtoEfectivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMixtoEfectivo.Size = New System.Drawing.Size(79, 32)
        Me.txtMixtoEfectivo.TabIndex = 51
        Me.txtMixtoEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(17, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 29)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Efectivo"
        '
        'txtMixtoTarjeta
        '
        Me.txtMixtoTarjeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMixtoTarjeta.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtMixtoTarjeta.Location = New System.Drawing.Point(92, 9)
        Me.txtMixtoTarjeta.Name = "txtMixtoTarjeta"
        Me.txtMixtoTarjeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMixtoTarjeta.Size = New System.Drawing.Size(79, 32)
        Me.txtMixtoTarjeta.TabIndex = 49
        Me.txtMixtoTarjeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(19, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 29)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Tarjeta"
        '
        'frObservacionesVenta
        '
        Me.frObservacionesVenta.Controls.Add(Me.txtObsVenta)
        Me.frObservacionesVenta.Controls.Add(Me.lblCaracteresObsVenta)
        Me.frObservacionesVenta.Controls.Add(Me.Label11)
        Me.frObservacionesVenta.Location = New System.Drawing.Point(375, 426)
        Me.frObservacionesVenta.Name = "frObservacionesVenta"
        Me.frObservacionesVenta.Size = New System.Drawing.Size(307, 109)
        Me.frObservacionesVenta.TabIndex = 221
        Me.frObservacionesVenta.Visible = False
        '
        'txtObsVenta
        '
        Me.txtObsVenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObsVenta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObsVenta.Location = New System.Drawing.Point(9, 26)
        Me.txtObsVenta.MaxLength = 98
        Me.txtObsVenta.Multiline = True
        Me.txtObsVenta.Name = "txtObsVenta"
        Me.txtObsVenta.Size = New System.Drawing.Size(295, 47)
        Me.txtObsVenta.TabIndex = 1
        '
        'lblCaracteresObsVenta
        '
        Me.lblCaracteresObsVenta.AutoSize = True
        Me.lblCaracteresObsVenta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaracteresObsVenta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCaracteresObsVenta.Location = New System.Drawing.Point(232, 80)
        Me.lblCaracteresObsVenta.Name = "lblCaracteresObsVenta"
        Me.lblCaracteresObsVenta.Size = New System.Drawing.Size(68, 15)
        Me.lblCaracteresObsVenta.TabIndex = 2
        Me.lblCaracteresObsVenta.Text = "98 caract."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(5, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Observaciones venta (para imprimir en el ticket)"
        '
        'lblNomCliente
        '
        Me.lblNomCliente.Font = New System.Drawing.Font("Century Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomCliente.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomCliente.Location = New System.Drawing.Point(16, 14)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(464, 32)
        Me.lblNomCliente.TabIndex = 0
        Me.lblNomCliente.Text = "Nombre Cliente"
        Me.lblNomCliente.Visible = False
        '
        'frAbonoInfo
        '
        Me.frAbonoInfo.Controls.Add(Me.Button13)
        Me.frAbonoInfo.Controls.Add(Me.cmdEntregarVale)
        Me.frAbonoInfo.Controls.Add(Me.Label4)
        Me.frAbonoInfo.Location = New System.Drawing.Point(379, 525)
        Me.frAbonoInfo.Name = "frAbonoInfo"
        Me.frAbonoInfo.Size = New System.Drawing.Size(299, 126)
        Me.frAbonoInfo.TabIndex = 220
        Me.frAbonoInfo.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.White
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button13.Font = New System.Drawing.Font("Century Gothic", 7.0!)
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button13.Location = New System.Drawing.Point(178, 13)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(107, 95)
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "Abono"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button13.UseVisualStyleBackColor = False
        '
        'cmdEntregarVale
        '
        Me.cmdEntregarVale.BackColor = System.Drawing.Color.White
        Me.cmdEntregarVale.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEntregarVale.Image = CType(resources.GetObject("cmdEntregarVale.Image"), System.Drawing.Image)
        Me.cmdEntregarVale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEntregarVale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEntregarVale.Location = New System.Drawing.Point(22, 13)
        Me.cmdEntregarVale.Name = "cmdEntregarVale"
        Me.cmdEntregarVale.Size = New System.Drawing.Size(107, 95)
        Me.cmdEntregarVale.TabIndex = 2
        Me.cmdEntregarVale.Text = "Nuevo Vale"
        Me.cmdEntregarVale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEntregarVale.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(17, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 38)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Vale"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_Cajetin
        '
        Me.chk_Cajetin.AutoSize = True
        Me.chk_Cajetin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chk_Cajetin.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Cajetin.Location = New System.Drawing.Point(250, 413)
        Me.chk_Cajetin.Name = "chk_Cajetin"
        Me.chk_Cajetin.Size = New System.Drawing.Size(83, 27)
        Me.chk_Cajetin.TabIndex = 184
        Me.chk_Cajetin.Text = "Cajetin"
        Me.chk_Cajetin.UseVisualStyleBackColor = True
        '
        'chkImprimirTicket
        '
        Me.chkImprimirTicket.AutoSize = True
        Me.chkImprimirTicket.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkImprimirTicket.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImprimirTicket.Location = New System.Drawing.Point(388, 392)
        Me.chkImprimirTicket.Name = "chkImprimirTicket"
        Me.chkImprimirTicket.Size = New System.Drawing.Size(137, 27)
        Me.chkImprimirTicket.TabIndex = 183
        Me.chkImprimirTicket.Text = "Sin Ticket"
        Me.chkImprimirTicket.UseVisualStyleBackColor = True
        '
        'chkFactura
        '
        Me.chkFactura.AutoSize = True
        Me.chkFactura.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkFactura.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFactura.Location = New System.Drawing.Point(388, 375)
        Me.chkFactura.Name = "chkFactura"
        Me.chkFactura.Size = New System.Drawing.Size(136, 27)
        Me.chkFactura.TabIndex = 180
        Me.chkFactura.Text = "Facturar"
        Me.chkFactura.UseVisualStyleBackColor = True
        '
        'txtCambio
        '
        Me.txtCambio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCambio.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtCambio.Location = New System.Drawing.Point(148, 101)
        Me.txtCambio.MaxLength = 12
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        Me.txtCambio.Size = New System.Drawing.Size(138, 38)
        Me.txtCambio.TabIndex = 170
        Me.txtCambio.Text = "0"
        Me.txtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(1, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 32)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Reintegro"
        '
        'txtEntrega
        '
        Me.txtEntrega.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntrega.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtEntrega.Location = New System.Drawing.Point(121, 62)
        Me.txtEntrega.MaxLength = 12
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.Size = New System.Drawing.Size(165, 38)
        Me.txtEntrega.TabIndex = 168
        Me.txtEntrega.Text = "0"
        Me.txtEntrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.Location = New System.Drawing.Point(150, 23)
        Me.txtTotal.MaxLength = 12
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotal.Size = New System.Drawing.Size(136, 38)
        Me.txtTotal.TabIndex = 167
        Me.txtTotal.Text = "0"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 32)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Total"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(122, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(164, 38)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(10, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 29)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Entrega"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(11, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 38)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Label2"
        '
        'cmdapliVale
        '
        Me.cmdapliVale.BackColor = System.Drawing.Color.White
        Me.cmdapliVale.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdapliVale.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdapliVale.Image = CType(resources.GetObject("cmdapliVale.Image"), System.Drawing.Image)
        Me.cmdapliVale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdapliVale.Location = New System.Drawing.Point(379, 591)
        Me.cmdapliVale.Name = "cmdapliVale"
        Me.cmdapliVale.Size = New System.Drawing.Size(169, 60)
        Me.cmdapliVale.TabIndex = 179
        Me.cmdapliVale.Text = "Pago Vale"
        Me.cmdapliVale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdapliVale.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdapliVale.UseVisualStyleBackColor = False
        '
        'cmdPagoTarjetaRegalo
        '
        Me.cmdPagoTarjetaRegalo.BackColor = System.Drawing.Color.White
        Me.cmdPagoTarjetaRegalo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPagoTarjetaRegalo.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPagoTarjetaRegalo.Image = CType(resources.GetObject("cmdPagoTarjetaRegalo.Image"), System.Drawing.Image)
        Me.cmdPagoTarjetaRegalo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPagoTarjetaRegalo.Location = New System.Drawing.Point(379, 665)
        Me.cmdPagoTarjetaRegalo.Name = "cmdPagoTarjetaRegalo"
        Me.cmdPagoTarjetaRegalo.Size = New System.Drawing.Size(169, 60)
        Me.cmdPagoTarjetaRegalo.TabIndex = 223
        Me.cmdPagoTarjetaRegalo.Text = "Pago Tarjeta Regalo"
        Me.cmdPagoTarjetaRegalo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPagoTarjetaRegalo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdPagoTarjetaRegalo.UseVisualStyleBackColor = False
        '
        'lblInfoVale
        '
        Me.lblInfoVale.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoVale.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoVale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoVale.Location = New System.Drawing.Point(172, 334)
        Me.lblInfoVale.Name = "lblInfoVale"
        Me.lblInfoVale.Size = New System.Drawing.Size(476, 23)
        Me.lblInfoVale.TabIndex = 222
        Me.lblInfoVale.Text = "Vale"
        Me.lblInfoVale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoVale.Visible = False
        '
        'lblInfoTarjetaRegalo
        '
        Me.lblInfoTarjetaRegalo.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoTarjetaRegalo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoTarjetaRegalo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoTarjetaRegalo.Location = New System.Drawing.Point(172, 365)
        Me.lblInfoTarjetaRegalo.Name = "lblInfoTarjetaRegalo"
        Me.lblInfoTarjetaRegalo.Size = New System.Drawing.Size(476, 23)
        Me.lblInfoTarjetaRegalo.TabIndex = 224
        Me.lblInfoTarjetaRegalo.Text = "Tarjeta de Regalo"
        Me.lblInfoTarjetaRegalo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoTarjetaRegalo.Visible = False
        '
        'frBoletaFactura
        '
        Me.frBoletaFactura.BackColor = System.Drawing.Color.White
        Me.frBoletaFactura.Controls.Add(Me.optFactura)
        Me.frBoletaFactura.Controls.Add(Me.optBoleta)
        Me.frBoletaFactura.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frBoletaFactura.Location = New System.Drawing.Point(379, 319)
        Me.frBoletaFactura.Name = "frBoletaFactura"
        Me.frBoletaFactura.Size = New System.Drawing.Size(273, 50)
        Me.frBoletaFactura.TabIndex = 225
        Me.frBoletaFactura.TabStop = False
        Me.frBoletaFactura.Text = "Seleccione el tipo de documento"
        Me.frBoletaFactura.Visible = False
        '
        'optFactura
        '
        Me.optFactura.AutoSize = True
        Me.optFactura.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFactura.Location = New System.Drawing.Point(146, 20)
        Me.optFactura.Name = "optFactura"
        Me.optFactura.Size = New System.Drawing.Size(113, 19)
        Me.optFactura.TabIndex = 1
        Me.optFactura.TabStop = True
        Me.optFactura.Text = "Factura Nominal"
        Me.optFactura.UseVisualStyleBackColor = True
        '
        'optBoleta
        '
        Me.optBoleta.AutoSize = True
        Me.optBoleta.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBoleta.Location = New System.Drawing.Point(43, 20)
        Me.optBoleta.Name = "optBoleta"
        Me.optBoleta.Size = New System.Drawing.Size(91, 19)
        Me.optBoleta.TabIndex = 0
        Me.optBoleta.TabStop = True
        Me.optBoleta.Text = "Boleta Corta"
        Me.optBoleta.UseVisualStyleBackColor = True
        '
        'cmdTerminarVenta
        '
        Me.cmdTerminarVenta.BackColor = System.Drawing.Color.White
        Me.cmdTerminarVenta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTerminarVenta.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTerminarVenta.Image = CType(resources.GetObject("cmdTerminarVenta.Image"), System.Drawing.Image)
        Me.cmdTerminarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTerminarVenta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdTerminarVenta.Location = New System.Drawing.Point(20, 468)
        Me.cmdTerminarVenta.Name = "cmdTerminarVenta"
        Me.cmdTerminarVenta.Size = New System.Drawing.Size(272, 81)
        Me.cmdTerminarVenta.TabIndex = 223
        Me.cmdTerminarVenta.Text = "Terminar Venta"
        Me.cmdTerminarVenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTerminarVenta.UseVisualStyleBackColor = False
        Me.cmdTerminarVenta.Visible = False
        '
        'cmdSalirCobrar
        '
        Me.cmdSalirCobrar.BackColor = System.Drawing.Color.White
        Me.cmdSalirCobrar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSalirCobrar.Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalirCobrar.Image = CType(resources.GetObject("cmdSalirCobrar.Image"), System.Drawing.Image)
        Me.cmdSalirCobrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalirCobrar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSalirCobrar.Location = New System.Drawing.Point(20, 548)
        Me.cmdSalirCobrar.Name = "cmdSalirCobrar"
        Me.cmdSalirCobrar.Size = New System.Drawing.Size(272, 81)
        Me.cmdSalirCobrar.TabIndex = 40
        Me.cmdSalirCobrar.Text = "Volver al Ticket"
        Me.cmdSalirCobrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalirCobrar.UseVisualStyleBackColor = False
        '
        'frFormasPago
        '
        Me.frFormasPago.Controls.Add(Me.panelFormasPago)
        Me.frFormasPago.Controls.Add(Me.Label8)
        Me.frFormasPago.Controls.Add(Me.lblNomFPago)
        Me.frFormasPago.Location = New System.Drawing.Point(23, 0)
        Me.frFormasPago.Name = "frFormasPago"
        Me.frFormasPago.Size = New System.Drawing.Size(288, 246)
        Me.frFormasPago.TabIndex = 44
        Me.frFormasPago.Tag = "_Contenedor"
        '
        'panelFormasPago
        '
        Me.panelFormasPago.BackColor = System.Drawing.SystemColors.Control
        Me.panelFormasPago.ColorActivado = True
        Me.panelFormasPago.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.panelFormasPago.ColorVisible = True
        Me.panelFormasPago.FlechaDerVisible = False
        Me.panelFormasPago.FlechaIzqVisible = False
        Me.panelFormasPago.Location = New System.Drawing.Point(25, 33)
        Me.panelFormasPago.MovimientoActivado = True
        Me.panelFormasPago.MovimientoVisible = True
        Me.panelFormasPago.Name = "panelFormasPago"
        Me.panelFormasPago.NumColumnasPanelInterno = 2
        Me.panelFormasPago.NumFilasPanelInterno = 3
        Me.panelFormasPago.Size = New System.Drawing.Size(240, 170)
        Me.panelFormasPago.TabIndex = 45
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(79, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(141, 29)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Formas pago"
        '
        'lblNomFPago
        '
        Me.lblNomFPago.Font = New System.Drawing.Font("Century Gothic", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomFPago.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomFPago.Location = New System.Drawing.Point(3, 214)
        Me.lblNomFPago.Name = "lblNomFPago"
        Me.lblNomFPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNomFPago.Size = New System.Drawing.Size(276, 29)
        Me.lblNomFPago.TabIndex = 45
        Me.lblNomFPago.Tag = "vacio"
        Me.lblNomFPago.Text = "Vacio"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.White
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(8643, 7939)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(114, 50)
        Me.Button12.TabIndex = 52
        Me.Button12.Tag = "vacio"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button9.Location = New System.Drawing.Point(8542, 8007)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(114, 50)
        Me.Button9.TabIndex = 51
        Me.Button9.Tag = "tarjetaCredito"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(8434, 8056)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(114, 50)
        Me.Button10.TabIndex = 50
        Me.Button10.Tag = "tarjetaDebito"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button11.Location = New System.Drawing.Point(8333, 8125)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(114, 50)
        Me.Button11.TabIndex = 49
        Me.Button11.Tag = "mixto"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(8097, 8198)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(114, 50)
        Me.Button6.TabIndex = 41
        Me.Button6.Tag = "dolar"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button7.Location = New System.Drawing.Point(8203, 8162)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(114, 50)
        Me.Button7.TabIndex = 46
        Me.Button7.Tag = "pesoChile"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(8302, 8094)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(114, 50)
        Me.Button8.TabIndex = 47
        Me.Button8.Tag = "cheque"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(8528, 8047)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(114, 50)
        Me.Button5.TabIndex = 48
        Me.Button5.Tag = "euro"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(7843, 7984)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(114, 50)
        Me.Button4.TabIndex = 43
        Me.Button4.Tag = "libraEsterlina"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(7910, 7990)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(114, 50)
        Me.Button3.TabIndex = 42
        Me.Button3.Tag = "cajetin"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(8201, 8396)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 50)
        Me.Button1.TabIndex = 38
        Me.Button1.Tag = "efectivo"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(8205, 8110)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(114, 50)
        Me.Button2.TabIndex = 45
        Me.Button2.Tag = "_Contenedor"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(7907, 8300)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1008, 2)
        Me.fr_SeparacionH2.TabIndex = 11
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(7911, 7891)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1008, 2)
        Me.fr_SeparacionH1.TabIndex = 10
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(8208, 7776)
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionV.Size = New System.Drawing.Size(2, 621)
        Me.fr_SeparacionV.TabIndex = 9
        '
        'tmrFormasPago
        '
        Me.tmrFormasPago.Interval = 640
        '
        'tmrParpadeoTerminarVenta
        '
        Me.tmrParpadeoTerminarVenta.Interval = 640
        '
        'frmCobrar_Estetica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 749)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCobrar_Estetica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCobrar_Estetica"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frInfoDinDep.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.fr_SeparacionV2.ResumeLayout(False)
        Me.fr_SeparacionV2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frPideVale.ResumeLayout(False)
        Me.frPideVale.PerformLayout()
        Me.frNoExisteVale.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.frPagoMixto.ResumeLayout(False)
        Me.frPagoMixto.PerformLayout()
        Me.frObservacionesVenta.ResumeLayout(False)
        Me.frObservacionesVenta.PerformLayout()
        Me.frAbonoInfo.ResumeLayout(False)
        Me.frBoletaFactura.ResumeLayout(False)
        Me.frBoletaFactura.PerformLayout()
        Me.frFormasPago.ResumeLayout(False)
        Me.frFormasPago.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
