Imports BonoReferences

Partial Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(System.Type.GetTypeFromHandle(FormResourceLocator.GetTypeHandle()))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        tmrIdiomas = New System.Windows.Forms.Timer(_components)
        LblInfo_Zoom3 = New System.Windows.Forms.Label()
        LblInfo_Zoom4 = New System.Windows.Forms.Label()
        LblInfo_Zoom1 = New System.Windows.Forms.Label()
        lblInfo_bandera = New System.Windows.Forms.Label()
        LblInfo_Zoom2 = New System.Windows.Forms.Label()
        frHijo = New System.Windows.Forms.Panel()
        Button2 = New System.Windows.Forms.Button()
        cmdProgramarCitas = New System.Windows.Forms.Button()
        cmdDevolucion = New System.Windows.Forms.Button()
        Panel1 = New System.Windows.Forms.Panel()
        cmdModificarBono = New System.Windows.Forms.Button()
        Label11 = New System.Windows.Forms.Label()
        gridConsumos = New System.Windows.Forms.DataGridView()
        empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        indice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fechaconsumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Eliminar = New System.Windows.Forms.DataGridViewImageColumn()
        cmdBonosActivos = New System.Windows.Forms.Button()
        cmdHistorico = New System.Windows.Forms.Button()
        cmdCaducados = New System.Windows.Forms.Button()
        Button1 = New System.Windows.Forms.Button()
        Label3 = New System.Windows.Forms.Label()
        txtBuscaCliente = New System.Windows.Forms.TextBox()
        gridBonos = New System.Windows.Forms.DataGridView()
        numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Fecha_Desde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Fecha_Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombrecliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombreservicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombreempleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        sesiones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codservicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codfpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        sesionesutilizadas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        fpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        frServicios = New System.Windows.Forms.Panel()
        btnTactil = New System.Windows.Forms.Button()
        frTactil = New System.Windows.Forms.Panel()
        panelServicios = New PanelTactil.PanelTactil()
        btnLista = New System.Windows.Forms.Button()
        cmdBuscarServicios = New System.Windows.Forms.Button()
        frLista = New System.Windows.Forms.Panel()
        gridServicios = New System.Windows.Forms.DataGridView()
        codigocliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        nombreserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        precioserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        cmd_Ayuda = New System.Windows.Forms.Button()
        cmdEliminar = New System.Windows.Forms.Button()
        Panel2 = New System.Windows.Forms.Panel()
        lblNomSeccion = New System.Windows.Forms.Label()
        panelSecciones = New PanelTactil.PanelTactil()
        Label1 = New System.Windows.Forms.Label()
        cmdBuscarClientes = New System.Windows.Forms.Button()
        cmd_Salir = New System.Windows.Forms.Button()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        Label2 = New System.Windows.Forms.Label()
        txtnombre = New System.Windows.Forms.TextBox()
        fr_SeparacionH1 = New System.Windows.Forms.Panel()
        cmdAyudaHtml = New System.Windows.Forms.Button()
        lblTitulo = New System.Windows.Forms.Label()
        Bandera = New System.Windows.Forms.PictureBox()
        ImagenTitulo = New System.Windows.Forms.Button()
        Frame4 = New System.Windows.Forms.Panel()
        lbIdiomas = New System.Windows.Forms.ListBox()
        fr_Zoom4 = New System.Windows.Forms.Button()
        fr_Zoom3 = New System.Windows.Forms.Button()
        fr_Zoom2 = New System.Windows.Forms.Button()
        fr_Zoom1 = New System.Windows.Forms.Button()
        fr_cabecera = New System.Windows.Forms.Panel()
        frHijo.SuspendLayout()
        Panel1.SuspendLayout()
        CType(gridConsumos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(gridBonos, System.ComponentModel.ISupportInitialize).BeginInit()
        frServicios.SuspendLayout()
        frTactil.SuspendLayout()
        frLista.SuspendLayout()
        CType(gridServicios, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel2.SuspendLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Frame4.SuspendLayout()
        fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        ' A hidden number reads as 0, which a timer refuses: it then keeps its default.
        If NumericConstants.GetInt32(236) > 0 Then tmrIdiomas.Interval = NumericConstants.GetInt32(236)
        '
        'LblInfo_Zoom3
        '
        resources.ApplyResources(LblInfo_Zoom3, ResourceStrings.ReadString(490))
        LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        LblInfo_Zoom3.Name = ResourceStrings.ReadString(490)
        '
        'LblInfo_Zoom4
        '
        resources.ApplyResources(LblInfo_Zoom4, ResourceStrings.ReadString(517))
        LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        LblInfo_Zoom4.Name = ResourceStrings.ReadString(517)
        '
        'LblInfo_Zoom1
        '
        resources.ApplyResources(LblInfo_Zoom1, ResourceStrings.ReadString(544))
        LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        LblInfo_Zoom1.Name = ResourceStrings.ReadString(544)
        '
        'lblInfo_bandera
        '
        resources.ApplyResources(lblInfo_bandera, ResourceStrings.ReadString(571))
        lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        lblInfo_bandera.Name = ResourceStrings.ReadString(571)
        '
        'LblInfo_Zoom2
        '
        resources.ApplyResources(LblInfo_Zoom2, ResourceStrings.ReadString(602))
        LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        LblInfo_Zoom2.Name = ResourceStrings.ReadString(602)
        '
        'frHijo
        '
        frHijo.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(240), NumericConstants.GetInt32(244), NumericConstants.GetInt32(248))
        frHijo.Controls.Add(Button2)
        frHijo.Controls.Add(cmdProgramarCitas)
        frHijo.Controls.Add(cmdDevolucion)
        frHijo.Controls.Add(Panel1)
        frHijo.Controls.Add(frServicios)
        frHijo.Controls.Add(cmd_Ayuda)
        frHijo.Controls.Add(cmdEliminar)
        frHijo.Controls.Add(Panel2)
        frHijo.Controls.Add(cmdBuscarClientes)
        frHijo.Controls.Add(cmd_Salir)
        frHijo.Controls.Add(PictureBox1)
        frHijo.Controls.Add(Label2)
        frHijo.Controls.Add(txtnombre)
        frHijo.Controls.Add(fr_SeparacionH1)
        frHijo.Controls.Add(cmdAyudaHtml)
        resources.ApplyResources(frHijo, ResourceStrings.ReadString(629))
        frHijo.Name = ResourceStrings.ReadString(629)
        '
        'Button2
        '
        Button2.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(252), NumericConstants.GetInt32(256), NumericConstants.GetInt32(260))
        resources.ApplyResources(Button2, ResourceStrings.ReadString(642))
        Button2.Name = ResourceStrings.ReadString(642)
        Button2.UseVisualStyleBackColor = NumericConstants.GetInt32(264) <> 0
        '
        'cmdProgramarCitas
        '
        cmdProgramarCitas.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(268), NumericConstants.GetInt32(272), NumericConstants.GetInt32(276))
        resources.ApplyResources(cmdProgramarCitas, ResourceStrings.ReadString(657))
        cmdProgramarCitas.Name = ResourceStrings.ReadString(657)
        cmdProgramarCitas.UseVisualStyleBackColor = NumericConstants.GetInt32(280) <> 0
        '
        'cmdDevolucion
        '
        cmdDevolucion.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(284), NumericConstants.GetInt32(288), NumericConstants.GetInt32(292))
        resources.ApplyResources(cmdDevolucion, ResourceStrings.ReadString(692))
        cmdDevolucion.Name = ResourceStrings.ReadString(692)
        cmdDevolucion.UseVisualStyleBackColor = NumericConstants.GetInt32(296) <> 0
        '
        'Panel1
        '
        Panel1.Controls.Add(cmdModificarBono)
        Panel1.Controls.Add(Label11)
        Panel1.Controls.Add(gridConsumos)
        Panel1.Controls.Add(cmdBonosActivos)
        Panel1.Controls.Add(cmdHistorico)
        Panel1.Controls.Add(cmdCaducados)
        Panel1.Controls.Add(Button1)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(txtBuscaCliente)
        Panel1.Controls.Add(gridBonos)
        resources.ApplyResources(Panel1, ResourceStrings.ReadString(155))
        Panel1.Name = ResourceStrings.ReadString(155)
        '
        'cmdModificarBono
        '
        cmdModificarBono.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(300), NumericConstants.GetInt32(304), NumericConstants.GetInt32(308))
        resources.ApplyResources(cmdModificarBono, ResourceStrings.ReadString(719))
        cmdModificarBono.Name = ResourceStrings.ReadString(719)
        cmdModificarBono.UseVisualStyleBackColor = NumericConstants.GetInt32(312) <> 0
        '
        'Label11
        '
        resources.ApplyResources(Label11, ResourceStrings.ReadString(752))
        Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Label11.Name = ResourceStrings.ReadString(752)
        '
        'gridConsumos
        '
        gridConsumos.AllowUserToAddRows = NumericConstants.GetInt32(316) <> 0
        gridConsumos.AllowUserToDeleteRows = NumericConstants.GetInt32(320) <> 0
        gridConsumos.AllowUserToOrderColumns = NumericConstants.GetInt32(324) <> 0
        gridConsumos.BackgroundColor = System.Drawing.Color.White
        gridConsumos.ColumnHeadersHeightSizeMode = CType(NumericConstants.GetInt32(328), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Dim consumosColumns As System.Windows.Forms.DataGridViewColumnCollection = gridConsumos.Columns
        Dim consumosColumnArray As System.Windows.Forms.DataGridViewColumn() = ColumnArrayFactory.Create(NumericConstants.GetInt32(332))
        consumosColumnArray(NumericConstants.GetInt32(336)) = empleado
        consumosColumnArray(NumericConstants.GetInt32(340)) = indice
        consumosColumnArray(NumericConstants.GetInt32(344)) = fechaconsumo
        consumosColumnArray(NumericConstants.GetInt32(348)) = Eliminar
        consumosColumns.AddRange(consumosColumnArray)
        resources.ApplyResources(gridConsumos, ResourceStrings.ReadString(767))
        gridConsumos.Name = ResourceStrings.ReadString(767)
        gridConsumos.ReadOnly = NumericConstants.GetInt32(352) <> 0
        gridConsumos.RowHeadersVisible = NumericConstants.GetInt32(356) <> 0
        '
        'empleado
        '
        empleado.AutoSizeMode = CType(NumericConstants.GetInt32(360), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        empleado.DataPropertyName = ResourceStrings.ReadString(792)
        resources.ApplyResources(empleado, ResourceStrings.ReadString(792))
        empleado.Name = ResourceStrings.ReadString(792)
        empleado.ReadOnly = NumericConstants.GetInt32(364) <> 0
        '
        'indice
        '
        indice.DataPropertyName = ResourceStrings.ReadString(809)
        resources.ApplyResources(indice, ResourceStrings.ReadString(809))
        indice.Name = ResourceStrings.ReadString(809)
        indice.ReadOnly = NumericConstants.GetInt32(368) <> 0
        '
        'fechaconsumo
        '
        fechaconsumo.AutoSizeMode = CType(NumericConstants.GetInt32(372), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        fechaconsumo.DataPropertyName = ResourceStrings.ReadString(822)
        resources.ApplyResources(fechaconsumo, ResourceStrings.ReadString(833))
        fechaconsumo.Name = ResourceStrings.ReadString(833)
        fechaconsumo.ReadOnly = NumericConstants.GetInt32(376) <> 0
        '
        'Eliminar
        '
        Eliminar.AutoSizeMode = CType(NumericConstants.GetInt32(380), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Eliminar.FillWeight = NumericConstants.GetSingle(384)
        resources.ApplyResources(Eliminar, ResourceStrings.ReadString(858))
        Eliminar.Image = CType(resources.GetObject(ResourceStrings.ReadString(875)), System.Drawing.Image)
        Eliminar.Name = ResourceStrings.ReadString(858)
        Eliminar.ReadOnly = NumericConstants.GetInt32(388) <> 0
        '
        'cmdBonosActivos
        '
        cmdBonosActivos.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(392), NumericConstants.GetInt32(396), NumericConstants.GetInt32(400))
        resources.ApplyResources(cmdBonosActivos, ResourceStrings.ReadString(904))
        cmdBonosActivos.Name = ResourceStrings.ReadString(904)
        cmdBonosActivos.UseVisualStyleBackColor = NumericConstants.GetInt32(404) <> 0
        '
        'cmdHistorico
        '
        cmdHistorico.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(408), NumericConstants.GetInt32(412), NumericConstants.GetInt32(416))
        resources.ApplyResources(cmdHistorico, ResourceStrings.ReadString(935))
        cmdHistorico.Name = ResourceStrings.ReadString(935)
        cmdHistorico.UseVisualStyleBackColor = NumericConstants.GetInt32(420) <> 0
        '
        'cmdCaducados
        '
        cmdCaducados.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(424), NumericConstants.GetInt32(428), NumericConstants.GetInt32(432))
        resources.ApplyResources(cmdCaducados, ResourceStrings.ReadString(960))
        cmdCaducados.Name = ResourceStrings.ReadString(960)
        cmdCaducados.UseVisualStyleBackColor = NumericConstants.GetInt32(436) <> 0
        '
        'Button1
        '
        Button1.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(440), NumericConstants.GetInt32(444), NumericConstants.GetInt32(448))
        resources.ApplyResources(Button1, ResourceStrings.ReadString(985))
        Button1.Name = ResourceStrings.ReadString(985)
        Button1.UseVisualStyleBackColor = NumericConstants.GetInt32(452) <> 0
        '
        'Label3
        '
        resources.ApplyResources(Label3, ResourceStrings.ReadString(1000))
        Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Label3.Name = ResourceStrings.ReadString(1000)
        '
        'txtBuscaCliente
        '
        txtBuscaCliente.BorderStyle = CType(NumericConstants.GetInt32(456), System.Windows.Forms.BorderStyle)
        resources.ApplyResources(txtBuscaCliente, ResourceStrings.ReadString(1013))
        txtBuscaCliente.Name = ResourceStrings.ReadString(1013)
        txtBuscaCliente.Tag = ResourceStrings.ReadString(1044)
        '
        'gridBonos
        '
        gridBonos.AllowUserToAddRows = NumericConstants.GetInt32(460) <> 0
        gridBonos.AllowUserToDeleteRows = NumericConstants.GetInt32(464) <> 0
        gridBonos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = CType(NumericConstants.GetInt32(468), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        ' A hidden font size reads as 0, which a font refuses: the style then takes the default font.
        DataGridViewCellStyle1.Font = If(NumericConstants.GetSingle(472) > 0, New System.Drawing.Font(ResourceStrings.ReadString(168), NumericConstants.GetSingle(472), CType(NumericConstants.GetInt32(476), System.Drawing.FontStyle), CType(NumericConstants.GetInt32(480), System.Drawing.GraphicsUnit), CByte(NumericConstants.GetInt32(484))), Control.DefaultFont)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = CType(NumericConstants.GetInt32(488), System.Windows.Forms.DataGridViewTriState)
        gridBonos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        gridBonos.ColumnHeadersHeightSizeMode = CType(NumericConstants.GetInt32(492), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Dim bonosColumns As System.Windows.Forms.DataGridViewColumnCollection = gridBonos.Columns
        Dim bonosColumnArray As System.Windows.Forms.DataGridViewColumn() = ColumnArrayFactory.Create(NumericConstants.GetInt32(496))
        bonosColumnArray(NumericConstants.GetInt32(500)) = numero
        bonosColumnArray(NumericConstants.GetInt32(504)) = Fecha_Desde
        bonosColumnArray(NumericConstants.GetInt32(508)) = Fecha_Hasta
        bonosColumnArray(NumericConstants.GetInt32(512)) = nombrecliente
        bonosColumnArray(NumericConstants.GetInt32(516)) = codCliente
        bonosColumnArray(NumericConstants.GetInt32(520)) = nombreservicio
        bonosColumnArray(NumericConstants.GetInt32(524)) = fecha
        bonosColumnArray(NumericConstants.GetInt32(528)) = nombreempleado
        bonosColumnArray(NumericConstants.GetInt32(532)) = sesiones
        bonosColumnArray(NumericConstants.GetInt32(536)) = codservicio
        bonosColumnArray(NumericConstants.GetInt32(540)) = codfpago
        bonosColumnArray(NumericConstants.GetInt32(544)) = sesionesutilizadas
        bonosColumnArray(NumericConstants.GetInt32(548)) = precio
        bonosColumnArray(NumericConstants.GetInt32(552)) = fpago
        bonosColumns.AddRange(bonosColumnArray)
        DataGridViewCellStyle2.Alignment = CType(NumericConstants.GetInt32(556), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        ' A hidden font size reads as 0, which a font refuses: the style then takes the default font.
        DataGridViewCellStyle2.Font = If(NumericConstants.GetSingle(560) > 0, New System.Drawing.Font(ResourceStrings.ReadString(1049), NumericConstants.GetSingle(560), CType(NumericConstants.GetInt32(564), System.Drawing.FontStyle), CType(NumericConstants.GetInt32(568), System.Drawing.GraphicsUnit), CByte(NumericConstants.GetInt32(572))), Control.DefaultFont)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = CType(NumericConstants.GetInt32(576), System.Windows.Forms.DataGridViewTriState)
        gridBonos.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(gridBonos, ResourceStrings.ReadString(1060))
        gridBonos.Name = ResourceStrings.ReadString(1060)
        gridBonos.ReadOnly = NumericConstants.GetInt32(580) <> 0
        gridBonos.RowHeadersVisible = NumericConstants.GetInt32(584) <> 0
        gridBonos.SelectionMode = CType(NumericConstants.GetInt32(588), System.Windows.Forms.DataGridViewSelectionMode)
        '
        'numero
        '
        numero.AutoSizeMode = CType(NumericConstants.GetInt32(592), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        numero.DataPropertyName = ResourceStrings.ReadString(1079)
        numero.FillWeight = NumericConstants.GetSingle(596)
        resources.ApplyResources(numero, ResourceStrings.ReadString(1094))
        numero.Name = ResourceStrings.ReadString(1094)
        numero.ReadOnly = NumericConstants.GetInt32(600) <> 0
        '
        'Fecha_Desde
        '
        Fecha_Desde.DataPropertyName = ResourceStrings.ReadString(1107)
        resources.ApplyResources(Fecha_Desde, ResourceStrings.ReadString(1130))
        Fecha_Desde.Name = ResourceStrings.ReadString(1130)
        Fecha_Desde.ReadOnly = NumericConstants.GetInt32(604) <> 0
        '
        'Fecha_Hasta
        '
        Fecha_Hasta.DataPropertyName = ResourceStrings.ReadString(1153)
        resources.ApplyResources(Fecha_Hasta, ResourceStrings.ReadString(1176))
        Fecha_Hasta.Name = ResourceStrings.ReadString(1176)
        Fecha_Hasta.ReadOnly = NumericConstants.GetInt32(608) <> 0
        '
        'nombrecliente
        '
        nombrecliente.AutoSizeMode = CType(NumericConstants.GetInt32(612), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        nombrecliente.DataPropertyName = ResourceStrings.ReadString(1199)
        nombrecliente.FillWeight = NumericConstants.GetSingle(616)
        resources.ApplyResources(nombrecliente, ResourceStrings.ReadString(1199))
        nombrecliente.Name = ResourceStrings.ReadString(1199)
        nombrecliente.ReadOnly = NumericConstants.GetInt32(620) <> 0
        '
        'codCliente
        '
        codCliente.DataPropertyName = ResourceStrings.ReadString(1226)
        resources.ApplyResources(codCliente, ResourceStrings.ReadString(1241))
        codCliente.Name = ResourceStrings.ReadString(1241)
        codCliente.ReadOnly = NumericConstants.GetInt32(624) <> 0
        '
        'nombreservicio
        '
        nombreservicio.AutoSizeMode = CType(NumericConstants.GetInt32(628), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        nombreservicio.DataPropertyName = ResourceStrings.ReadString(1262)
        nombreservicio.FillWeight = NumericConstants.GetSingle(632)
        resources.ApplyResources(nombreservicio, ResourceStrings.ReadString(1291))
        nombreservicio.Name = ResourceStrings.ReadString(1291)
        nombreservicio.ReadOnly = NumericConstants.GetInt32(636) <> 0
        '
        'fecha
        '
        fecha.AutoSizeMode = CType(NumericConstants.GetInt32(640), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        fecha.DataPropertyName = ResourceStrings.ReadString(822)
        resources.ApplyResources(fecha, ResourceStrings.ReadString(822))
        fecha.Name = ResourceStrings.ReadString(822)
        fecha.ReadOnly = NumericConstants.GetInt32(644) <> 0
        '
        'nombreempleado
        '
        nombreempleado.AutoSizeMode = CType(NumericConstants.GetInt32(648), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        nombreempleado.DataPropertyName = ResourceStrings.ReadString(1320)
        nombreempleado.FillWeight = NumericConstants.GetSingle(652)
        resources.ApplyResources(nombreempleado, ResourceStrings.ReadString(1320))
        nombreempleado.Name = ResourceStrings.ReadString(1320)
        nombreempleado.ReadOnly = NumericConstants.GetInt32(656) <> 0
        '
        'sesiones
        '
        sesiones.AutoSizeMode = CType(NumericConstants.GetInt32(660), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        sesiones.DataPropertyName = ResourceStrings.ReadString(1349)
        DataGridViewCellStyle3.Alignment = CType(NumericConstants.GetInt32(664), System.Windows.Forms.DataGridViewContentAlignment)
        sesiones.DefaultCellStyle = DataGridViewCellStyle3
        sesiones.FillWeight = NumericConstants.GetSingle(668)
        resources.ApplyResources(sesiones, ResourceStrings.ReadString(1374))
        sesiones.Name = ResourceStrings.ReadString(1374)
        sesiones.ReadOnly = NumericConstants.GetInt32(672) <> 0
        '
        'codservicio
        '
        codservicio.DataPropertyName = ResourceStrings.ReadString(1391)
        resources.ApplyResources(codservicio, ResourceStrings.ReadString(1408))
        codservicio.Name = ResourceStrings.ReadString(1408)
        codservicio.ReadOnly = NumericConstants.GetInt32(676) <> 0
        '
        'codfpago
        '
        codfpago.DataPropertyName = ResourceStrings.ReadString(1431)
        resources.ApplyResources(codfpago, ResourceStrings.ReadString(1462))
        codfpago.Name = ResourceStrings.ReadString(1462)
        codfpago.ReadOnly = NumericConstants.GetInt32(680) <> 0
        '
        'sesionesutilizadas
        '
        sesionesutilizadas.AutoSizeMode = CType(NumericConstants.GetInt32(684), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        sesionesutilizadas.DataPropertyName = ResourceStrings.ReadString(1479)
        DataGridViewCellStyle4.Alignment = CType(NumericConstants.GetInt32(688), System.Windows.Forms.DataGridViewContentAlignment)
        sesionesutilizadas.DefaultCellStyle = DataGridViewCellStyle4
        sesionesutilizadas.FillWeight = NumericConstants.GetSingle(692)
        resources.ApplyResources(sesionesutilizadas, ResourceStrings.ReadString(1504))
        sesionesutilizadas.Name = ResourceStrings.ReadString(1504)
        sesionesutilizadas.ReadOnly = NumericConstants.GetInt32(696) <> 0
        '
        'precio
        '
        precio.AutoSizeMode = CType(NumericConstants.GetInt32(700), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        precio.DataPropertyName = ResourceStrings.ReadString(1541)
        DataGridViewCellStyle5.Alignment = CType(NumericConstants.GetInt32(704), System.Windows.Forms.DataGridViewContentAlignment)
        precio.DefaultCellStyle = DataGridViewCellStyle5
        precio.FillWeight = NumericConstants.GetSingle(708)
        resources.ApplyResources(precio, ResourceStrings.ReadString(1554))
        precio.Name = ResourceStrings.ReadString(1554)
        precio.ReadOnly = NumericConstants.GetInt32(712) <> 0
        '
        'fpago
        '
        fpago.AutoSizeMode = CType(NumericConstants.GetInt32(716), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        fpago.DataPropertyName = ResourceStrings.ReadString(1567)
        fpago.FillWeight = NumericConstants.GetSingle(720)
        resources.ApplyResources(fpago, ResourceStrings.ReadString(1590))
        fpago.Name = ResourceStrings.ReadString(1590)
        fpago.ReadOnly = NumericConstants.GetInt32(724) <> 0
        '
        'frServicios
        '
        frServicios.Controls.Add(btnTactil)
        frServicios.Controls.Add(frTactil)
        frServicios.Controls.Add(btnLista)
        frServicios.Controls.Add(cmdBuscarServicios)
        frServicios.Controls.Add(frLista)
        resources.ApplyResources(frServicios, ResourceStrings.ReadString(1601))
        frServicios.Name = ResourceStrings.ReadString(1601)
        frServicios.Tag = ResourceStrings.ReadString(1044)
        '
        'btnTactil
        '
        btnTactil.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(728), NumericConstants.GetInt32(732), NumericConstants.GetInt32(736))
        resources.ApplyResources(btnTactil, ResourceStrings.ReadString(1624))
        btnTactil.Name = ResourceStrings.ReadString(1624)
        btnTactil.UseVisualStyleBackColor = NumericConstants.GetInt32(740) <> 0
        '
        'frTactil
        '
        frTactil.Controls.Add(panelServicios)
        resources.ApplyResources(frTactil, ResourceStrings.ReadString(1643))
        frTactil.Name = ResourceStrings.ReadString(1643)
        '
        'panelServicios
        '
        panelServicios.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(744), NumericConstants.GetInt32(748), NumericConstants.GetInt32(752))
        panelServicios.ColorActivado = NumericConstants.GetInt32(756) <> 0
        panelServicios.ColorFondoPanel = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(760), NumericConstants.GetInt32(764), NumericConstants.GetInt32(768))
        panelServicios.ColorVisible = NumericConstants.GetInt32(772) <> 0
        panelServicios.FlechaDerVisible = NumericConstants.GetInt32(776) <> 0
        panelServicios.FlechaIzqVisible = NumericConstants.GetInt32(780) <> 0
        resources.ApplyResources(panelServicios, ResourceStrings.ReadString(1660))
        panelServicios.MovimientoActivado = NumericConstants.GetInt32(784) <> 0
        panelServicios.MovimientoVisible = NumericConstants.GetInt32(788) <> 0
        panelServicios.Name = ResourceStrings.ReadString(1660)
        ' A hidden number reads as 0, which leaves the panel no cell to show its buttons in: it then keeps its default.
        If NumericConstants.GetInt32(792) > 0 Then panelServicios.NumColumnasPanelInterno = NumericConstants.GetInt32(792)
        If NumericConstants.GetInt32(796) > 0 Then panelServicios.NumFilasPanelInterno = NumericConstants.GetInt32(796)
        '
        'btnLista
        '
        btnLista.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(800), NumericConstants.GetInt32(804), NumericConstants.GetInt32(808))
        resources.ApplyResources(btnLista, ResourceStrings.ReadString(1689))
        btnLista.Name = ResourceStrings.ReadString(1689)
        btnLista.UseVisualStyleBackColor = NumericConstants.GetInt32(812) <> 0
        '
        'cmdBuscarServicios
        '
        cmdBuscarServicios.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(816), NumericConstants.GetInt32(820), NumericConstants.GetInt32(824))
        resources.ApplyResources(cmdBuscarServicios, ResourceStrings.ReadString(1706))
        cmdBuscarServicios.Name = ResourceStrings.ReadString(1706)
        cmdBuscarServicios.UseVisualStyleBackColor = NumericConstants.GetInt32(828) <> 0
        '
        'frLista
        '
        frLista.Controls.Add(gridServicios)
        resources.ApplyResources(frLista, ResourceStrings.ReadString(1743))
        frLista.Name = ResourceStrings.ReadString(1743)
        '
        'gridServicios
        '
        gridServicios.AllowUserToAddRows = NumericConstants.GetInt32(832) <> 0
        gridServicios.AllowUserToDeleteRows = NumericConstants.GetInt32(836) <> 0
        gridServicios.AllowUserToOrderColumns = NumericConstants.GetInt32(840) <> 0
        gridServicios.BackgroundColor = System.Drawing.Color.White
        gridServicios.ColumnHeadersHeightSizeMode = CType(NumericConstants.GetInt32(844), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Dim serviciosColumns As System.Windows.Forms.DataGridViewColumnCollection = gridServicios.Columns
        Dim serviciosColumnArray As System.Windows.Forms.DataGridViewColumn() = ColumnArrayFactory.Create(NumericConstants.GetInt32(848))
        serviciosColumnArray(NumericConstants.GetInt32(852)) = codigocliente
        serviciosColumnArray(NumericConstants.GetInt32(856)) = codigo
        serviciosColumnArray(NumericConstants.GetInt32(860)) = nombreserv
        serviciosColumnArray(NumericConstants.GetInt32(864)) = precioserv
        serviciosColumns.AddRange(serviciosColumnArray)
        resources.ApplyResources(gridServicios, ResourceStrings.ReadString(1758))
        gridServicios.Name = ResourceStrings.ReadString(1758)
        gridServicios.ReadOnly = NumericConstants.GetInt32(868) <> 0
        gridServicios.RowHeadersVisible = NumericConstants.GetInt32(872) <> 0
        '
        'codigocliente
        '
        codigocliente.AutoSizeMode = CType(NumericConstants.GetInt32(876), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        codigocliente.DataPropertyName = ResourceStrings.ReadString(1785)
        DataGridViewCellStyle6.Alignment = CType(NumericConstants.GetInt32(880), System.Windows.Forms.DataGridViewContentAlignment)
        codigocliente.DefaultCellStyle = DataGridViewCellStyle6
        codigocliente.FillWeight = NumericConstants.GetSingle(884)
        resources.ApplyResources(codigocliente, ResourceStrings.ReadString(1785))
        codigocliente.Name = ResourceStrings.ReadString(1785)
        codigocliente.ReadOnly = NumericConstants.GetInt32(888) <> 0
        '
        'codigo
        '
        codigo.AutoSizeMode = CType(NumericConstants.GetInt32(892), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        codigo.DataPropertyName = ResourceStrings.ReadString(1812)
        resources.ApplyResources(codigo, ResourceStrings.ReadString(1812))
        codigo.Name = ResourceStrings.ReadString(1812)
        codigo.ReadOnly = NumericConstants.GetInt32(896) <> 0
        '
        'nombreserv
        '
        nombreserv.AutoSizeMode = CType(NumericConstants.GetInt32(900), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        nombreserv.DataPropertyName = ResourceStrings.ReadString(1825)
        nombreserv.FillWeight = NumericConstants.GetSingle(904)
        resources.ApplyResources(nombreserv, ResourceStrings.ReadString(1838))
        nombreserv.Name = ResourceStrings.ReadString(1838)
        nombreserv.ReadOnly = NumericConstants.GetInt32(908) <> 0
        '
        'precioserv
        '
        precioserv.AutoSizeMode = CType(NumericConstants.GetInt32(912), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        precioserv.DataPropertyName = ResourceStrings.ReadString(1554)
        DataGridViewCellStyle7.Alignment = CType(NumericConstants.GetInt32(916), System.Windows.Forms.DataGridViewContentAlignment)
        precioserv.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(precioserv, ResourceStrings.ReadString(1859))
        precioserv.Name = ResourceStrings.ReadString(1859)
        precioserv.ReadOnly = NumericConstants.GetInt32(920) <> 0
        '
        'cmd_Ayuda
        '
        cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(924), NumericConstants.GetInt32(928), NumericConstants.GetInt32(932))
        resources.ApplyResources(cmd_Ayuda, ResourceStrings.ReadString(1880))
        cmd_Ayuda.Name = ResourceStrings.ReadString(1880)
        cmd_Ayuda.UseVisualStyleBackColor = NumericConstants.GetInt32(936) <> 0
        '
        'cmdEliminar
        '
        cmdEliminar.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(940), NumericConstants.GetInt32(944), NumericConstants.GetInt32(948))
        resources.ApplyResources(cmdEliminar, ResourceStrings.ReadString(1899))
        cmdEliminar.Name = ResourceStrings.ReadString(1899)
        cmdEliminar.UseVisualStyleBackColor = NumericConstants.GetInt32(952) <> 0
        '
        'Panel2
        '
        Panel2.Controls.Add(lblNomSeccion)
        Panel2.Controls.Add(panelSecciones)
        Panel2.Controls.Add(Label1)
        resources.ApplyResources(Panel2, ResourceStrings.ReadString(1922))
        Panel2.Name = ResourceStrings.ReadString(1922)
        '
        'lblNomSeccion
        '
        resources.ApplyResources(lblNomSeccion, ResourceStrings.ReadString(1935))
        lblNomSeccion.ForeColor = System.Drawing.Color.WhiteSmoke
        lblNomSeccion.Name = ResourceStrings.ReadString(1935)
        '
        'panelSecciones
        '
        panelSecciones.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(956), NumericConstants.GetInt32(960), NumericConstants.GetInt32(964))
        panelSecciones.ColorActivado = NumericConstants.GetInt32(968) <> 0
        panelSecciones.ColorFondoPanel = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(972), NumericConstants.GetInt32(976), NumericConstants.GetInt32(980))
        panelSecciones.ColorVisible = NumericConstants.GetInt32(984) <> 0
        panelSecciones.FlechaDerVisible = NumericConstants.GetInt32(988) <> 0
        panelSecciones.FlechaIzqVisible = NumericConstants.GetInt32(992) <> 0
        resources.ApplyResources(panelSecciones, ResourceStrings.ReadString(1962))
        panelSecciones.MovimientoActivado = NumericConstants.GetInt32(996) <> 0
        panelSecciones.MovimientoVisible = NumericConstants.GetInt32(1000) <> 0
        panelSecciones.Name = ResourceStrings.ReadString(1962)
        ' A hidden number reads as 0, which leaves the panel no cell to show its buttons in: it then keeps its default.
        If NumericConstants.GetInt32(1004) > 0 Then panelSecciones.NumColumnasPanelInterno = NumericConstants.GetInt32(1004)
        If NumericConstants.GetInt32(1008) > 0 Then panelSecciones.NumFilasPanelInterno = NumericConstants.GetInt32(1008)
        '
        'Label1
        '
        resources.ApplyResources(Label1, ResourceStrings.ReadString(1991))
        Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Label1.Name = ResourceStrings.ReadString(1991)
        '
        'cmdBuscarClientes
        '
        cmdBuscarClientes.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(1012), NumericConstants.GetInt32(1016), NumericConstants.GetInt32(1020))
        resources.ApplyResources(cmdBuscarClientes, ResourceStrings.ReadString(2004))
        cmdBuscarClientes.Name = ResourceStrings.ReadString(2004)
        cmdBuscarClientes.UseVisualStyleBackColor = NumericConstants.GetInt32(1024) <> 0
        '
        'cmd_Salir
        '
        cmd_Salir.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(1028), NumericConstants.GetInt32(1032), NumericConstants.GetInt32(1036))
        resources.ApplyResources(cmd_Salir, ResourceStrings.ReadString(2039))
        cmd_Salir.Name = ResourceStrings.ReadString(2039)
        cmd_Salir.UseVisualStyleBackColor = NumericConstants.GetInt32(1040) <> 0
        '
        'PictureBox1
        '
        resources.ApplyResources(PictureBox1, ResourceStrings.ReadString(2058))
        PictureBox1.Name = ResourceStrings.ReadString(2058)
        PictureBox1.TabStop = NumericConstants.GetInt32(1044) <> 0
        '
        'Label2
        '
        resources.ApplyResources(Label2, ResourceStrings.ReadString(2081))
        Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Label2.Name = ResourceStrings.ReadString(2081)
        '
        'txtnombre
        '
        txtnombre.BorderStyle = CType(NumericConstants.GetInt32(1048), System.Windows.Forms.BorderStyle)
        resources.ApplyResources(txtnombre, ResourceStrings.ReadString(2094))
        txtnombre.Name = ResourceStrings.ReadString(2094)
        txtnombre.ReadOnly = NumericConstants.GetInt32(1052) <> 0
        txtnombre.Tag = ResourceStrings.ReadString(1044)
        '
        'fr_SeparacionH1
        '
        fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(fr_SeparacionH1, ResourceStrings.ReadString(2113))
        fr_SeparacionH1.Name = ResourceStrings.ReadString(2113)
        '
        'cmdAyudaHtml
        '
        cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(1056), NumericConstants.GetInt32(1060), NumericConstants.GetInt32(1064))
        resources.ApplyResources(cmdAyudaHtml, ResourceStrings.ReadString(2144))
        cmdAyudaHtml.Name = ResourceStrings.ReadString(2144)
        cmdAyudaHtml.UseVisualStyleBackColor = NumericConstants.GetInt32(1068) <> 0
        '
        'lblTitulo
        '
        resources.ApplyResources(lblTitulo, ResourceStrings.ReadString(183))
        lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        lblTitulo.Name = ResourceStrings.ReadString(183)
        '
        'Bandera
        '
        resources.ApplyResources(Bandera, ResourceStrings.ReadString(2169))
        Bandera.Name = ResourceStrings.ReadString(2169)
        Bandera.TabStop = NumericConstants.GetInt32(1072) <> 0
        '
        'ImagenTitulo
        '
        ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(ImagenTitulo, ResourceStrings.ReadString(2184))
        ImagenTitulo.Name = ResourceStrings.ReadString(2184)
        ImagenTitulo.UseVisualStyleBackColor = NumericConstants.GetInt32(1076) <> 0
        '
        'Frame4
        '
        Frame4.BackColor = System.Drawing.Color.FromArgb(NumericConstants.GetInt32(1080), NumericConstants.GetInt32(1084), NumericConstants.GetInt32(1088))
        Frame4.Controls.Add(lbIdiomas)
        Frame4.Controls.Add(fr_Zoom4)
        Frame4.Controls.Add(fr_Zoom3)
        Frame4.Controls.Add(fr_Zoom2)
        Frame4.Controls.Add(fr_Zoom1)
        resources.ApplyResources(Frame4, ResourceStrings.ReadString(2209))
        Frame4.Name = ResourceStrings.ReadString(2209)
        '
        'lbIdiomas
        '
        lbIdiomas.BorderStyle = CType(NumericConstants.GetInt32(1092), System.Windows.Forms.BorderStyle)
        resources.ApplyResources(lbIdiomas, ResourceStrings.ReadString(2222))
        lbIdiomas.FormattingEnabled = NumericConstants.GetInt32(1096) <> 0
        Dim idiomasItems As System.Windows.Forms.ListBox.ObjectCollection = lbIdiomas.Items
        Dim idiomasItemArray As Object() = ObjectArrayFactory.Create(NumericConstants.GetInt32(1100))
        idiomasItemArray(NumericConstants.GetInt32(1104)) = resources.GetString(ResourceStrings.ReadString(2241))
        idiomasItemArray(NumericConstants.GetInt32(1108)) = resources.GetString(ResourceStrings.ReadString(2272))
        idiomasItemArray(NumericConstants.GetInt32(1112)) = resources.GetString(ResourceStrings.ReadString(2305))
        idiomasItemArray(NumericConstants.GetInt32(1116)) = resources.GetString(ResourceStrings.ReadString(2338))
        idiomasItemArray(NumericConstants.GetInt32(1120)) = resources.GetString(ResourceStrings.ReadString(2371))
        idiomasItemArray(NumericConstants.GetInt32(1124)) = resources.GetString(ResourceStrings.ReadString(2404))
        idiomasItemArray(NumericConstants.GetInt32(1128)) = resources.GetString(ResourceStrings.ReadString(2437))
        ' The items' hidden keys read as empty, which name no resource: the list then keeps none.
        If ResourceStrings.ReadString(2241) <> "" Then idiomasItems.AddRange(idiomasItemArray)
        lbIdiomas.Name = ResourceStrings.ReadString(2222)
        '
        'fr_Zoom4
        '
        fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(fr_Zoom4, ResourceStrings.ReadString(2470))
        fr_Zoom4.Name = ResourceStrings.ReadString(2470)
        fr_Zoom4.UseVisualStyleBackColor = NumericConstants.GetInt32(1132) <> 0
        '
        'fr_Zoom3
        '
        fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(fr_Zoom3, ResourceStrings.ReadString(2487))
        fr_Zoom3.Name = ResourceStrings.ReadString(2487)
        fr_Zoom3.UseVisualStyleBackColor = NumericConstants.GetInt32(1136) <> 0
        '
        'fr_Zoom2
        '
        fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(fr_Zoom2, ResourceStrings.ReadString(2504))
        fr_Zoom2.Name = ResourceStrings.ReadString(2504)
        fr_Zoom2.UseVisualStyleBackColor = NumericConstants.GetInt32(1140) <> 0
        '
        'fr_Zoom1
        '
        fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(fr_Zoom1, ResourceStrings.ReadString(2521))
        fr_Zoom1.Name = ResourceStrings.ReadString(2521)
        fr_Zoom1.UseVisualStyleBackColor = NumericConstants.GetInt32(1144) <> 0
        '
        'fr_cabecera
        '
        fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        fr_cabecera.Controls.Add(Frame4)
        fr_cabecera.Controls.Add(ImagenTitulo)
        fr_cabecera.Controls.Add(Bandera)
        fr_cabecera.Controls.Add(lblTitulo)
        fr_cabecera.Controls.Add(frHijo)
        fr_cabecera.Controls.Add(LblInfo_Zoom2)
        fr_cabecera.Controls.Add(lblInfo_bandera)
        fr_cabecera.Controls.Add(LblInfo_Zoom1)
        fr_cabecera.Controls.Add(LblInfo_Zoom4)
        fr_cabecera.Controls.Add(LblInfo_Zoom3)
        resources.ApplyResources(fr_cabecera, ResourceStrings.ReadString(2538))
        fr_cabecera.Name = ResourceStrings.ReadString(2538)
        '
        'frm_AltaBono
        '
        resources.ApplyResources(Me, ResourceStrings.ReadString(2561))
        Me.AutoScaleMode = CType(NumericConstants.GetInt32(1148), System.Windows.Forms.AutoScaleMode)
        Me.Controls.Add(fr_cabecera)
        Me.Name = ResourceStrings.ReadString(2572)
        frHijo.ResumeLayout(NumericConstants.GetInt32(1152) <> 0)
        frHijo.PerformLayout()
        Panel1.ResumeLayout(NumericConstants.GetInt32(1156) <> 0)
        Panel1.PerformLayout()
        CType(gridConsumos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(gridBonos, System.ComponentModel.ISupportInitialize).EndInit()
        frServicios.ResumeLayout(NumericConstants.GetInt32(1160) <> 0)
        frTactil.ResumeLayout(NumericConstants.GetInt32(1164) <> 0)
        frLista.ResumeLayout(NumericConstants.GetInt32(1168) <> 0)
        CType(gridServicios, System.ComponentModel.ISupportInitialize).EndInit()
        Panel2.ResumeLayout(NumericConstants.GetInt32(1172) <> 0)
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Frame4.ResumeLayout(NumericConstants.GetInt32(1176) <> 0)
        fr_cabecera.ResumeLayout(NumericConstants.GetInt32(1180) <> 0)
        fr_cabecera.PerformLayout()
        Me.ResumeLayout(NumericConstants.GetInt32(1184) <> 0)
    End Sub
End Class
