Partial Class frm_Caja
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Caja))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        tmrHora = New System.Windows.Forms.Timer(Me._components)
        ChildPanel = New System.Windows.Forms.Panel()
        frModificandoCerrada = New System.Windows.Forms.Panel()
        txtFPagoMod = New System.Windows.Forms.TextBox()
        txtFechaMod = New System.Windows.Forms.TextBox()
        txtNumeroMod = New System.Windows.Forms.TextBox()
        Label21 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        lblMovimiento = New System.Windows.Forms.Label()
        lbl_Empleado = New System.Windows.Forms.Label()
        frTerminarIngresoDeposito = New System.Windows.Forms.Panel()
        Button4 = New System.Windows.Forms.Button()
        frDescuento = New System.Windows.Forms.Panel()
        Label30 = New System.Windows.Forms.Label()
        lblDescuento = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        fr_UltimaVenta = New System.Windows.Forms.Panel()
        fr_SeparacionH5 = New System.Windows.Forms.Panel()
        lblFormaPago = New System.Windows.Forms.Label()
        txtCambio = New System.Windows.Forms.TextBox()
        Label23 = New System.Windows.Forms.Label()
        txtEntrega = New System.Windows.Forms.TextBox()
        Label24 = New System.Windows.Forms.Label()
        txtTotal = New System.Windows.Forms.TextBox()
        Label26 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        frInfoConsumos = New System.Windows.Forms.Panel()
        cmdConsumoPackServ = New System.Windows.Forms.Button()
        cmdConsumoPackSpa = New System.Windows.Forms.Button()
        cmdConsumoBonos = New System.Windows.Forms.Button()
        frModObsCaja = New System.Windows.Forms.Panel()
        frModObs = New System.Windows.Forms.Panel()
        txtobs = New System.Windows.Forms.TextBox()
        cmdCancelarMod = New System.Windows.Forms.Button()
        cmdAceptarMod = New System.Windows.Forms.Button()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        frTop = New System.Windows.Forms.Panel()
        Label3 = New System.Windows.Forms.Label()
        lblTopInfoClientes = New System.Windows.Forms.Label()
        lblTopInfoPacks = New System.Windows.Forms.Label()
        lblTopInfoProductos = New System.Windows.Forms.Label()
        gridTops = New System.Windows.Forms.DataGridView()
        unidadesTop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombretop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codigotop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        cmdActualizarTop = New System.Windows.Forms.Button()
        Label16 = New System.Windows.Forms.Label()
        dtphastaTop = New System.Windows.Forms.DateTimePicker()
        Label10 = New System.Windows.Forms.Label()
        cmdSalirTop = New System.Windows.Forms.Button()
        dtpdesdeTop = New System.Windows.Forms.DateTimePicker()
        lblTopInfoServ = New System.Windows.Forms.Label()
        frInfoDinDep = New System.Windows.Forms.Panel()
        Button6 = New System.Windows.Forms.Button()
        lblinfoTarjetaRegalo = New System.Windows.Forms.Label()
        Button2 = New System.Windows.Forms.Button()
        lblNomCliDinDep = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        cmdFichaTecnica = New System.Windows.Forms.Button()
        cmd_Salir = New System.Windows.Forms.Button()
        frDindep = New System.Windows.Forms.Panel()
        cmdAddNuevoDeposito = New System.Windows.Forms.Button()
        txtValDinDep = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        cmd_TopClientes = New System.Windows.Forms.Button()
        frAbonoVenta = New System.Windows.Forms.Panel()
        Label25 = New System.Windows.Forms.Label()
        cmd_TopPacks = New System.Windows.Forms.Button()
        cmd_TopProductos = New System.Windows.Forms.Button()
        frDeuda = New System.Windows.Forms.Panel()
        txtImporteDeuda = New System.Windows.Forms.TextBox()
        Label17 = New System.Windows.Forms.Label()
        cmdClientesDeuda = New System.Windows.Forms.Button()
        lblNomClienteDeuda = New System.Windows.Forms.Label()
        cmd_TopServicios = New System.Windows.Forms.Button()
        cmdOpcionesCaja = New System.Windows.Forms.Button()
        cmd_Agenda = New System.Windows.Forms.Button()
        cmdTerminarVenta = New System.Windows.Forms.Button()
        cmd_Cajetin = New System.Windows.Forms.Button()
        fr_SeparacionH2 = New System.Windows.Forms.Panel()
        cmd_Borrar = New System.Windows.Forms.Button()
        fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Label11 = New System.Windows.Forms.Label()
        frCliente = New System.Windows.Forms.Panel()
        frObservaciones = New System.Windows.Forms.Panel()
        txtObservaciones = New System.Windows.Forms.TextBox()
        cmdNuevaObservacion = New System.Windows.Forms.Button()
        cmdModificarObservacion = New System.Windows.Forms.Button()
        lb_Observaciones = New System.Windows.Forms.DataGridView()
        gridConsumo = New System.Windows.Forms.DataGridView()
        numFac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fechaConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        itemconsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        empleadoconsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        precioconsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        caracteristicaventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tipo_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        unidades = New System.Windows.Forms.DataGridViewTextBoxColumn()
        cmdTerminarVentaCliente = New System.Windows.Forms.Button()
        cmdHistorialClinico = New System.Windows.Forms.Button()
        cmd_Consumo = New System.Windows.Forms.Button()
        cmd_Observaciones = New System.Windows.Forms.Button()
        cmdHistXFechas = New System.Windows.Forms.Button()
        cmdGenPresupuesto = New System.Windows.Forms.Button()
        cmdDescuentoXPorcentaje = New System.Windows.Forms.Button()
        cmdDescuentoXImporte = New System.Windows.Forms.Button()
        frGridTactil = New System.Windows.Forms.Panel()
        gridInfoTactil = New System.Windows.Forms.DataGridView()
        CodigoInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NombreInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        StockInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        PrecioInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ImpuestoInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fr_ItemsClasica = New System.Windows.Forms.Panel()
        gridItems = New System.Windows.Forms.DataGridView()
        codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombreserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        precioserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codclienteItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        imagen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        impuesto_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fr_ImagenEmp = New System.Windows.Forms.Panel()
        imgEmp = New System.Windows.Forms.PictureBox()
        frBusquedas = New System.Windows.Forms.Panel()
        Label8 = New System.Windows.Forms.Label()
        ct_buscar_n = New System.Windows.Forms.TextBox()
        ct_buscar_c = New System.Windows.Forms.TextBox()
        Label7 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        cmdNuevoCliente = New System.Windows.Forms.Button()
        cmdBuscar = New System.Windows.Forms.Button()
        CajaText_Pago = New System.Windows.Forms.TextBox()
        grid_Detalles = New System.Windows.Forms.DataGridView()
        codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        borrar_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        servido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tipo_venta_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        impuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tipoimpuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        presupuesto_item = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NumFacturaPack_Consumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        fr_ItemsTactil = New System.Windows.Forms.Panel()
        Panel4 = New System.Windows.Forms.Panel()
        Panel1 = New System.Windows.Forms.Panel()
        panelSecciones = New PanelTactil.PanelTactil()
        Label9 = New System.Windows.Forms.Label()
        Panel3 = New System.Windows.Forms.Panel()
        Label12 = New System.Windows.Forms.Label()
        lblInfoSeccion = New System.Windows.Forms.Label()
        PanelItems = New PanelTactil.PanelTactil()
        lblDescItem = New System.Windows.Forms.Label()
        cmdFamilias = New System.Windows.Forms.Button()
        cmdPack = New System.Windows.Forms.Button()
        cmdServicios = New System.Windows.Forms.Button()
        cmdProductos = New System.Windows.Forms.Button()
        Label2 = New System.Windows.Forms.Label()
        txtnomCliente = New System.Windows.Forms.TextBox()
        fr_SeparacionV = New System.Windows.Forms.Panel()
        cmdVerFichaCliente = New System.Windows.Forms.Button()
        HtmlHelpButton = New System.Windows.Forms.Button()
        cmd_Ayuda = New System.Windows.Forms.Button()
        cmdTarjetaRegalo = New System.Windows.Forms.Button()
        Button3 = New System.Windows.Forms.Button()
        Bandera = New System.Windows.Forms.PictureBox()
        Frame4 = New System.Windows.Forms.Panel()
        lbIdiomas = New System.Windows.Forms.ListBox()
        fr_Zoom4 = New System.Windows.Forms.Button()
        fr_Zoom3 = New System.Windows.Forms.Button()
        fr_Zoom2 = New System.Windows.Forms.Button()
        fr_Zoom1 = New System.Windows.Forms.Button()
        fr_cabecera = New System.Windows.Forms.Panel()
        lbl_Vista = New System.Windows.Forms.Button()
        Panel2 = New System.Windows.Forms.Panel()
        lblUltimaFactura = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        cmd_CambioEmpleado = New System.Windows.Forms.Button()
        cmd_VentasActivas = New System.Windows.Forms.Button()
        cmdNuevaVenta = New System.Windows.Forms.Button()
        dtpFechaVenta = New System.Windows.Forms.DateTimePicker()
        lblHora = New System.Windows.Forms.Label()
        Button1 = New System.Windows.Forms.Button()
        tmrEmpleado = New System.Windows.Forms.Timer(Me._components)
        tmrTop = New System.Windows.Forms.Timer(Me._components)
        tmrTopBaja = New System.Windows.Forms.Timer(Me._components)
        tmrfinDeuda = New System.Windows.Forms.Timer(Me._components)
        tmrModificarVenta = New System.Windows.Forms.Timer(Me._components)
        tmrHistorialConsumo = New System.Windows.Forms.Timer(Me._components)
        tmrMovInfoConsumo = New System.Windows.Forms.Timer(Me._components)
        tmrParpadeoInfoConsumos = New System.Windows.Forms.Timer(Me._components)
        tmrParpadeoTerminarVenta = New System.Windows.Forms.Timer(Me._components)
        tmrMovimientoItem = New System.Windows.Forms.Timer(Me._components)
        ChildPanel.SuspendLayout()
        frModificandoCerrada.SuspendLayout()
        frTerminarIngresoDeposito.SuspendLayout()
        frDescuento.SuspendLayout()
        fr_UltimaVenta.SuspendLayout()
        fr_SeparacionH5.SuspendLayout()
        frInfoConsumos.SuspendLayout()
        frModObsCaja.SuspendLayout()
        frModObs.SuspendLayout()
        frTop.SuspendLayout()
        CType(gridTops, System.ComponentModel.ISupportInitialize).BeginInit()
        frInfoDinDep.SuspendLayout()
        frDindep.SuspendLayout()
        frAbonoVenta.SuspendLayout()
        frDeuda.SuspendLayout()
        fr_SeparacionH1.SuspendLayout()
        frCliente.SuspendLayout()
        frObservaciones.SuspendLayout()
        CType(lb_Observaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(gridConsumo, System.ComponentModel.ISupportInitialize).BeginInit()
        frGridTactil.SuspendLayout()
        CType(gridInfoTactil, System.ComponentModel.ISupportInitialize).BeginInit()
        fr_ItemsClasica.SuspendLayout()
        CType(gridItems, System.ComponentModel.ISupportInitialize).BeginInit()
        fr_ImagenEmp.SuspendLayout()
        CType(imgEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        frBusquedas.SuspendLayout()
        CType(grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        fr_ItemsTactil.SuspendLayout()
        Panel1.SuspendLayout()
        Panel3.SuspendLayout()
        CType(Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Frame4.SuspendLayout()
        fr_cabecera.SuspendLayout()
        Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrHora
        '
        Me.tmrHora.Enabled = True
        Me.tmrHora.Interval = 1000
        '
        'ChildPanel
        '
        Me.ChildPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.ChildPanel.Controls.Add(Me.frModificandoCerrada)
        Me.ChildPanel.Controls.Add(Me.lblMovimiento)
        Me.ChildPanel.Controls.Add(Me.lbl_Empleado)
        Me.ChildPanel.Controls.Add(Me.frTerminarIngresoDeposito)
        Me.ChildPanel.Controls.Add(Me.frDescuento)
        Me.ChildPanel.Controls.Add(Me.fr_UltimaVenta)
        Me.ChildPanel.Controls.Add(Me.frInfoConsumos)
        Me.ChildPanel.Controls.Add(Me.frModObsCaja)
        Me.ChildPanel.Controls.Add(Me.frTop)
        Me.ChildPanel.Controls.Add(Me.frInfoDinDep)
        Me.ChildPanel.Controls.Add(Me.cmdFichaTecnica)
        Me.ChildPanel.Controls.Add(Me.cmd_Salir)
        Me.ChildPanel.Controls.Add(Me.frDindep)
        Me.ChildPanel.Controls.Add(Me.cmd_TopClientes)
        Me.ChildPanel.Controls.Add(Me.frAbonoVenta)
        Me.ChildPanel.Controls.Add(Me.cmd_TopPacks)
        Me.ChildPanel.Controls.Add(Me.cmd_TopProductos)
        Me.ChildPanel.Controls.Add(Me.frDeuda)
        Me.ChildPanel.Controls.Add(Me.cmd_TopServicios)
        Me.ChildPanel.Controls.Add(Me.cmdOpcionesCaja)
        Me.ChildPanel.Controls.Add(Me.cmd_Agenda)
        Me.ChildPanel.Controls.Add(Me.cmdTerminarVenta)
        Me.ChildPanel.Controls.Add(Me.cmd_Cajetin)
        Me.ChildPanel.Controls.Add(Me.fr_SeparacionH2)
        Me.ChildPanel.Controls.Add(Me.cmd_Borrar)
        Me.ChildPanel.Controls.Add(Me.fr_SeparacionH1)
        Me.ChildPanel.Controls.Add(Me.frCliente)
        Me.ChildPanel.Controls.Add(Me.cmdGenPresupuesto)
        Me.ChildPanel.Controls.Add(Me.cmdDescuentoXPorcentaje)
        Me.ChildPanel.Controls.Add(Me.cmdDescuentoXImporte)
        Me.ChildPanel.Controls.Add(Me.frGridTactil)
        Me.ChildPanel.Controls.Add(Me.fr_ItemsClasica)
        Me.ChildPanel.Controls.Add(Me.fr_ImagenEmp)
        Me.ChildPanel.Controls.Add(Me.frBusquedas)
        Me.ChildPanel.Controls.Add(Me.cmdNuevoCliente)
        Me.ChildPanel.Controls.Add(Me.cmdBuscar)
        Me.ChildPanel.Controls.Add(Me.CajaText_Pago)
        Me.ChildPanel.Controls.Add(Me.grid_Detalles)
        Me.ChildPanel.Controls.Add(Me.PictureBox1)
        Me.ChildPanel.Controls.Add(Me.fr_ItemsTactil)
        Me.ChildPanel.Controls.Add(Me.cmdFamilias)
        Me.ChildPanel.Controls.Add(Me.cmdPack)
        Me.ChildPanel.Controls.Add(Me.cmdServicios)
        Me.ChildPanel.Controls.Add(Me.cmdProductos)
        Me.ChildPanel.Controls.Add(Me.Label2)
        Me.ChildPanel.Controls.Add(Me.txtnomCliente)
        Me.ChildPanel.Controls.Add(Me.fr_SeparacionV)
        Me.ChildPanel.Controls.Add(Me.cmdVerFichaCliente)
        Me.ChildPanel.Controls.Add(Me.HtmlHelpButton)
        Me.ChildPanel.Controls.Add(Me.cmd_Ayuda)
        Me.ChildPanel.Controls.Add(Me.cmdTarjetaRegalo)
        Me.ChildPanel.Controls.Add(Me.Button3)
        resources.ApplyResources(Me.ChildPanel, "fr_Hijo")
        Me.ChildPanel.Name = "fr_Hijo"
        '
        'frModificandoCerrada
        '
        Me.frModificandoCerrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.frModificandoCerrada.Controls.Add(Me.txtFPagoMod)
        Me.frModificandoCerrada.Controls.Add(Me.txtFechaMod)
        Me.frModificandoCerrada.Controls.Add(Me.txtNumeroMod)
        Me.frModificandoCerrada.Controls.Add(Me.Label21)
        Me.frModificandoCerrada.Controls.Add(Me.Label20)
        Me.frModificandoCerrada.Controls.Add(Me.Label19)
        Me.frModificandoCerrada.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.frModificandoCerrada, "frModificandoCerrada")
        Me.frModificandoCerrada.Name = "frModificandoCerrada"
        '
        'txtFPagoMod
        '
        Me.txtFPagoMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtFPagoMod, "txtFPagoMod")
        Me.txtFPagoMod.Name = "txtFPagoMod"
        Me.txtFPagoMod.ReadOnly = True
        '
        'txtFechaMod
        '
        Me.txtFechaMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtFechaMod, "txtFechaMod")
        Me.txtFechaMod.Name = "txtFechaMod"
        Me.txtFechaMod.ReadOnly = True
        '
        'txtNumeroMod
        '
        Me.txtNumeroMod.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtNumeroMod, "txtNumeroMod")
        Me.txtNumeroMod.Name = "txtNumeroMod"
        Me.txtNumeroMod.ReadOnly = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.Name = "Label18"
        '
        'lblMovimiento
        '
        resources.ApplyResources(Me.lblMovimiento, "lblMovimiento")
        Me.lblMovimiento.BackColor = System.Drawing.Color.Transparent
        Me.lblMovimiento.ForeColor = System.Drawing.Color.White
        Me.lblMovimiento.Name = "lblMovimiento"
        '
        'lbl_Empleado
        '
        resources.ApplyResources(Me.lbl_Empleado, "lbl_Empleado")
        Me.lbl_Empleado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Empleado.ForeColor = System.Drawing.Color.White
        Me.lbl_Empleado.Name = "lbl_Empleado"
        '
        'frTerminarIngresoDeposito
        '
        Me.frTerminarIngresoDeposito.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.frTerminarIngresoDeposito.Controls.Add(Me.Button4)
        resources.ApplyResources(Me.frTerminarIngresoDeposito, "frTerminarIngresoDeposito")
        Me.frTerminarIngresoDeposito.Name = "frTerminarIngresoDeposito"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'frDescuento
        '
        Me.frDescuento.BackColor = System.Drawing.Color.Silver
        Me.frDescuento.Controls.Add(Me.Label30)
        Me.frDescuento.Controls.Add(Me.lblDescuento)
        Me.frDescuento.Controls.Add(Me.Label28)
        resources.ApplyResources(Me.frDescuento, "frDescuento")
        Me.frDescuento.Name = "frDescuento"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'lblDescuento
        '
        resources.ApplyResources(Me.lblDescuento, "lblDescuento")
        Me.lblDescuento.Name = "lblDescuento"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'fr_UltimaVenta
        '
        Me.fr_UltimaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.fr_UltimaVenta.Controls.Add(Me.fr_SeparacionH5)
        resources.ApplyResources(Me.fr_UltimaVenta, "fr_UltimaVenta")
        Me.fr_UltimaVenta.Name = "fr_UltimaVenta"
        '
        'fr_SeparacionH5
        '
        Me.fr_SeparacionH5.Controls.Add(Me.lblFormaPago)
        Me.fr_SeparacionH5.Controls.Add(Me.txtCambio)
        Me.fr_SeparacionH5.Controls.Add(Me.Label23)
        Me.fr_SeparacionH5.Controls.Add(Me.txtEntrega)
        Me.fr_SeparacionH5.Controls.Add(Me.Label24)
        Me.fr_SeparacionH5.Controls.Add(Me.txtTotal)
        Me.fr_SeparacionH5.Controls.Add(Me.Label26)
        Me.fr_SeparacionH5.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.fr_SeparacionH5, "fr_SeparacionH5")
        Me.fr_SeparacionH5.Name = "fr_SeparacionH5"
        '
        'lblFormaPago
        '
        Me.lblFormaPago.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblFormaPago, "lblFormaPago")
        Me.lblFormaPago.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblFormaPago.Name = "lblFormaPago"
        '
        'txtCambio
        '
        Me.txtCambio.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCambio, "txtCambio")
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.Name = "Label23"
        '
        'txtEntrega
        '
        Me.txtEntrega.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtEntrega, "txtEntrega")
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.ReadOnly = True
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.Name = "Label24"
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTotal, "txtTotal")
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.Name = "Label27"
        '
        'frInfoConsumos
        '
        Me.frInfoConsumos.Controls.Add(Me.cmdConsumoPackServ)
        Me.frInfoConsumos.Controls.Add(Me.cmdConsumoPackSpa)
        Me.frInfoConsumos.Controls.Add(Me.cmdConsumoBonos)
        resources.ApplyResources(Me.frInfoConsumos, "frInfoConsumos")
        Me.frInfoConsumos.Name = "frInfoConsumos"
        '
        'cmdConsumoPackServ
        '
        Me.cmdConsumoPackServ.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.cmdConsumoPackServ, "cmdConsumoPackServ")
        Me.cmdConsumoPackServ.Name = "cmdConsumoPackServ"
        Me.cmdConsumoPackServ.UseVisualStyleBackColor = False
        '
        'cmdConsumoPackSpa
        '
        Me.cmdConsumoPackSpa.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdConsumoPackSpa, "cmdConsumoPackSpa")
        Me.cmdConsumoPackSpa.Name = "cmdConsumoPackSpa"
        Me.cmdConsumoPackSpa.UseVisualStyleBackColor = False
        '
        'cmdConsumoBonos
        '
        Me.cmdConsumoBonos.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdConsumoBonos, "cmdConsumoBonos")
        Me.cmdConsumoBonos.Name = "cmdConsumoBonos"
        Me.cmdConsumoBonos.UseVisualStyleBackColor = False
        '
        'frModObsCaja
        '
        Me.frModObsCaja.Controls.Add(Me.frModObs)
        Me.frModObsCaja.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.frModObsCaja, "frModObsCaja")
        Me.frModObsCaja.Name = "frModObsCaja"
        '
        'frModObs
        '
        Me.frModObs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frModObs.Controls.Add(Me.txtobs)
        Me.frModObs.Controls.Add(Me.cmdCancelarMod)
        Me.frModObs.Controls.Add(Me.cmdAceptarMod)
        Me.frModObs.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.frModObs, "frModObs")
        Me.frModObs.Name = "frModObs"
        '
        'txtobs
        '
        Me.txtobs.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtobs, "txtobs")
        Me.txtobs.Name = "txtobs"
        '
        'cmdCancelarMod
        '
        Me.cmdCancelarMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarMod, "cmdCancelarMod")
        Me.cmdCancelarMod.Name = "cmdCancelarMod"
        Me.cmdCancelarMod.UseVisualStyleBackColor = False
        '
        'cmdAceptarMod
        '
        Me.cmdAceptarMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(162, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarMod, "cmdAceptarMod")
        Me.cmdAceptarMod.Name = "cmdAceptarMod"
        Me.cmdAceptarMod.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.Name = "Label15"
        '
        'frTop
        '
        Me.frTop.Controls.Add(Me.Label3)
        Me.frTop.Controls.Add(Me.lblTopInfoClientes)
        Me.frTop.Controls.Add(Me.lblTopInfoPacks)
        Me.frTop.Controls.Add(Me.lblTopInfoProductos)
        Me.frTop.Controls.Add(Me.gridTops)
        Me.frTop.Controls.Add(Me.cmdActualizarTop)
        Me.frTop.Controls.Add(Me.Label16)
        Me.frTop.Controls.Add(Me.dtphastaTop)
        Me.frTop.Controls.Add(Me.Label10)
        Me.frTop.Controls.Add(Me.cmdSalirTop)
        Me.frTop.Controls.Add(Me.dtpdesdeTop)
        Me.frTop.Controls.Add(Me.lblTopInfoServ)
        resources.ApplyResources(Me.frTop, "frTop")
        Me.frTop.Name = "frTop"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Name = "Label3"
        '
        'lblTopInfoClientes
        '
        resources.ApplyResources(Me.lblTopInfoClientes, "lblTopInfoClientes")
        Me.lblTopInfoClientes.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoClientes.Name = "lblTopInfoClientes"
        '
        'lblTopInfoPacks
        '
        resources.ApplyResources(Me.lblTopInfoPacks, "lblTopInfoPacks")
        Me.lblTopInfoPacks.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoPacks.Name = "lblTopInfoPacks"
        '
        'lblTopInfoProductos
        '
        resources.ApplyResources(Me.lblTopInfoProductos, "lblTopInfoProductos")
        Me.lblTopInfoProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.lblTopInfoProductos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoProductos.Name = "lblTopInfoProductos"
        '
        'gridTops
        '
        Me.gridTops.AllowUserToAddRows = False
        Me.gridTops.AllowUserToDeleteRows = False
        Me.gridTops.AllowUserToOrderColumns = True
        Me.gridTops.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridTops.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridTops.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTops.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.unidadesTop, Me.nombretop, Me.codigotop})
        resources.ApplyResources(Me.gridTops, "gridTops")
        Me.gridTops.Name = "gridTops"
        Me.gridTops.ReadOnly = True
        Me.gridTops.RowHeadersVisible = False
        '
        'unidadesTop
        '
        Me.unidadesTop.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidadesTop.DataPropertyName = "unidades"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.unidadesTop.DefaultCellStyle = DataGridViewCellStyle2
        Me.unidadesTop.FillWeight = 20.0!
        resources.ApplyResources(Me.unidadesTop, "unidadesTop")
        Me.unidadesTop.Name = "unidadesTop"
        Me.unidadesTop.ReadOnly = True
        '
        'nombretop
        '
        Me.nombretop.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombretop.DataPropertyName = "nombre"
        Me.nombretop.FillWeight = 40.0!
        resources.ApplyResources(Me.nombretop, "nombretop")
        Me.nombretop.Name = "nombretop"
        Me.nombretop.ReadOnly = True
        '
        'codigotop
        '
        Me.codigotop.DataPropertyName = "codigo"
        resources.ApplyResources(Me.codigotop, "codigotop")
        Me.codigotop.Name = "codigotop"
        Me.codigotop.ReadOnly = True
        '
        'cmdActualizarTop
        '
        Me.cmdActualizarTop.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdActualizarTop, "cmdActualizarTop")
        Me.cmdActualizarTop.Name = "cmdActualizarTop"
        Me.cmdActualizarTop.UseVisualStyleBackColor = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Name = "Label16"
        '
        'dtphastaTop
        '
        resources.ApplyResources(Me.dtphastaTop, "dtphastaTop")
        Me.dtphastaTop.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtphastaTop.Name = "dtphastaTop"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Name = "Label10"
        '
        'cmdSalirTop
        '
        Me.cmdSalirTop.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdSalirTop, "cmdSalirTop")
        Me.cmdSalirTop.Name = "cmdSalirTop"
        Me.cmdSalirTop.UseVisualStyleBackColor = False
        '
        'dtpdesdeTop
        '
        resources.ApplyResources(Me.dtpdesdeTop, "dtpdesdeTop")
        Me.dtpdesdeTop.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdesdeTop.Name = "dtpdesdeTop"
        '
        'lblTopInfoServ
        '
        resources.ApplyResources(Me.lblTopInfoServ, "lblTopInfoServ")
        Me.lblTopInfoServ.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopInfoServ.Name = "lblTopInfoServ"
        '
        'frInfoDinDep
        '
        Me.frInfoDinDep.Controls.Add(Me.Button6)
        Me.frInfoDinDep.Controls.Add(Me.lblinfoTarjetaRegalo)
        Me.frInfoDinDep.Controls.Add(Me.Button2)
        Me.frInfoDinDep.Controls.Add(Me.lblNomCliDinDep)
        Me.frInfoDinDep.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.frInfoDinDep, "frInfoDinDep")
        Me.frInfoDinDep.Name = "frInfoDinDep"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'lblinfoTarjetaRegalo
        '
        resources.ApplyResources(Me.lblinfoTarjetaRegalo, "lblinfoTarjetaRegalo")
        Me.lblinfoTarjetaRegalo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblinfoTarjetaRegalo.Name = "lblinfoTarjetaRegalo"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lblNomCliDinDep
        '
        resources.ApplyResources(Me.lblNomCliDinDep, "lblNomCliDinDep")
        Me.lblNomCliDinDep.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomCliDinDep.Name = "lblNomCliDinDep"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label22.Name = "Label22"
        '
        'cmdFichaTecnica
        '
        Me.cmdFichaTecnica.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdFichaTecnica, "cmdFichaTecnica")
        Me.cmdFichaTecnica.Name = "cmdFichaTecnica"
        Me.cmdFichaTecnica.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'frDindep
        '
        Me.frDindep.Controls.Add(Me.cmdAddNuevoDeposito)
        Me.frDindep.Controls.Add(Me.txtValDinDep)
        Me.frDindep.Controls.Add(Me.Label13)
        resources.ApplyResources(Me.frDindep, "frDindep")
        Me.frDindep.Name = "frDindep"
        '
        'cmdAddNuevoDeposito
        '
        Me.cmdAddNuevoDeposito.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdAddNuevoDeposito, "cmdAddNuevoDeposito")
        Me.cmdAddNuevoDeposito.Name = "cmdAddNuevoDeposito"
        Me.cmdAddNuevoDeposito.UseVisualStyleBackColor = False
        '
        'txtValDinDep
        '
        Me.txtValDinDep.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtValDinDep, "txtValDinDep")
        Me.txtValDinDep.Name = "txtValDinDep"
        Me.txtValDinDep.Tag = "valor_nuevo_deposito"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Name = "Label13"
        '
        'cmd_TopClientes
        '
        Me.cmd_TopClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopClientes, "cmd_TopClientes")
        Me.cmd_TopClientes.Name = "cmd_TopClientes"
        Me.cmd_TopClientes.UseVisualStyleBackColor = False
        '
        'frAbonoVenta
        '
        Me.frAbonoVenta.Controls.Add(Me.Label25)
        resources.ApplyResources(Me.frAbonoVenta, "frAbonoVenta")
        Me.frAbonoVenta.Name = "frAbonoVenta"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Name = "Label25"
        '
        'cmd_TopPacks
        '
        Me.cmd_TopPacks.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopPacks, "cmd_TopPacks")
        Me.cmd_TopPacks.Name = "cmd_TopPacks"
        Me.cmd_TopPacks.UseVisualStyleBackColor = False
        '
        'cmd_TopProductos
        '
        Me.cmd_TopProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopProductos, "cmd_TopProductos")
        Me.cmd_TopProductos.Name = "cmd_TopProductos"
        Me.cmd_TopProductos.UseVisualStyleBackColor = False
        '
        'frDeuda
        '
        Me.frDeuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.frDeuda.Controls.Add(Me.txtImporteDeuda)
        Me.frDeuda.Controls.Add(Me.Label17)
        Me.frDeuda.Controls.Add(Me.cmdClientesDeuda)
        Me.frDeuda.Controls.Add(Me.lblNomClienteDeuda)
        resources.ApplyResources(Me.frDeuda, "frDeuda")
        Me.frDeuda.Name = "frDeuda"
        '
        'txtImporteDeuda
        '
        Me.txtImporteDeuda.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtImporteDeuda, "txtImporteDeuda")
        Me.txtImporteDeuda.Name = "txtImporteDeuda"
        Me.txtImporteDeuda.ReadOnly = True
        Me.txtImporteDeuda.Tag = "valor_nuevo_deposito"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        '
        'cmdClientesDeuda
        '
        Me.cmdClientesDeuda.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdClientesDeuda, "cmdClientesDeuda")
        Me.cmdClientesDeuda.Name = "cmdClientesDeuda"
        Me.cmdClientesDeuda.UseVisualStyleBackColor = False
        '
        'lblNomClienteDeuda
        '
        Me.lblNomClienteDeuda.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblNomClienteDeuda, "lblNomClienteDeuda")
        Me.lblNomClienteDeuda.ForeColor = System.Drawing.Color.Black
        Me.lblNomClienteDeuda.Name = "lblNomClienteDeuda"
        '
        'cmd_TopServicios
        '
        Me.cmd_TopServicios.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_TopServicios, "cmd_TopServicios")
        Me.cmd_TopServicios.Name = "cmd_TopServicios"
        Me.cmd_TopServicios.UseVisualStyleBackColor = False
        '
        'cmdOpcionesCaja
        '
        Me.cmdOpcionesCaja.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.cmdOpcionesCaja, "cmdOpcionesCaja")
        Me.cmdOpcionesCaja.Name = "cmdOpcionesCaja"
        Me.cmdOpcionesCaja.UseVisualStyleBackColor = False
        '
        'cmd_Agenda
        '
        Me.cmd_Agenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_Agenda, "cmd_Agenda")
        Me.cmd_Agenda.Name = "cmd_Agenda"
        Me.cmd_Agenda.UseVisualStyleBackColor = False
        '
        'cmdTerminarVenta
        '
        Me.cmdTerminarVenta.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdTerminarVenta, "cmdTerminarVenta")
        Me.cmdTerminarVenta.Name = "cmdTerminarVenta"
        Me.cmdTerminarVenta.UseVisualStyleBackColor = False
        '
        'cmd_Cajetin
        '
        Me.cmd_Cajetin.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmd_Cajetin, "cmd_Cajetin")
        Me.cmd_Cajetin.Name = "cmd_Cajetin"
        Me.cmd_Cajetin.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH2, "fr_SeparacionH2")
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        '
        'cmd_Borrar
        '
        Me.cmd_Borrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_Borrar, "cmd_Borrar")
        Me.cmd_Borrar.Name = "cmd_Borrar"
        Me.cmd_Borrar.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'frCliente
        '
        Me.frCliente.Controls.Add(Me.frObservaciones)
        Me.frCliente.Controls.Add(Me.cmdTerminarVentaCliente)
        Me.frCliente.Controls.Add(Me.cmdHistorialClinico)
        Me.frCliente.Controls.Add(Me.cmd_Consumo)
        Me.frCliente.Controls.Add(Me.cmd_Observaciones)
        Me.frCliente.Controls.Add(Me.cmdHistXFechas)
        resources.ApplyResources(Me.frCliente, "frCliente")
        Me.frCliente.Name = "frCliente"
        '
        'frObservaciones
        '
        Me.frObservaciones.Controls.Add(Me.txtObservaciones)
        Me.frObservaciones.Controls.Add(Me.cmdNuevaObservacion)
        Me.frObservaciones.Controls.Add(Me.cmdModificarObservacion)
        Me.frObservaciones.Controls.Add(Me.lb_Observaciones)
        Me.frObservaciones.Controls.Add(Me.gridConsumo)
        resources.ApplyResources(Me.frObservaciones, "frObservaciones")
        Me.frObservaciones.Name = "frObservaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.txtObservaciones.Name = "txtObservaciones"
        '
        'cmdNuevaObservacion
        '
        Me.cmdNuevaObservacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(162, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevaObservacion, "cmdNuevaObservacion")
        Me.cmdNuevaObservacion.Name = "cmdNuevaObservacion"
        Me.cmdNuevaObservacion.UseVisualStyleBackColor = False
        '
        'cmdModificarObservacion
        '
        Me.cmdModificarObservacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(162, Byte), Integer))
        resources.ApplyResources(Me.cmdModificarObservacion, "cmdModificarObservacion")
        Me.cmdModificarObservacion.Name = "cmdModificarObservacion"
        Me.cmdModificarObservacion.UseVisualStyleBackColor = False
        '
        'lb_Observaciones
        '
        Me.lb_Observaciones.BackgroundColor = System.Drawing.Color.White
        Me.lb_Observaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lb_Observaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lb_Observaciones.GridColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lb_Observaciones, "lb_Observaciones")
        Me.lb_Observaciones.MultiSelect = False
        Me.lb_Observaciones.Name = "lb_Observaciones"
        Me.lb_Observaciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'gridConsumo
        '
        Me.gridConsumo.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridConsumo.AllowUserToAddRows = False
        Me.gridConsumo.AllowUserToDeleteRows = False
        Me.gridConsumo.AllowUserToOrderColumns = True
        Me.gridConsumo.AllowUserToResizeColumns = False
        Me.gridConsumo.AllowUserToResizeRows = False
        Me.gridConsumo.BackgroundColor = System.Drawing.Color.White
        Me.gridConsumo.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridConsumo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridConsumo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridConsumo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numFac, Me.fechaConsumo, Me.itemconsumo, Me.empleadoconsumo, Me.precioconsumo, Me.pago, Me.caracteristicaventa, Me.tipo_venta, Me.unidades})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridConsumo.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.gridConsumo, "gridConsumo")
        Me.gridConsumo.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridConsumo.MultiSelect = False
        Me.gridConsumo.Name = "gridConsumo"
        Me.gridConsumo.ReadOnly = True
        Me.gridConsumo.RowHeadersVisible = False
        Me.gridConsumo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'numFac
        '
        Me.numFac.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.numFac.DataPropertyName = "numFac"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.numFac.DefaultCellStyle = DataGridViewCellStyle5
        Me.numFac.FillWeight = 30.0!
        resources.ApplyResources(Me.numFac, "numFac")
        Me.numFac.Name = "numFac"
        Me.numFac.ReadOnly = True
        '
        'fechaConsumo
        '
        Me.fechaConsumo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.fechaConsumo.DataPropertyName = "fecha"
        resources.ApplyResources(Me.fechaConsumo, "fechaConsumo")
        Me.fechaConsumo.Name = "fechaConsumo"
        Me.fechaConsumo.ReadOnly = True
        '
        'itemconsumo
        '
        Me.itemconsumo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.itemconsumo.DataPropertyName = "item"
        Me.itemconsumo.FillWeight = 80.0!
        resources.ApplyResources(Me.itemconsumo, "itemconsumo")
        Me.itemconsumo.Name = "itemconsumo"
        Me.itemconsumo.ReadOnly = True
        '
        'empleadoconsumo
        '
        Me.empleadoconsumo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.empleadoconsumo.DataPropertyName = "nomempleado"
        Me.empleadoconsumo.FillWeight = 80.0!
        resources.ApplyResources(Me.empleadoconsumo, "empleadoconsumo")
        Me.empleadoconsumo.Name = "empleadoconsumo"
        Me.empleadoconsumo.ReadOnly = True
        '
        'precioconsumo
        '
        Me.precioconsumo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precioconsumo.DataPropertyName = "precio"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.precioconsumo.DefaultCellStyle = DataGridViewCellStyle6
        Me.precioconsumo.FillWeight = 35.0!
        resources.ApplyResources(Me.precioconsumo, "precioconsumo")
        Me.precioconsumo.Name = "precioconsumo"
        Me.precioconsumo.ReadOnly = True
        '
        'pago
        '
        Me.pago.DataPropertyName = "pago"
        resources.ApplyResources(Me.pago, "pago")
        Me.pago.Name = "pago"
        Me.pago.ReadOnly = True
        '
        'caracteristicaventa
        '
        Me.caracteristicaventa.DataPropertyName = "caracteristicaventa"
        resources.ApplyResources(Me.caracteristicaventa, "caracteristicaventa")
        Me.caracteristicaventa.Name = "caracteristicaventa"
        Me.caracteristicaventa.ReadOnly = True
        '
        'tipo_venta
        '
        Me.tipo_venta.DataPropertyName = "tipo_venta"
        resources.ApplyResources(Me.tipo_venta, "tipo_venta")
        Me.tipo_venta.Name = "tipo_venta"
        Me.tipo_venta.ReadOnly = True
        '
        'unidades
        '
        Me.unidades.DataPropertyName = "unidades"
        resources.ApplyResources(Me.unidades, "unidades")
        Me.unidades.Name = "unidades"
        Me.unidades.ReadOnly = True
        '
        'cmdTerminarVentaCliente
        '
        Me.cmdTerminarVentaCliente.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdTerminarVentaCliente, "cmdTerminarVentaCliente")
        Me.cmdTerminarVentaCliente.Name = "cmdTerminarVentaCliente"
        Me.cmdTerminarVentaCliente.UseVisualStyleBackColor = False
        '
        'cmdHistorialClinico
        '
        Me.cmdHistorialClinico.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdHistorialClinico, "cmdHistorialClinico")
        Me.cmdHistorialClinico.Name = "cmdHistorialClinico"
        Me.cmdHistorialClinico.UseVisualStyleBackColor = False
        '
        'cmd_Consumo
        '
        Me.cmd_Consumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_Consumo, "cmd_Consumo")
        Me.cmd_Consumo.Name = "cmd_Consumo"
        Me.cmd_Consumo.UseVisualStyleBackColor = False
        '
        'cmd_Observaciones
        '
        Me.cmd_Observaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmd_Observaciones, "cmd_Observaciones")
        Me.cmd_Observaciones.Name = "cmd_Observaciones"
        Me.cmd_Observaciones.UseVisualStyleBackColor = False
        '
        'cmdHistXFechas
        '
        Me.cmdHistXFechas.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmdHistXFechas, "cmdHistXFechas")
        Me.cmdHistXFechas.Name = "cmdHistXFechas"
        Me.cmdHistXFechas.UseVisualStyleBackColor = False
        '
        'cmdGenPresupuesto
        '
        Me.cmdGenPresupuesto.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdGenPresupuesto, "cmdGenPresupuesto")
        Me.cmdGenPresupuesto.Name = "cmdGenPresupuesto"
        Me.cmdGenPresupuesto.UseVisualStyleBackColor = False
        '
        'cmdDescuentoXPorcentaje
        '
        Me.cmdDescuentoXPorcentaje.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmdDescuentoXPorcentaje, "cmdDescuentoXPorcentaje")
        Me.cmdDescuentoXPorcentaje.Name = "cmdDescuentoXPorcentaje"
        Me.cmdDescuentoXPorcentaje.UseVisualStyleBackColor = False
        '
        'cmdDescuentoXImporte
        '
        Me.cmdDescuentoXImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmdDescuentoXImporte, "cmdDescuentoXImporte")
        Me.cmdDescuentoXImporte.Name = "cmdDescuentoXImporte"
        Me.cmdDescuentoXImporte.UseVisualStyleBackColor = False
        '
        'frGridTactil
        '
        Me.frGridTactil.Controls.Add(Me.gridInfoTactil)
        resources.ApplyResources(Me.frGridTactil, "frGridTactil")
        Me.frGridTactil.Name = "frGridTactil"
        '
        'gridInfoTactil
        '
        Me.gridInfoTactil.AllowUserToAddRows = False
        Me.gridInfoTactil.AllowUserToDeleteRows = False
        Me.gridInfoTactil.AllowUserToResizeColumns = False
        Me.gridInfoTactil.AllowUserToResizeRows = False
        Me.gridInfoTactil.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridInfoTactil.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.gridInfoTactil.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInfoTactil.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridInfoTactil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridInfoTactil.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoInfo, Me.NombreInfo, Me.StockInfo, Me.PrecioInfo, Me.ImpuestoInfo})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInfoTactil.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.gridInfoTactil, "gridInfoTactil")
        Me.gridInfoTactil.Name = "gridInfoTactil"
        Me.gridInfoTactil.ReadOnly = True
        Me.gridInfoTactil.RowHeadersVisible = False
        '
        'CodigoInfo
        '
        Me.CodigoInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodigoInfo.FillWeight = 20.0!
        resources.ApplyResources(Me.CodigoInfo, "CodigoInfo")
        Me.CodigoInfo.Name = "CodigoInfo"
        Me.CodigoInfo.ReadOnly = True
        '
        'NombreInfo
        '
        Me.NombreInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NombreInfo.DefaultCellStyle = DataGridViewCellStyle9
        Me.NombreInfo.FillWeight = 50.0!
        resources.ApplyResources(Me.NombreInfo, "NombreInfo")
        Me.NombreInfo.Name = "NombreInfo"
        Me.NombreInfo.ReadOnly = True
        '
        'StockInfo
        '
        Me.StockInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.StockInfo.FillWeight = 20.0!
        resources.ApplyResources(Me.StockInfo, "StockInfo")
        Me.StockInfo.Name = "StockInfo"
        Me.StockInfo.ReadOnly = True
        '
        'PrecioInfo
        '
        Me.PrecioInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PrecioInfo.FillWeight = 20.0!
        resources.ApplyResources(Me.PrecioInfo, "PrecioInfo")
        Me.PrecioInfo.Name = "PrecioInfo"
        Me.PrecioInfo.ReadOnly = True
        '
        'ImpuestoInfo
        '
        Me.ImpuestoInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ImpuestoInfo.FillWeight = 20.0!
        resources.ApplyResources(Me.ImpuestoInfo, "ImpuestoInfo")
        Me.ImpuestoInfo.Name = "ImpuestoInfo"
        Me.ImpuestoInfo.ReadOnly = True
        '
        'fr_ItemsClasica
        '
        Me.fr_ItemsClasica.Controls.Add(Me.gridItems)
        resources.ApplyResources(Me.fr_ItemsClasica, "fr_ItemsClasica")
        Me.fr_ItemsClasica.Name = "fr_ItemsClasica"
        '
        'gridItems
        '
        Me.gridItems.AllowUserToAddRows = False
        Me.gridItems.AllowUserToDeleteRows = False
        Me.gridItems.AllowUserToOrderColumns = True
        Me.gridItems.AllowUserToResizeColumns = False
        Me.gridItems.AllowUserToResizeRows = False
        Me.gridItems.BackgroundColor = System.Drawing.Color.White
        Me.gridItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.nombreserv, Me.precioserv, Me.codclienteItem, Me.imagen, Me.colColor, Me.iva, Me.impuesto_2, Me.stock})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridItems.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.gridItems, "gridItems")
        Me.gridItems.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridItems.MultiSelect = False
        Me.gridItems.Name = "gridItems"
        Me.gridItems.ReadOnly = True
        Me.gridItems.RowHeadersVisible = False
        Me.gridItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'codigo
        '
        Me.codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo.DataPropertyName = "codigo"
        resources.ApplyResources(Me.codigo, "codigo")
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        '
        'nombreserv
        '
        Me.nombreserv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombreserv.DataPropertyName = "nombre"
        Me.nombreserv.FillWeight = 50.0!
        resources.ApplyResources(Me.nombreserv, "nombreserv")
        Me.nombreserv.Name = "nombreserv"
        Me.nombreserv.ReadOnly = True
        '
        'precioserv
        '
        Me.precioserv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precioserv.DataPropertyName = "precio"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.precioserv.DefaultCellStyle = DataGridViewCellStyle11
        Me.precioserv.FillWeight = 20.0!
        resources.ApplyResources(Me.precioserv, "precioserv")
        Me.precioserv.Name = "precioserv"
        Me.precioserv.ReadOnly = True
        '
        'codclienteItem
        '
        Me.codclienteItem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codclienteItem.DataPropertyName = "codclienteItem"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.codclienteItem.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.codclienteItem, "codclienteItem")
        Me.codclienteItem.Name = "codclienteItem"
        Me.codclienteItem.ReadOnly = True
        '
        'imagen
        '
        Me.imagen.DataPropertyName = "imagen"
        resources.ApplyResources(Me.imagen, "imagen")
        Me.imagen.Name = "imagen"
        Me.imagen.ReadOnly = True
        '
        'color
        '
        Me.colColor.DataPropertyName = "color"
        resources.ApplyResources(Me.colColor, "color")
        Me.colColor.Name = "color"
        Me.colColor.ReadOnly = True
        '
        'iva
        '
        Me.iva.DataPropertyName = "iva"
        resources.ApplyResources(Me.iva, "iva")
        Me.iva.Name = "iva"
        Me.iva.ReadOnly = True
        '
        'impuesto_2
        '
        Me.impuesto_2.DataPropertyName = "impuesto_2"
        resources.ApplyResources(Me.impuesto_2, "impuesto_2")
        Me.impuesto_2.Name = "impuesto_2"
        Me.impuesto_2.ReadOnly = True
        '
        'stock
        '
        Me.stock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.stock.DataPropertyName = "stock"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.stock.DefaultCellStyle = DataGridViewCellStyle13
        Me.stock.FillWeight = 20.0!
        resources.ApplyResources(Me.stock, "stock")
        Me.stock.Name = "stock"
        Me.stock.ReadOnly = True
        '
        'fr_ImagenEmp
        '
        Me.fr_ImagenEmp.BackColor = System.Drawing.Color.Transparent
        Me.fr_ImagenEmp.Controls.Add(Me.imgEmp)
        resources.ApplyResources(Me.fr_ImagenEmp, "fr_ImagenEmp")
        Me.fr_ImagenEmp.Name = "fr_ImagenEmp"
        '
        'imgEmp
        '
        resources.ApplyResources(Me.imgEmp, "imgEmp")
        Me.imgEmp.Name = "imgEmp"
        Me.imgEmp.TabStop = False
        '
        'frBusquedas
        '
        Me.frBusquedas.Controls.Add(Me.Label8)
        Me.frBusquedas.Controls.Add(Me.ct_buscar_n)
        Me.frBusquedas.Controls.Add(Me.ct_buscar_c)
        Me.frBusquedas.Controls.Add(Me.Label7)
        Me.frBusquedas.Controls.Add(Me.Label6)
        Me.frBusquedas.Controls.Add(Me.Label5)
        Me.frBusquedas.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.frBusquedas, "frBusquedas")
        Me.frBusquedas.Name = "frBusquedas"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Name = "Label8"
        '
        'ct_buscar_n
        '
        Me.ct_buscar_n.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ct_buscar_n, "ct_buscar_n")
        Me.ct_buscar_n.Name = "ct_buscar_n"
        '
        'ct_buscar_c
        '
        Me.ct_buscar_c.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ct_buscar_c, "ct_buscar_c")
        Me.ct_buscar_c.Name = "ct_buscar_c"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Name = "Label4"
        '
        'cmdNuevoCliente
        '
        Me.cmdNuevoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(162, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevoCliente, "cmdNuevoCliente")
        Me.cmdNuevoCliente.Name = "cmdNuevoCliente"
        Me.cmdNuevoCliente.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.cmdBuscar, "cmdBuscar")
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'CajaText_Pago
        '
        Me.CajaText_Pago.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.CajaText_Pago, "CajaText_Pago")
        Me.CajaText_Pago.Name = "CajaText_Pago"
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo_item, Me.nombre_item, Me.precio_unit_item, Me.nomempleado_item, Me.unidades_item, Me.Precio, Me.Num_Factura, Me.descuento_item, Me.recargo_item, Me.borrar_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.tipo_venta_item, Me.codfamilia_item, Me.tienda, Me.impuesto_2_item, Me.tipoimpuesto_2_item, Me.presupuesto_item, Me.indice_item, Me.NumFacturaPack_Consumo})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle15
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_Detalles, "grid_Detalles")
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo_item.DataPropertyName = "codigo"
        resources.ApplyResources(Me.codigo_item, "codigo_item")
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre_item.DataPropertyName = "item"
        resources.ApplyResources(Me.nombre_item, "nombre_item")
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item.DataPropertyName = "precio_unitario"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle16
        Me.precio_unit_item.FillWeight = 30.0!
        resources.ApplyResources(Me.precio_unit_item, "precio_unit_item")
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item.DataPropertyName = "nomempleado"
        resources.ApplyResources(Me.nomempleado_item, "nomempleado_item")
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item.DataPropertyName = "unidades"
        Me.unidades_item.FillWeight = 30.0!
        resources.ApplyResources(Me.unidades_item, "unidades_item")
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Precio.DataPropertyName = "precio"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle17
        Me.Precio.FillWeight = 30.0!
        resources.ApplyResources(Me.Precio, "Precio")
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Num_Factura.DataPropertyName = "num_factura"
        resources.ApplyResources(Me.Num_Factura, "Num_Factura")
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item.DataPropertyName = "descuento_porcentaje"
        resources.ApplyResources(Me.descuento_item, "descuento_item")
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item.DataPropertyName = "recargo_item"
        resources.ApplyResources(Me.recargo_item, "recargo_item")
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        '
        'borrar_item
        '
        Me.borrar_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.borrar_item.DataPropertyName = "borrar_item"
        resources.ApplyResources(Me.borrar_item, "borrar_item")
        Me.borrar_item.Name = "borrar_item"
        Me.borrar_item.ReadOnly = True
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ProductoDeMenu.DataPropertyName = "Menu"
        resources.ApplyResources(Me.ProductoDeMenu, "ProductoDeMenu")
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Menu_item.DataPropertyName = "plato_de_menu"
        resources.ApplyResources(Me.Menu_item, "Menu_item")
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodMenu_item.DataPropertyName = "codigo_menu"
        resources.ApplyResources(Me.CodMenu_item, "CodMenu_item")
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item.DataPropertyName = "impuesto"
        resources.ApplyResources(Me.impuesto_item, "impuesto_item")
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido.DataPropertyName = "servido"
        resources.ApplyResources(Me.servido, "servido")
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item.DataPropertyName = "tipo_impuesto"
        resources.ApplyResources(Me.tipoimpuesto_item, "tipoimpuesto_item")
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item.DataPropertyName = "codempleado"
        resources.ApplyResources(Me.codempleado_item, "codempleado_item")
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        '
        'tipo_venta_item
        '
        Me.tipo_venta_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item.DataPropertyName = "tipo_venta"
        resources.ApplyResources(Me.tipo_venta_item, "tipo_venta_item")
        Me.tipo_venta_item.Name = "tipo_venta_item"
        Me.tipo_venta_item.ReadOnly = True
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item.DataPropertyName = "codfamilia"
        resources.ApplyResources(Me.codfamilia_item, "codfamilia_item")
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        '
        'tienda
        '
        Me.tienda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tienda.DataPropertyName = "tienda"
        resources.ApplyResources(Me.tienda, "tienda")
        Me.tienda.Name = "tienda"
        Me.tienda.ReadOnly = True
        '
        'impuesto_2_item
        '
        Me.impuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item.DataPropertyName = "impuesto_2"
        resources.ApplyResources(Me.impuesto_2_item, "impuesto_2_item")
        Me.impuesto_2_item.Name = "impuesto_2_item"
        Me.impuesto_2_item.ReadOnly = True
        '
        'tipoimpuesto_2_item
        '
        Me.tipoimpuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item.DataPropertyName = "tipo_impuesto_2"
        resources.ApplyResources(Me.tipoimpuesto_2_item, "tipoimpuesto_2_item")
        Me.tipoimpuesto_2_item.Name = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item.ReadOnly = True
        '
        'presupuesto_item
        '
        Me.presupuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.presupuesto_item.DataPropertyName = "presupuesto_item"
        resources.ApplyResources(Me.presupuesto_item, "presupuesto_item")
        Me.presupuesto_item.Name = "presupuesto_item"
        Me.presupuesto_item.ReadOnly = True
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item.DataPropertyName = "indice_item"
        resources.ApplyResources(Me.indice_item, "indice_item")
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        '
        'NumFacturaPack_Consumo
        '
        Me.NumFacturaPack_Consumo.DataPropertyName = "NumFacturaPack_Consumo"
        resources.ApplyResources(Me.NumFacturaPack_Consumo, "NumFacturaPack_Consumo")
        Me.NumFacturaPack_Consumo.Name = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.ReadOnly = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'fr_ItemsTactil
        '
        Me.fr_ItemsTactil.Controls.Add(Me.Panel4)
        Me.fr_ItemsTactil.Controls.Add(Me.Panel1)
        Me.fr_ItemsTactil.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.fr_ItemsTactil, "fr_ItemsTactil")
        Me.fr_ItemsTactil.Name = "fr_ItemsTactil"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.panelSecciones)
        Me.Panel1.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'panelSecciones
        '
        Me.panelSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.panelSecciones.ColorActivado = True
        Me.panelSecciones.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.panelSecciones.ColorVisible = True
        Me.panelSecciones.FlechaDerVisible = True
        Me.panelSecciones.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelSecciones, "panelSecciones")
        Me.panelSecciones.MovimientoActivado = True
        Me.panelSecciones.MovimientoVisible = True
        Me.panelSecciones.Name = "panelSecciones"
        Me.panelSecciones.NumColumnasPanelInterno = 4
        Me.panelSecciones.NumFilasPanelInterno = 2
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Name = "Label9"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblInfoSeccion)
        Me.Panel3.Controls.Add(Me.PanelItems)
        Me.Panel3.Controls.Add(Me.lblDescItem)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Name = "Label12"
        '
        'lblInfoSeccion
        '
        resources.ApplyResources(Me.lblInfoSeccion, "lblInfoSeccion")
        Me.lblInfoSeccion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoSeccion.Name = "lblInfoSeccion"
        Me.lblInfoSeccion.Tag = "valor_nuevo_deposito"
        '
        'PanelItems
        '
        Me.PanelItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.PanelItems.ColorActivado = True
        Me.PanelItems.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.PanelItems.ColorVisible = True
        Me.PanelItems.FlechaDerVisible = True
        Me.PanelItems.FlechaIzqVisible = True
        resources.ApplyResources(Me.PanelItems, "PanelItems")
        Me.PanelItems.MovimientoActivado = True
        Me.PanelItems.MovimientoVisible = True
        Me.PanelItems.Name = "PanelItems"
        Me.PanelItems.NumColumnasPanelInterno = 4
        Me.PanelItems.NumFilasPanelInterno = 2
        '
        'lblDescItem
        '
        resources.ApplyResources(Me.lblDescItem, "lblDescItem")
        Me.lblDescItem.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblDescItem.Name = "lblDescItem"
        '
        'cmdFamilias
        '
        Me.cmdFamilias.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdFamilias, "cmdFamilias")
        Me.cmdFamilias.Name = "cmdFamilias"
        Me.cmdFamilias.UseVisualStyleBackColor = False
        '
        'cmdPack
        '
        Me.cmdPack.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdPack, "cmdPack")
        Me.cmdPack.Name = "cmdPack"
        Me.cmdPack.UseVisualStyleBackColor = False
        '
        'cmdServicios
        '
        Me.cmdServicios.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdServicios, "cmdServicios")
        Me.cmdServicios.Name = "cmdServicios"
        Me.cmdServicios.UseVisualStyleBackColor = False
        '
        'cmdProductos
        '
        Me.cmdProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(87, Byte), Integer))
        resources.ApplyResources(Me.cmdProductos, "cmdProductos")
        Me.cmdProductos.Name = "cmdProductos"
        Me.cmdProductos.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'txtnomCliente
        '
        Me.txtnomCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtnomCliente, "txtnomCliente")
        Me.txtnomCliente.Name = "txtnomCliente"
        Me.txtnomCliente.Tag = "Cliente"
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV, "fr_SeparacionV")
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        '
        'cmdVerFichaCliente
        '
        Me.cmdVerFichaCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.cmdVerFichaCliente, "cmdVerFichaCliente")
        Me.cmdVerFichaCliente.Name = "cmdVerFichaCliente"
        Me.cmdVerFichaCliente.UseVisualStyleBackColor = False
        '
        'HtmlHelpButton
        '
        Me.HtmlHelpButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.HtmlHelpButton, "cmdAyudaHtml")
        Me.HtmlHelpButton.Name = "cmdAyudaHtml"
        Me.HtmlHelpButton.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmdTarjetaRegalo
        '
        Me.cmdTarjetaRegalo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdTarjetaRegalo, "cmdTarjetaRegalo")
        Me.cmdTarjetaRegalo.Name = "cmdTarjetaRegalo"
        Me.cmdTarjetaRegalo.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.Name = "Frame4"
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.lbIdiomas, "lbIdiomas")
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Name = "lbIdiomas"
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.fr_Zoom4, "fr_Zoom4")
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.fr_Zoom3, "fr_Zoom3")
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.fr_Zoom2, "fr_Zoom2")
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.fr_Zoom1, "fr_Zoom1")
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lbl_Vista)
        Me.fr_cabecera.Controls.Add(Me.Panel2)
        Me.fr_cabecera.Controls.Add(Me.ChildPanel)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'lbl_Vista
        '
        Me.lbl_Vista.BackColor = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(112, Byte), Integer))
        resources.ApplyResources(Me.lbl_Vista, "lbl_Vista")
        Me.lbl_Vista.Name = "lbl_Vista"
        Me.lbl_Vista.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblUltimaFactura)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cmd_CambioEmpleado)
        Me.Panel2.Controls.Add(Me.cmd_VentasActivas)
        Me.Panel2.Controls.Add(Me.cmdNuevaVenta)
        Me.Panel2.Controls.Add(Me.dtpFechaVenta)
        Me.Panel2.Controls.Add(Me.lblHora)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Frame4)
        Me.Panel2.Controls.Add(Me.Bandera)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'lblUltimaFactura
        '
        resources.ApplyResources(Me.lblUltimaFactura, "lblUltimaFactura")
        Me.lblUltimaFactura.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblUltimaFactura.Name = "lblUltimaFactura"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        '
        'cmd_CambioEmpleado
        '
        Me.cmd_CambioEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(184, Byte), Integer))
        resources.ApplyResources(Me.cmd_CambioEmpleado, "cmd_CambioEmpleado")
        Me.cmd_CambioEmpleado.Name = "cmd_CambioEmpleado"
        Me.cmd_CambioEmpleado.UseVisualStyleBackColor = False
        '
        'cmd_VentasActivas
        '
        Me.cmd_VentasActivas.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(184, Byte), Integer))
        resources.ApplyResources(Me.cmd_VentasActivas, "cmd_VentasActivas")
        Me.cmd_VentasActivas.Name = "cmd_VentasActivas"
        Me.cmd_VentasActivas.UseVisualStyleBackColor = False
        '
        'cmdNuevaVenta
        '
        Me.cmdNuevaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(184, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevaVenta, "cmdNuevaVenta")
        Me.cmdNuevaVenta.Name = "cmdNuevaVenta"
        Me.cmdNuevaVenta.UseVisualStyleBackColor = False
        '
        'dtpFechaVenta
        '
        resources.ApplyResources(Me.dtpFechaVenta, "dtpFechaVenta")
        Me.dtpFechaVenta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaVenta.Name = "dtpFechaVenta"
        '
        'lblHora
        '
        resources.ApplyResources(Me.lblHora, "lblHora")
        Me.lblHora.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblHora.Name = "lblHora"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tmrEmpleado
        '
        Me.tmrEmpleado.Interval = 5
        '
        'tmrTop
        '
        Me.tmrTop.Interval = 15
        '
        'tmrTopBaja
        '
        Me.tmrTopBaja.Interval = 15
        '
        'tmrfinDeuda
        '
        Me.tmrfinDeuda.Interval = 15
        '
        'tmrModificarVenta
        '
        Me.tmrModificarVenta.Interval = 15
        '
        'tmrHistorialConsumo
        '
        Me.tmrHistorialConsumo.Interval = 5
        '
        'tmrMovInfoConsumo
        '
        Me.tmrMovInfoConsumo.Interval = 50
        '
        'tmrParpadeoInfoConsumos
        '
        Me.tmrParpadeoInfoConsumos.Interval = 450
        '
        'tmrParpadeoTerminarVenta
        '
        Me.tmrParpadeoTerminarVenta.Interval = 450
        '
        'tmrMovimientoItem
        '
        Me.tmrMovimientoItem.Interval = 200
        '
        'frm_Caja
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_Caja"
        Me.ChildPanel.ResumeLayout(False)
        Me.ChildPanel.PerformLayout()
        Me.frModificandoCerrada.ResumeLayout(False)
        Me.frModificandoCerrada.PerformLayout()
        Me.frTerminarIngresoDeposito.ResumeLayout(False)
        Me.frDescuento.ResumeLayout(False)
        Me.fr_UltimaVenta.ResumeLayout(False)
        Me.fr_SeparacionH5.ResumeLayout(False)
        Me.fr_SeparacionH5.PerformLayout()
        Me.frInfoConsumos.ResumeLayout(False)
        Me.frModObsCaja.ResumeLayout(False)
        Me.frModObsCaja.PerformLayout()
        Me.frModObs.ResumeLayout(False)
        Me.frModObs.PerformLayout()
        Me.frTop.ResumeLayout(False)
        Me.frTop.PerformLayout()
        CType(gridTops, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frInfoDinDep.ResumeLayout(False)
        Me.frDindep.ResumeLayout(False)
        Me.frDindep.PerformLayout()
        Me.frAbonoVenta.ResumeLayout(False)
        Me.frDeuda.ResumeLayout(False)
        Me.frDeuda.PerformLayout()
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.fr_SeparacionH1.PerformLayout()
        Me.frCliente.ResumeLayout(False)
        Me.frObservaciones.ResumeLayout(False)
        Me.frObservaciones.PerformLayout()
        CType(lb_Observaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gridConsumo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frGridTactil.ResumeLayout(False)
        CType(gridInfoTactil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_ItemsClasica.ResumeLayout(False)
        CType(gridItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_ImagenEmp.ResumeLayout(False)
        CType(imgEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frBusquedas.ResumeLayout(False)
        Me.frBusquedas.PerformLayout()
        CType(grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_ItemsTactil.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
