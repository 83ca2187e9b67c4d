Partial Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientesConDeuda))
        Dim DataGridViewCellStyle456 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle457 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle458 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle459 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle460 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle461 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle462 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle463 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle464 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle465 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle466 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle467 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle468 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle469 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle470 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle471 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.frModificarImporte = New System.Windows.Forms.Panel()
        Me.lblInfoEliminar = New System.Windows.Forms.Label()
        Me.cmdAceptarImporte = New System.Windows.Forms.Button()
        Me.cmdCancelarImporte = New System.Windows.Forms.Button()
        Me.frNuevoImporte = New System.Windows.Forms.Panel()
        Me.txtImporteNuevo = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtPagado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFactura = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNomClienteMod = New System.Windows.Forms.Label()
        Me.lblInfoModificar = New System.Windows.Forms.Label()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.frPagos = New System.Windows.Forms.Panel()
        Me.cmdCobro = New System.Windows.Forms.Button()
        Me.txtPendientePago = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridPagos = New System.Windows.Forms.DataGridView()
        Me.fechapago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importePagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empleadoPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.formaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codempleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modificar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Eliminar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Reimprimir = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frMotivos = New System.Windows.Forms.Panel()
        Me.grid_Motivos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Motivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmpleadoMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.frDeudas = New System.Windows.Forms.Panel()
        Me.cmdVerTodos = New System.Windows.Forms.Button()
        Me.grid_Deudas = New System.Windows.Forms.DataGridView()
        Me.ct_buscar_n = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.cmdEliminarDeuda = New System.Windows.Forms.Button()
        Me.cmdModificarDeuda = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmdAyudaHtml = New System.Windows.Forms.Button()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enviar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.fr_cabecera.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.frModificarImporte.SuspendLayout()
        Me.frNuevoImporte.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.frPagos.SuspendLayout()
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frMotivos.SuspendLayout()
        CType(Me.grid_Motivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDeudas.SuspendLayout()
        CType(Me.grid_Deudas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        Me.fr_cabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fr_cabecera.Location = New System.Drawing.Point(18, 18)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(934, 547)
        Me.fr_cabecera.TabIndex = 0
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(4, 4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(72, 76)
        Me.Frame4.TabIndex = 300
        Me.Frame4.Visible = False
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIdiomas.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 13
        Me.lbIdiomas.Items.AddRange(New Object() {"Español", "Cataluña", "Gales", "Euskera", "Gallego", "Valenciano", "Mallorquin"})
        Me.lbIdiomas.Location = New System.Drawing.Point(140, 144)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(148, 152)
        Me.lbIdiomas.TabIndex = 36
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(168, 172)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(176, 180)
        Me.fr_Zoom4.TabIndex = 184
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom4.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(204, 208)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(212, 216)
        Me.fr_Zoom3.TabIndex = 220
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom3.Visible = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(240, 244)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(248, 252)
        Me.fr_Zoom2.TabIndex = 256
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom2.Visible = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(276, 280)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(284, 288)
        Me.fr_Zoom1.TabIndex = 292
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(312, 316)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(320, 324)
        Me.ImagenTitulo.TabIndex = 328
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(340, 344)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(348, 352)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 360
        Me.Bandera.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(388, 388)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(392, 396)
        Me.lblTitulo.TabIndex = 400
        Me.lblTitulo.Text = "ClientesConDeuda"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frModificarImporte)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.frPagos)
        Me.frHijo.Controls.Add(Me.frMotivos)
        Me.frHijo.Controls.Add(Me.frDeudas)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdEliminarDeuda)
        Me.frHijo.Controls.Add(Me.cmdModificarDeuda)
        Me.frHijo.Controls.Add(Me.cmd_Ayuda)
        Me.frHijo.Controls.Add(Me.cmdAyudaHtml)
        Me.frHijo.Location = New System.Drawing.Point(416, 420)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(424, 428)
        Me.frHijo.TabIndex = 432
        '
        'frModificarImporte
        '
        Me.frModificarImporte.Controls.Add(Me.lblInfoEliminar)
        Me.frModificarImporte.Controls.Add(Me.cmdAceptarImporte)
        Me.frModificarImporte.Controls.Add(Me.cmdCancelarImporte)
        Me.frModificarImporte.Controls.Add(Me.frNuevoImporte)
        Me.frModificarImporte.Controls.Add(Me.Panel3)
        Me.frModificarImporte.Controls.Add(Me.lblNomClienteMod)
        Me.frModificarImporte.Controls.Add(Me.lblInfoModificar)
        Me.frModificarImporte.Location = New System.Drawing.Point(436, 440)
        Me.frModificarImporte.Name = "frModificarImporte"
        Me.frModificarImporte.Size = New System.Drawing.Size(444, 448)
        Me.frModificarImporte.TabIndex = 452
        Me.frModificarImporte.Visible = False
        '
        'lblInfoEliminar
        '
        Me.lblInfoEliminar.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfoEliminar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoEliminar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoEliminar.Location = New System.Drawing.Point(472, 476)
        Me.lblInfoEliminar.Name = "lblInfoEliminar"
        Me.lblInfoEliminar.Size = New System.Drawing.Size(480, 484)
        Me.lblInfoEliminar.TabIndex = 488
        Me.lblInfoEliminar.Text = "Ver todos los clientes"
        Me.lblInfoEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoEliminar.Visible = False
        '
        'cmdAceptarImporte
        '
        Me.cmdAceptarImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdAceptarImporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarImporte.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptarImporte.Image = CType(resources.GetObject("cmdAceptarImporte.Image"), System.Drawing.Image)
        Me.cmdAceptarImporte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptarImporte.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarImporte.Location = New System.Drawing.Point(540, 544)
        Me.cmdAceptarImporte.Name = "cmdAceptarImporte"
        Me.cmdAceptarImporte.Size = New System.Drawing.Size(548, 552)
        Me.cmdAceptarImporte.TabIndex = 556
        Me.cmdAceptarImporte.Text = "Aceptar       "
        Me.cmdAceptarImporte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptarImporte.UseVisualStyleBackColor = False
        '
        'cmdCancelarImporte
        '
        Me.cmdCancelarImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdCancelarImporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelarImporte.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelarImporte.Image = CType(resources.GetObject("cmdCancelarImporte.Image"), System.Drawing.Image)
        Me.cmdCancelarImporte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelarImporte.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarImporte.Location = New System.Drawing.Point(608, 612)
        Me.cmdCancelarImporte.Name = "cmdCancelarImporte"
        Me.cmdCancelarImporte.Size = New System.Drawing.Size(616, 620)
        Me.cmdCancelarImporte.TabIndex = 624
        Me.cmdCancelarImporte.Text = "Cancelar"
        Me.cmdCancelarImporte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelarImporte.UseVisualStyleBackColor = False
        '
        'frNuevoImporte
        '
        Me.frNuevoImporte.Controls.Add(Me.txtImporteNuevo)
        Me.frNuevoImporte.Location = New System.Drawing.Point(636, 640)
        Me.frNuevoImporte.Name = "frNuevoImporte"
        Me.frNuevoImporte.Size = New System.Drawing.Size(644, 648)
        Me.frNuevoImporte.TabIndex = 652
        '
        'txtImporteNuevo
        '
        Me.txtImporteNuevo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImporteNuevo.Font = New System.Drawing.Font("Arial Rounded MT Bold", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporteNuevo.Location = New System.Drawing.Point(676, 680)
        Me.txtImporteNuevo.MaxLength = 50
        Me.txtImporteNuevo.Name = "txtImporteNuevo"
        Me.txtImporteNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtImporteNuevo.Size = New System.Drawing.Size(692, 696)
        Me.txtImporteNuevo.TabIndex = 700
        Me.txtImporteNuevo.Text = "0,00"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtPagado)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtImporte)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtFecha)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtFactura)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(704, 708)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(712, 716)
        Me.Panel3.TabIndex = 720
        '
        'txtPagado
        '
        Me.txtPagado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPagado.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!)
        Me.txtPagado.Location = New System.Drawing.Point(732, 736)
        Me.txtPagado.MaxLength = 20
        Me.txtPagado.Name = "txtPagado"
        Me.txtPagado.ReadOnly = True
        Me.txtPagado.Size = New System.Drawing.Size(748, 752)
        Me.txtPagado.TabIndex = 756
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(772, 776)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(780, 784)
        Me.Label9.TabIndex = 788
        Me.Label9.Text = "Pagado:"
        '
        'txtImporte
        '
        Me.txtImporte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImporte.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!)
        Me.txtImporte.Location = New System.Drawing.Point(800, 804)
        Me.txtImporte.MaxLength = 20
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.ReadOnly = True
        Me.txtImporte.Size = New System.Drawing.Size(816, 820)
        Me.txtImporte.TabIndex = 824
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(840, 844)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(848, 852)
        Me.Label8.TabIndex = 856
        Me.Label8.Text = "Importe:"
        '
        'txtFecha
        '
        Me.txtFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFecha.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!)
        Me.txtFecha.Location = New System.Drawing.Point(868, 872)
        Me.txtFecha.MaxLength = 20
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.ReadOnly = True
        Me.txtFecha.Size = New System.Drawing.Size(884, 888)
        Me.txtFecha.TabIndex = 892
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(908, 912)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(916, 920)
        Me.Label7.TabIndex = 924
        Me.Label7.Text = "Fecha:"
        '
        'txtFactura
        '
        Me.txtFactura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFactura.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!)
        Me.txtFactura.Location = New System.Drawing.Point(936, 940)
        Me.txtFactura.MaxLength = 20
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.ReadOnly = True
        Me.txtFactura.Size = New System.Drawing.Size(952, 956)
        Me.txtFactura.TabIndex = 960
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(976, 980)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(984, 988)
        Me.Label6.TabIndex = 992
        Me.Label6.Text = "Factura:"
        '
        'lblNomClienteMod
        '
        Me.lblNomClienteMod.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblNomClienteMod.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomClienteMod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomClienteMod.Location = New System.Drawing.Point(1008, 1012)
        Me.lblNomClienteMod.Name = "lblNomClienteMod"
        Me.lblNomClienteMod.Size = New System.Drawing.Size(1016, 1020)
        Me.lblNomClienteMod.TabIndex = 1024
        Me.lblNomClienteMod.Text = "Mobiliario desechable"
        Me.lblNomClienteMod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoModificar
        '
        Me.lblInfoModificar.Font = New System.Drawing.Font("Arial Rounded MT Bold", 16.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfoModificar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoModificar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoModificar.Location = New System.Drawing.Point(1044, 1048)
        Me.lblInfoModificar.Name = "lblInfoModificar"
        Me.lblInfoModificar.Size = New System.Drawing.Size(1052, 1056)
        Me.lblInfoModificar.TabIndex = 1060
        Me.lblInfoModificar.Text = "Modificar  "
        Me.lblInfoModificar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(1108, 1112)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(1116, 1120)
        Me.cmd_Salir.TabIndex = 1124
        Me.cmd_Salir.Text = "Salir      "
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'frPagos
        '
        Me.frPagos.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.frPagos.Controls.Add(Me.cmdCobro)
        Me.frPagos.Controls.Add(Me.txtPendientePago)
        Me.frPagos.Controls.Add(Me.Label2)
        Me.frPagos.Controls.Add(Me.gridPagos)
        Me.frPagos.Controls.Add(Me.Label1)
        Me.frPagos.Location = New System.Drawing.Point(1148, 1152)
        Me.frPagos.Name = "frPagos"
        Me.frPagos.Size = New System.Drawing.Size(1156, 1160)
        Me.frPagos.TabIndex = 1164
        Me.frPagos.Visible = False
        '
        'cmdCobro
        '
        Me.cmdCobro.BackColor = System.Drawing.Color.White
        Me.cmdCobro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCobro.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCobro.Image = CType(resources.GetObject("cmdCobro.Image"), System.Drawing.Image)
        Me.cmdCobro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCobro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCobro.Location = New System.Drawing.Point(1200, 1204)
        Me.cmdCobro.Name = "cmdCobro"
        Me.cmdCobro.Size = New System.Drawing.Size(1208, 1212)
        Me.cmdCobro.TabIndex = 1216
        Me.cmdCobro.Text = "Cobro"
        Me.cmdCobro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCobro.UseVisualStyleBackColor = False
        '
        'txtPendientePago
        '
        Me.txtPendientePago.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPendientePago.Font = New System.Drawing.Font("Arial Rounded MT Bold", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendientePago.Location = New System.Drawing.Point(1248, 1252)
        Me.txtPendientePago.MaxLength = 50
        Me.txtPendientePago.Name = "txtPendientePago"
        Me.txtPendientePago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPendientePago.Size = New System.Drawing.Size(1264, 1268)
        Me.txtPendientePago.TabIndex = 1272
        Me.txtPendientePago.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Rounded MT Bold", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(1296, 1300)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1304, 1308)
        Me.Label2.TabIndex = 1312
        Me.Label2.Text = "Pendiente:"
        '
        'gridPagos
        '
        Me.gridPagos.AllowUserToAddRows = False
        Me.gridPagos.AllowUserToDeleteRows = False
        Me.gridPagos.AllowUserToOrderColumns = True
        Me.gridPagos.AllowUserToResizeColumns = True
        Me.gridPagos.AllowUserToResizeRows = False
        Me.gridPagos.BackgroundColor = System.Drawing.Color.White
        Me.gridPagos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fechapago, Me.importePagado, Me.empleadoPago, Me.formaPago, Me.codempleado, Me.num_pago, Me.Modificar, Me.Eliminar, Me.Reimprimir})
        DataGridViewCellStyle456.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle456.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle456.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle456.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle456.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle456.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle456.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPagos.DefaultCellStyle = DataGridViewCellStyle456
        Me.gridPagos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridPagos.Location = New System.Drawing.Point(1408, 1412)
        Me.gridPagos.Name = "gridPagos"
        Me.gridPagos.ReadOnly = True
        Me.gridPagos.RowHeadersVisible = False
        Me.gridPagos.RowTemplate.Height = 18
        Me.gridPagos.Size = New System.Drawing.Size(1428, 1432)
        Me.gridPagos.TabIndex = 1436
        '
        'fechapago
        '
        Me.fechapago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.fechapago.DataPropertyName = "fecha"
        DataGridViewCellStyle457.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle457.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle457.Format = "d"
        DataGridViewCellStyle457.NullValue = Nothing
        Me.fechapago.DefaultCellStyle = DataGridViewCellStyle457
        Me.fechapago.FillWeight = 200.0!
        Me.fechapago.HeaderText = "Fecha"
        Me.fechapago.Name = "fecha"
        Me.fechapago.ReadOnly = True
        '
        'importePagado
        '
        Me.importePagado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.importePagado.DataPropertyName = "importe"
        DataGridViewCellStyle458.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.importePagado.DefaultCellStyle = DataGridViewCellStyle458
        Me.importePagado.HeaderText = "Importe"
        Me.importePagado.Name = "pagado"
        Me.importePagado.ReadOnly = True
        '
        'empleadoPago
        '
        Me.empleadoPago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.empleadoPago.DataPropertyName = "empleado"
        DataGridViewCellStyle459.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.empleadoPago.DefaultCellStyle = DataGridViewCellStyle459
        Me.empleadoPago.FillWeight = 400.0!
        Me.empleadoPago.HeaderText = "Empleado"
        Me.empleadoPago.Name = "empleado"
        Me.empleadoPago.ReadOnly = True
        '
        'formaPago
        '
        Me.formaPago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.formaPago.DataPropertyName = "forma_pago"
        DataGridViewCellStyle460.Format = "N2"
        DataGridViewCellStyle460.NullValue = Nothing
        Me.formaPago.DefaultCellStyle = DataGridViewCellStyle460
        Me.formaPago.FillWeight = 800.0!
        Me.formaPago.HeaderText = "Forma"
        Me.formaPago.Name = "forma_pago"
        Me.formaPago.ReadOnly = True
        '
        'codempleado
        '
        Me.codempleado.DataPropertyName = "codempleado"
        Me.codempleado.HeaderText = "codempleado"
        Me.codempleado.Name = "codempleado"
        Me.codempleado.ReadOnly = True
        Me.codempleado.Visible = False
        '
        'num_pago
        '
        Me.num_pago.DataPropertyName = "num_pago"
        Me.num_pago.HeaderText = "num_pago"
        Me.num_pago.Name = "num_pago"
        Me.num_pago.ReadOnly = True
        Me.num_pago.Visible = False
        '
        'Modificar
        '
        Me.Modificar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Modificar.FillWeight = 40.0!
        Me.Modificar.HeaderText = "Modificar"
        Me.Modificar.Image = CType(resources.GetObject("Modificar.Image"), System.Drawing.Image)
        Me.Modificar.Name = "Modificar"
        Me.Modificar.ReadOnly = True
        Me.Modificar.Width = 51
        '
        'Eliminar
        '
        Me.Eliminar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Eliminar.HeaderText = "Eliminar"
        Me.Eliminar.Image = CType(resources.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.ReadOnly = True
        Me.Eliminar.Width = 48
        '
        'Reimprimir
        '
        Me.Reimprimir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Reimprimir.FillWeight = 59.0!
        Me.Reimprimir.HeaderText = "Reimprimir"
        Me.Reimprimir.Image = CType(resources.GetObject("Reimprimir.Image"), System.Drawing.Image)
        Me.Reimprimir.Name = "Reimprimir"
        Me.Reimprimir.ReadOnly = True
        Me.Reimprimir.Width = 62
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(1604, 1608)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1612, 1616)
        Me.Label1.TabIndex = 1620
        Me.Label1.Text = "Introducir pago:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frMotivos
        '
        Me.frMotivos.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.frMotivos.Controls.Add(Me.grid_Motivos)
        Me.frMotivos.Controls.Add(Me.lblNomCliente)
        Me.frMotivos.Location = New System.Drawing.Point(1640, 1644)
        Me.frMotivos.Name = "frMotivos"
        Me.frMotivos.Size = New System.Drawing.Size(1648, 1652)
        Me.frMotivos.TabIndex = 1656
        Me.frMotivos.Visible = False
        '
        'grid_Motivos
        '
        Me.grid_Motivos.AllowUserToAddRows = False
        Me.grid_Motivos.AllowUserToDeleteRows = False
        Me.grid_Motivos.AllowUserToOrderColumns = True
        Me.grid_Motivos.AllowUserToResizeColumns = True
        Me.grid_Motivos.AllowUserToResizeRows = False
        Me.grid_Motivos.BackgroundColor = System.Drawing.Color.White
        Me.grid_Motivos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_Motivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Motivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Motivo, Me.fechaMotivo, Me.EmpleadoMotivo})
        DataGridViewCellStyle461.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle461.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle461.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle461.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle461.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle461.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle461.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Motivos.DefaultCellStyle = DataGridViewCellStyle461
        Me.grid_Motivos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Motivos.Location = New System.Drawing.Point(1736, 1740)
        Me.grid_Motivos.Name = "grid_Motivos"
        Me.grid_Motivos.ReadOnly = True
        Me.grid_Motivos.RowHeadersVisible = False
        Me.grid_Motivos.Size = New System.Drawing.Size(1752, 1756)
        Me.grid_Motivos.TabIndex = 1760
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "producto"
        DataGridViewCellStyle462.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle462
        Me.DataGridViewTextBoxColumn1.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn1.Name = "producto"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Motivo
        '
        Me.Motivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Motivo.DataPropertyName = "motivo"
        DataGridViewCellStyle463.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Motivo.DefaultCellStyle = DataGridViewCellStyle463
        Me.Motivo.FillWeight = 700.0!
        Me.Motivo.HeaderText = "motivo"
        Me.Motivo.Name = "motivo"
        Me.Motivo.ReadOnly = True
        '
        'fechaMotivo
        '
        Me.fechaMotivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.fechaMotivo.DataPropertyName = "fecha"
        DataGridViewCellStyle464.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle464.Format = "d"
        DataGridViewCellStyle464.NullValue = Nothing
        Me.fechaMotivo.DefaultCellStyle = DataGridViewCellStyle464
        Me.fechaMotivo.HeaderText = "Fecha"
        Me.fechaMotivo.Name = "fecha"
        Me.fechaMotivo.ReadOnly = True
        '
        'EmpleadoMotivo
        '
        Me.EmpleadoMotivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.EmpleadoMotivo.DataPropertyName = "Empleado"
        DataGridViewCellStyle465.Format = "N2"
        DataGridViewCellStyle465.NullValue = Nothing
        Me.EmpleadoMotivo.DefaultCellStyle = DataGridViewCellStyle465
        Me.EmpleadoMotivo.FillWeight = 800.0!
        Me.EmpleadoMotivo.HeaderText = "Empleado"
        Me.EmpleadoMotivo.Name = "forma_pago8"
        Me.EmpleadoMotivo.ReadOnly = True
        '
        'lblNomCliente
        '
        Me.lblNomCliente.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomCliente.Location = New System.Drawing.Point(1848, 1852)
        Me.lblNomCliente.Name = "lblNomCliente"
        Me.lblNomCliente.Size = New System.Drawing.Size(1856, 1860)
        Me.lblNomCliente.TabIndex = 1864
        Me.lblNomCliente.Text = "Mobiliario desechable"
        Me.lblNomCliente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frDeudas
        '
        Me.frDeudas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frDeudas.Controls.Add(Me.cmdVerTodos)
        Me.frDeudas.Controls.Add(Me.grid_Deudas)
        Me.frDeudas.Controls.Add(Me.ct_buscar_n)
        Me.frDeudas.Controls.Add(Me.Label4)
        Me.frDeudas.Controls.Add(Me.Label24)
        Me.frDeudas.Location = New System.Drawing.Point(1872, 1876)
        Me.frDeudas.Name = "frDeudas"
        Me.frDeudas.Padding = New System.Windows.Forms.Padding(8)
        Me.frDeudas.Size = New System.Drawing.Size(1884, 1888)
        Me.frDeudas.TabIndex = 1892
        '
        'cmdVerTodos
        '
        Me.cmdVerTodos.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdVerTodos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVerTodos.Image = CType(resources.GetObject("cmdVerTodos.Image"), System.Drawing.Image)
        Me.cmdVerTodos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVerTodos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdVerTodos.Location = New System.Drawing.Point(1920, 1924)
        Me.cmdVerTodos.Name = "cmdVerTodos"
        Me.cmdVerTodos.Size = New System.Drawing.Size(1928, 1932)
        Me.cmdVerTodos.TabIndex = 1936
        Me.cmdVerTodos.Text = "Ver todos"
        Me.cmdVerTodos.UseVisualStyleBackColor = False
        '
        'grid_Deudas
        '
        Me.grid_Deudas.AllowUserToAddRows = False
        Me.grid_Deudas.AllowUserToDeleteRows = False
        Me.grid_Deudas.AllowUserToOrderColumns = True
        Me.grid_Deudas.AllowUserToResizeColumns = True
        Me.grid_Deudas.AllowUserToResizeRows = False
        Me.grid_Deudas.BackgroundColor = System.Drawing.Color.White
        Me.grid_Deudas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_Deudas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Deudas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Numero, Me.nomCliente, Me.fecha, Me.importe, Me.Pagado, Me.codCliente, Me.numPago, Me.Enviar, Me.codDeuda, Me.nombres, Me.Codigo, Me.vendedor})
        DataGridViewCellStyle466.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle466.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle466.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle466.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle466.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle466.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle466.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Deudas.DefaultCellStyle = DataGridViewCellStyle466
        Me.grid_Deudas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Deudas.Location = New System.Drawing.Point(2032, 2036)
        Me.grid_Deudas.Name = "grid_Deudas"
        Me.grid_Deudas.ReadOnly = True
        Me.grid_Deudas.RowHeadersVisible = False
        Me.grid_Deudas.Size = New System.Drawing.Size(2048, 2052)
        Me.grid_Deudas.TabIndex = 2056
        '
        'ct_buscar_n
        '
        Me.ct_buscar_n.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ct_buscar_n.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!)
        Me.ct_buscar_n.Location = New System.Drawing.Point(2068, 2072)
        Me.ct_buscar_n.MaxLength = 20
        Me.ct_buscar_n.Name = "ct_buscar_n"
        Me.ct_buscar_n.Size = New System.Drawing.Size(2080, 2084)
        Me.ct_buscar_n.TabIndex = 2088
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(2104, 2108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(2112, 2116)
        Me.Label4.TabIndex = 2120
        Me.Label4.Text = "Buscar:"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(2144, 2148)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(2152, 2156)
        Me.Label24.TabIndex = 2160
        Me.Label24.Text = "Clientes con deuda"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(2168, 2172)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(2176, 2180)
        Me.fr_SeparacionH1.TabIndex = 2184
        '
        'cmdEliminarDeuda
        '
        Me.cmdEliminarDeuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdEliminarDeuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminarDeuda.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminarDeuda.Image = CType(resources.GetObject("cmdEliminarDeuda.Image"), System.Drawing.Image)
        Me.cmdEliminarDeuda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEliminarDeuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEliminarDeuda.Location = New System.Drawing.Point(2228, 2232)
        Me.cmdEliminarDeuda.Name = "cmdEliminarDeuda"
        Me.cmdEliminarDeuda.Size = New System.Drawing.Size(2236, 2240)
        Me.cmdEliminarDeuda.TabIndex = 2244
        Me.cmdEliminarDeuda.Text = "Eliminar  "
        Me.cmdEliminarDeuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEliminarDeuda.UseVisualStyleBackColor = False
        Me.cmdEliminarDeuda.Visible = False
        '
        'cmdModificarDeuda
        '
        Me.cmdModificarDeuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdModificarDeuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificarDeuda.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificarDeuda.Image = CType(resources.GetObject("cmdModificarDeuda.Image"), System.Drawing.Image)
        Me.cmdModificarDeuda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdModificarDeuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdModificarDeuda.Location = New System.Drawing.Point(2300, 2304)
        Me.cmdModificarDeuda.Name = "cmdModificarDeuda"
        Me.cmdModificarDeuda.Size = New System.Drawing.Size(2308, 2312)
        Me.cmdModificarDeuda.TabIndex = 2316
        Me.cmdModificarDeuda.Text = "Modificar  "
        Me.cmdModificarDeuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdModificarDeuda.UseVisualStyleBackColor = False
        Me.cmdModificarDeuda.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(2368, 2372)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(2376, 2380)
        Me.cmd_Ayuda.TabIndex = 2384
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdAyudaHtml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAyudaHtml.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyudaHtml.Image = CType(resources.GetObject("cmdAyudaHtml.Image"), System.Drawing.Image)
        Me.cmdAyudaHtml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAyudaHtml.Location = New System.Drawing.Point(2436, 2440)
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.Size = New System.Drawing.Size(2444, 2448)
        Me.cmdAyudaHtml.TabIndex = 2452
        Me.cmdAyudaHtml.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        Me.cmdAyudaHtml.Visible = False
        '
        'LblInfo_Zoom2
        '
        Me.LblInfo_Zoom2.AutoSize = True
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom2.Location = New System.Drawing.Point(2476, 2480)
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        Me.LblInfo_Zoom2.Size = New System.Drawing.Size(2484, 2488)
        Me.LblInfo_Zoom2.TabIndex = 2492
        Me.LblInfo_Zoom2.Text = "Info_Zoom2"
        Me.LblInfo_Zoom2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom2.Visible = False
        '
        'lblInfo_bandera
        '
        Me.lblInfo_bandera.AutoSize = True
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo_bandera.Location = New System.Drawing.Point(2512, 2516)
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        Me.lblInfo_bandera.Size = New System.Drawing.Size(2520, 2524)
        Me.lblInfo_bandera.TabIndex = 2528
        Me.lblInfo_bandera.Text = "lblInfo_bandera"
        Me.lblInfo_bandera.Visible = False
        '
        'LblInfo_Zoom1
        '
        Me.LblInfo_Zoom1.AutoSize = True
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom1.Location = New System.Drawing.Point(2544, 2548)
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        Me.LblInfo_Zoom1.Size = New System.Drawing.Size(2552, 2556)
        Me.LblInfo_Zoom1.TabIndex = 2560
        Me.LblInfo_Zoom1.Text = "Info_Zoom1"
        Me.LblInfo_Zoom1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom1.Visible = False
        '
        'LblInfo_Zoom4
        '
        Me.LblInfo_Zoom4.AutoSize = True
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom4.Location = New System.Drawing.Point(2580, 2584)
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        Me.LblInfo_Zoom4.Size = New System.Drawing.Size(2588, 2592)
        Me.LblInfo_Zoom4.TabIndex = 2596
        Me.LblInfo_Zoom4.Text = "Info_Zoom4"
        Me.LblInfo_Zoom4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom4.Visible = False
        '
        'LblInfo_Zoom3
        '
        Me.LblInfo_Zoom3.AutoSize = True
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom3.Location = New System.Drawing.Point(2616, 2620)
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        Me.LblInfo_Zoom3.Size = New System.Drawing.Size(2624, 2628)
        Me.LblInfo_Zoom3.TabIndex = 2632
        Me.LblInfo_Zoom3.Text = "Info_Zoom3"
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom3.Visible = False
        '
        'Numero
        '
        Me.Numero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Numero.DataPropertyName = "producto"
        DataGridViewCellStyle467.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle467
        Me.Numero.HeaderText = "Producto"
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        '
        'nomCliente
        '
        Me.nomCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.nomCliente.DataPropertyName = "cliente"
        DataGridViewCellStyle468.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle468.NullValue = "cliente"
        Me.nomCliente.DefaultCellStyle = DataGridViewCellStyle468
        Me.nomCliente.FillWeight = 700.0!
        Me.nomCliente.HeaderText = "Cliente"
        Me.nomCliente.Name = "cliente"
        Me.nomCliente.ReadOnly = True
        '
        'fecha
        '
        Me.fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.fecha.DataPropertyName = "fecha"
        DataGridViewCellStyle469.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle469.Format = "d"
        DataGridViewCellStyle469.NullValue = Nothing
        Me.fecha.DefaultCellStyle = DataGridViewCellStyle469
        Me.fecha.HeaderText = "Fecha"
        Me.fecha.Name = "fecha"
        Me.fecha.ReadOnly = True
        '
        'importe
        '
        Me.importe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.importe.DataPropertyName = "importe"
        DataGridViewCellStyle470.Format = "N2"
        DataGridViewCellStyle470.NullValue = Nothing
        Me.importe.DefaultCellStyle = DataGridViewCellStyle470
        Me.importe.HeaderText = "importe"
        Me.importe.Name = "importe"
        Me.importe.ReadOnly = True
        '
        'Pagado
        '
        Me.Pagado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Pagado.DataPropertyName = "pagado"
        DataGridViewCellStyle471.Font = New System.Drawing.Font("Arial Rounded MT Bold", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle471.Format = "N2"
        DataGridViewCellStyle471.NullValue = Nothing
        Me.Pagado.DefaultCellStyle = DataGridViewCellStyle471
        Me.Pagado.HeaderText = "Pagado"
        Me.Pagado.Name = "Pagado"
        Me.Pagado.ReadOnly = True
        '
        'codCliente
        '
        Me.codCliente.DataPropertyName = "codcliente"
        Me.codCliente.HeaderText = "codcliente"
        Me.codCliente.Name = "codcliente"
        Me.codCliente.ReadOnly = True
        Me.codCliente.Visible = False
        '
        'numPago
        '
        Me.numPago.DataPropertyName = "num_pago"
        Me.numPago.HeaderText = "num_pago"
        Me.numPago.Name = "num_pago"
        Me.numPago.ReadOnly = True
        Me.numPago.Visible = False
        '
        'Enviar
        '
        Me.Enviar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Enviar.HeaderText = "Enviar"
        Me.Enviar.Image = CType(resources.GetObject("Enviar.Image"), System.Drawing.Image)
        Me.Enviar.Name = "Enviar"
        Me.Enviar.ReadOnly = True
        Me.Enviar.Width = 41
        '
        'frmClientesConDeuda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(50.0!, 50.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(2772, 2772)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(2780, 2780)
        Me.Name = "frmClientesConDeuda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ClientesConDeuda"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.frModificarImporte.ResumeLayout(False)
        Me.frNuevoImporte.ResumeLayout(False)
        Me.frNuevoImporte.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.frPagos.ResumeLayout(False)
        Me.frPagos.PerformLayout()
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frMotivos.ResumeLayout(False)
        CType(Me.grid_Motivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDeudas.ResumeLayout(False)
        Me.frDeudas.PerformLayout()
        CType(Me.grid_Deudas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
