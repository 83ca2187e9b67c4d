Imports App.Runtime

Namespace Clientes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltaClientesCaja
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ' Hidden font sizes and text alignments read as 0, which a font and a ContentAlignment refuse:
        ' those settings are skipped and the controls keep their defaults.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltaClientesCaja))
        Me.frCabecera = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtMes = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDia = New System.Windows.Forms.NumericUpDown()
        Me.txtDescuento = New System.Windows.Forms.MaskedTextBox()
        Me.cbSexo = New System.Windows.Forms.ComboBox()
        Me.txtNIF = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRecomendadoPor = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTlfFijo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTlfMovil = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtapellidos = New System.Windows.Forms.TextBox()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frCabecera.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frCabecera
        '
        Me.frCabecera.Controls.Add(Me.cmdCancelar)
        Me.frCabecera.Controls.Add(Me.cmdAceptar)
        Me.frCabecera.Controls.Add(Me.Panel1)
        Me.frCabecera.Controls.Add(Me.ImagenTitulo)
        Me.frCabecera.Controls.Add(Me.lblTitulo)
        Me.frCabecera.Dock = IntConstants.GetInt32(88)
        Me.frCabecera.Location = New System.Drawing.Point(IntConstants.GetInt32(92), IntConstants.GetInt32(96))
        Me.frCabecera.Name = StringTable.GetString(685)
        Me.frCabecera.Size = New System.Drawing.Size(IntConstants.GetInt32(100), IntConstants.GetInt32(104))
        Me.frCabecera.TabIndex = IntConstants.GetInt32(108)
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(112), IntConstants.GetInt32(116), IntConstants.GetInt32(120))
        Me.cmdCancelar.FlatStyle = IntConstants.GetInt32(124)
        Me.cmdCancelar.Image = CType(resources.GetObject(StringTable.GetString(706)), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = IntConstants.GetInt32(128)
        Me.cmdCancelar.ImeMode = IntConstants.GetInt32(132)
        Me.cmdCancelar.Location = New System.Drawing.Point(IntConstants.GetInt32(136), IntConstants.GetInt32(140))
        Me.cmdCancelar.Name = StringTable.GetString(741)
        Me.cmdCancelar.Size = New System.Drawing.Size(IntConstants.GetInt32(144), IntConstants.GetInt32(148))
        Me.cmdCancelar.TabIndex = IntConstants.GetInt32(152)
        Me.cmdCancelar.Text = StringTable.GetString(764)
        If IntConstants.GetInt32(156) <> 0 Then Me.cmdCancelar.TextAlign = IntConstants.GetInt32(156)
        Me.cmdCancelar.UseVisualStyleBackColor = IntConstants.GetInt32(160) <> 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(164), IntConstants.GetInt32(168), IntConstants.GetInt32(172))
        Me.cmdAceptar.FlatStyle = IntConstants.GetInt32(176)
        Me.cmdAceptar.Image = CType(resources.GetObject(StringTable.GetString(781)), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = IntConstants.GetInt32(180)
        Me.cmdAceptar.ImeMode = IntConstants.GetInt32(184)
        Me.cmdAceptar.Location = New System.Drawing.Point(IntConstants.GetInt32(188), IntConstants.GetInt32(192))
        Me.cmdAceptar.Name = StringTable.GetString(814)
        Me.cmdAceptar.Size = New System.Drawing.Size(IntConstants.GetInt32(196), IntConstants.GetInt32(200))
        Me.cmdAceptar.TabIndex = IntConstants.GetInt32(204)
        Me.cmdAceptar.Text = StringTable.GetString(835)
        If IntConstants.GetInt32(208) <> 0 Then Me.cmdAceptar.TextAlign = IntConstants.GetInt32(208)
        Me.cmdAceptar.UseVisualStyleBackColor = IntConstants.GetInt32(212) <> 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtMes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtDia)
        Me.Panel1.Controls.Add(Me.txtDescuento)
        Me.Panel1.Controls.Add(Me.cbSexo)
        Me.Panel1.Controls.Add(Me.txtNIF)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtRecomendadoPor)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtTlfFijo)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtCP)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtProvincia)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtPoblacion)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtDireccion)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtTlfMovil)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtapellidos)
        Me.Panel1.Controls.Add(Me.txtnombre)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtcodigo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblCodigo)
        Me.Panel1.Location = New System.Drawing.Point(IntConstants.GetInt32(216), IntConstants.GetInt32(220))
        Me.Panel1.Name = StringTable.GetString(850)
        Me.Panel1.Size = New System.Drawing.Size(IntConstants.GetInt32(224), IntConstants.GetInt32(228))
        Me.Panel1.TabIndex = IntConstants.GetInt32(232)
        '
        'txtMes
        '
        Me.txtMes.BorderStyle = IntConstants.GetInt32(236)
        If IntConstants.GetSingle(240) > 0 Then Me.txtMes.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(240), CType(IntConstants.GetInt32(244), System.Drawing.FontStyle), CType(IntConstants.GetInt32(248), System.Drawing.GraphicsUnit), CType(IntConstants.GetInt32(252), Byte))
        Me.txtMes.Location = New System.Drawing.Point(IntConstants.GetInt32(256), IntConstants.GetInt32(260))
        Dim maximoMes As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(264))
        maximoMes(IntConstants.GetInt32(268)) = IntConstants.GetInt32(272)
        Me.txtMes.Maximum = New Decimal(maximoMes)
        Dim minimoMes As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(276))
        minimoMes(IntConstants.GetInt32(280)) = IntConstants.GetInt32(284)
        Me.txtMes.Minimum = New Decimal(minimoMes)
        Me.txtMes.Name = StringTable.GetString(878)
        Me.txtMes.Size = New System.Drawing.Size(IntConstants.GetInt32(288), IntConstants.GetInt32(292))
        Me.txtMes.TabIndex = IntConstants.GetInt32(296)
        Dim valorMes As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(300))
        valorMes(IntConstants.GetInt32(304)) = IntConstants.GetInt32(308)
        Me.txtMes.Value = New Decimal(valorMes)
        '
        'Label1
        '
        Me.Label1.AutoSize = IntConstants.GetInt32(312) <> 0
        If IntConstants.GetSingle(316) > 0 Then Me.Label1.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(316))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = IntConstants.GetInt32(320)
        Me.Label1.Location = New System.Drawing.Point(IntConstants.GetInt32(324), IntConstants.GetInt32(328))
        Me.Label1.Name = StringTable.GetString(891)
        Me.Label1.Size = New System.Drawing.Size(IntConstants.GetInt32(332), IntConstants.GetInt32(336))
        Me.Label1.TabIndex = IntConstants.GetInt32(340)
        Me.Label1.Text = StringTable.GetString(904)
        '
        'txtDia
        '
        Me.txtDia.BorderStyle = IntConstants.GetInt32(344)
        If IntConstants.GetSingle(348) > 0 Then Me.txtDia.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(348), CType(IntConstants.GetInt32(352), System.Drawing.FontStyle), CType(IntConstants.GetInt32(356), System.Drawing.GraphicsUnit), CType(IntConstants.GetInt32(360), Byte))
        Me.txtDia.Location = New System.Drawing.Point(IntConstants.GetInt32(364), IntConstants.GetInt32(368))
        Dim maximoDia As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(372))
        maximoDia(IntConstants.GetInt32(376)) = IntConstants.GetInt32(380)
        Me.txtDia.Maximum = New Decimal(maximoDia)
        Dim minimoDia As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(384))
        minimoDia(IntConstants.GetInt32(388)) = IntConstants.GetInt32(392)
        Me.txtDia.Minimum = New Decimal(minimoDia)
        Me.txtDia.Name = StringTable.GetString(935)
        Me.txtDia.Size = New System.Drawing.Size(IntConstants.GetInt32(396), IntConstants.GetInt32(400))
        Me.txtDia.TabIndex = IntConstants.GetInt32(404)
        Dim valorDia As Integer() = IntArrayFactory.CreateArray(IntConstants.GetInt32(408))
        valorDia(IntConstants.GetInt32(412)) = IntConstants.GetInt32(416)
        Me.txtDia.Value = New Decimal(valorDia)
        '
        'txtDescuento
        '
        Me.txtDescuento.BorderStyle = IntConstants.GetInt32(420)
        If IntConstants.GetSingle(424) > 0 Then Me.txtDescuento.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(424))
        Me.txtDescuento.Location = New System.Drawing.Point(IntConstants.GetInt32(428), IntConstants.GetInt32(432))
        Me.txtDescuento.Mask = StringTable.GetString(948)
        Me.txtDescuento.Name = StringTable.GetString(955)
        Me.txtDescuento.Size = New System.Drawing.Size(IntConstants.GetInt32(436), IntConstants.GetInt32(440))
        Me.txtDescuento.TabIndex = IntConstants.GetInt32(444)
        '
        'cbSexo
        '
        If IntConstants.GetSingle(448) > 0 Then Me.cbSexo.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(448))
        Me.cbSexo.FormattingEnabled = IntConstants.GetInt32(452) <> 0
        Dim elementosSexo As Object() = ObjectArrayFactory.CreateArray(IntConstants.GetInt32(456))
        elementosSexo(IntConstants.GetInt32(460)) = StringTable.GetString(980)
        elementosSexo(IntConstants.GetInt32(464)) = StringTable.GetString(993)
        Me.cbSexo.Items.AddRange(elementosSexo)
        Me.cbSexo.Location = New System.Drawing.Point(IntConstants.GetInt32(468), IntConstants.GetInt32(472))
        Me.cbSexo.Name = StringTable.GetString(1004)
        Me.cbSexo.Size = New System.Drawing.Size(IntConstants.GetInt32(476), IntConstants.GetInt32(480))
        Me.cbSexo.TabIndex = IntConstants.GetInt32(484)
        '
        'txtNIF
        '
        Me.txtNIF.BorderStyle = IntConstants.GetInt32(488)
        If IntConstants.GetSingle(492) > 0 Then Me.txtNIF.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(492))
        Me.txtNIF.Location = New System.Drawing.Point(IntConstants.GetInt32(496), IntConstants.GetInt32(500))
        Me.txtNIF.MaxLength = IntConstants.GetInt32(504)
        Me.txtNIF.Name = StringTable.GetString(1017)
        Me.txtNIF.Size = New System.Drawing.Size(IntConstants.GetInt32(508), IntConstants.GetInt32(512))
        Me.txtNIF.TabIndex = IntConstants.GetInt32(516)
        '
        'Label22
        '
        Me.Label22.AutoSize = IntConstants.GetInt32(520) <> 0
        If IntConstants.GetSingle(524) > 0 Then Me.Label22.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(524))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = IntConstants.GetInt32(528)
        Me.Label22.Location = New System.Drawing.Point(IntConstants.GetInt32(532), IntConstants.GetInt32(536))
        Me.Label22.Name = StringTable.GetString(1030)
        Me.Label22.Size = New System.Drawing.Size(IntConstants.GetInt32(540), IntConstants.GetInt32(544))
        Me.Label22.TabIndex = IntConstants.GetInt32(548)
        Me.Label22.Text = StringTable.GetString(1045)
        '
        'Label18
        '
        Me.Label18.AutoSize = IntConstants.GetInt32(552) <> 0
        If IntConstants.GetSingle(556) > 0 Then Me.Label18.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(556))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = IntConstants.GetInt32(560)
        Me.Label18.Location = New System.Drawing.Point(IntConstants.GetInt32(564), IntConstants.GetInt32(568))
        Me.Label18.Name = StringTable.GetString(1060)
        Me.Label18.Size = New System.Drawing.Size(IntConstants.GetInt32(572), IntConstants.GetInt32(576))
        Me.Label18.TabIndex = IntConstants.GetInt32(580)
        Me.Label18.Text = StringTable.GetString(1075)
        '
        'Label19
        '
        Me.Label19.AutoSize = IntConstants.GetInt32(584) <> 0
        If IntConstants.GetSingle(588) > 0 Then Me.Label19.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(588))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = IntConstants.GetInt32(592)
        Me.Label19.Location = New System.Drawing.Point(IntConstants.GetInt32(596), IntConstants.GetInt32(600))
        Me.Label19.Name = StringTable.GetString(1084)
        Me.Label19.Size = New System.Drawing.Size(IntConstants.GetInt32(604), IntConstants.GetInt32(608))
        Me.Label19.TabIndex = IntConstants.GetInt32(612)
        Me.Label19.Text = StringTable.GetString(1099)
        '
        'Label9
        '
        Me.Label9.AutoSize = IntConstants.GetInt32(616) <> 0
        If IntConstants.GetSingle(620) > 0 Then Me.Label9.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(620))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = IntConstants.GetInt32(624)
        Me.Label9.Location = New System.Drawing.Point(IntConstants.GetInt32(628), IntConstants.GetInt32(632))
        Me.Label9.Name = StringTable.GetString(1130)
        Me.Label9.Size = New System.Drawing.Size(IntConstants.GetInt32(636), IntConstants.GetInt32(640))
        Me.Label9.TabIndex = IntConstants.GetInt32(644)
        Me.Label9.Text = StringTable.GetString(1143)
        '
        'txtRecomendadoPor
        '
        Me.txtRecomendadoPor.BorderStyle = IntConstants.GetInt32(648)
        If IntConstants.GetSingle(652) > 0 Then Me.txtRecomendadoPor.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(652))
        Me.txtRecomendadoPor.Location = New System.Drawing.Point(IntConstants.GetInt32(656), IntConstants.GetInt32(660))
        Me.txtRecomendadoPor.MaxLength = IntConstants.GetInt32(664)
        Me.txtRecomendadoPor.Name = StringTable.GetString(1162)
        Me.txtRecomendadoPor.Size = New System.Drawing.Size(IntConstants.GetInt32(668), IntConstants.GetInt32(672))
        Me.txtRecomendadoPor.TabIndex = IntConstants.GetInt32(676)
        '
        'Label15
        '
        Me.Label15.AutoSize = IntConstants.GetInt32(680) <> 0
        If IntConstants.GetSingle(684) > 0 Then Me.Label15.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(684))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = IntConstants.GetInt32(688)
        Me.Label15.Location = New System.Drawing.Point(IntConstants.GetInt32(692), IntConstants.GetInt32(696))
        Me.Label15.Name = StringTable.GetString(1197)
        Me.Label15.Size = New System.Drawing.Size(IntConstants.GetInt32(700), IntConstants.GetInt32(704))
        Me.Label15.TabIndex = IntConstants.GetInt32(708)
        Me.Label15.Text = StringTable.GetString(1212)
        '
        'txtTlfFijo
        '
        Me.txtTlfFijo.BorderStyle = IntConstants.GetInt32(712)
        If IntConstants.GetSingle(716) > 0 Then Me.txtTlfFijo.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(716))
        Me.txtTlfFijo.Location = New System.Drawing.Point(IntConstants.GetInt32(720), IntConstants.GetInt32(724))
        Me.txtTlfFijo.MaxLength = IntConstants.GetInt32(728)
        Me.txtTlfFijo.Name = StringTable.GetString(1243)
        Me.txtTlfFijo.Size = New System.Drawing.Size(IntConstants.GetInt32(732), IntConstants.GetInt32(736))
        Me.txtTlfFijo.TabIndex = IntConstants.GetInt32(740)
        '
        'Label13
        '
        Me.Label13.AutoSize = IntConstants.GetInt32(744) <> 0
        If IntConstants.GetSingle(748) > 0 Then Me.Label13.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(748))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = IntConstants.GetInt32(752)
        Me.Label13.Location = New System.Drawing.Point(IntConstants.GetInt32(756), IntConstants.GetInt32(760))
        Me.Label13.Name = StringTable.GetString(1264)
        Me.Label13.Size = New System.Drawing.Size(IntConstants.GetInt32(764), IntConstants.GetInt32(768))
        Me.Label13.TabIndex = IntConstants.GetInt32(772)
        Me.Label13.Text = StringTable.GetString(1279)
        '
        'txtCP
        '
        Me.txtCP.BorderStyle = IntConstants.GetInt32(776)
        If IntConstants.GetSingle(780) > 0 Then Me.txtCP.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(780))
        Me.txtCP.Location = New System.Drawing.Point(IntConstants.GetInt32(784), IntConstants.GetInt32(788))
        Me.txtCP.MaxLength = IntConstants.GetInt32(792)
        Me.txtCP.Name = StringTable.GetString(1298)
        Me.txtCP.Size = New System.Drawing.Size(IntConstants.GetInt32(796), IntConstants.GetInt32(800))
        Me.txtCP.TabIndex = IntConstants.GetInt32(804)
        '
        'Label14
        '
        Me.Label14.AutoSize = IntConstants.GetInt32(808) <> 0
        If IntConstants.GetSingle(812) > 0 Then Me.Label14.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(812))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = IntConstants.GetInt32(816)
        Me.Label14.Location = New System.Drawing.Point(IntConstants.GetInt32(820), IntConstants.GetInt32(824))
        Me.Label14.Name = StringTable.GetString(1309)
        Me.Label14.Size = New System.Drawing.Size(IntConstants.GetInt32(828), IntConstants.GetInt32(832))
        Me.Label14.TabIndex = IntConstants.GetInt32(836)
        Me.Label14.Text = StringTable.GetString(1324)
        '
        'txtProvincia
        '
        Me.txtProvincia.BorderStyle = IntConstants.GetInt32(840)
        If IntConstants.GetSingle(844) > 0 Then Me.txtProvincia.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(844))
        Me.txtProvincia.Location = New System.Drawing.Point(IntConstants.GetInt32(848), IntConstants.GetInt32(852))
        Me.txtProvincia.MaxLength = IntConstants.GetInt32(856)
        Me.txtProvincia.Name = StringTable.GetString(1335)
        Me.txtProvincia.Size = New System.Drawing.Size(IntConstants.GetInt32(860), IntConstants.GetInt32(864))
        Me.txtProvincia.TabIndex = IntConstants.GetInt32(868)
        '
        'Label11
        '
        Me.Label11.AutoSize = IntConstants.GetInt32(872) <> 0
        If IntConstants.GetSingle(876) > 0 Then Me.Label11.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(876))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = IntConstants.GetInt32(880)
        Me.Label11.Location = New System.Drawing.Point(IntConstants.GetInt32(884), IntConstants.GetInt32(888))
        Me.Label11.Name = StringTable.GetString(1360)
        Me.Label11.Size = New System.Drawing.Size(IntConstants.GetInt32(892), IntConstants.GetInt32(896))
        Me.Label11.TabIndex = IntConstants.GetInt32(900)
        Me.Label11.Text = StringTable.GetString(1375)
        '
        'txtPoblacion
        '
        Me.txtPoblacion.BorderStyle = IntConstants.GetInt32(904)
        If IntConstants.GetSingle(908) > 0 Then Me.txtPoblacion.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(908))
        Me.txtPoblacion.Location = New System.Drawing.Point(IntConstants.GetInt32(912), IntConstants.GetInt32(916))
        Me.txtPoblacion.MaxLength = IntConstants.GetInt32(920)
        Me.txtPoblacion.Name = StringTable.GetString(1394)
        Me.txtPoblacion.Size = New System.Drawing.Size(IntConstants.GetInt32(924), IntConstants.GetInt32(928))
        Me.txtPoblacion.TabIndex = IntConstants.GetInt32(932)
        '
        'Label12
        '
        Me.Label12.AutoSize = IntConstants.GetInt32(936) <> 0
        If IntConstants.GetSingle(940) > 0 Then Me.Label12.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(940))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = IntConstants.GetInt32(944)
        Me.Label12.Location = New System.Drawing.Point(IntConstants.GetInt32(948), IntConstants.GetInt32(952))
        Me.Label12.Name = StringTable.GetString(1419)
        Me.Label12.Size = New System.Drawing.Size(IntConstants.GetInt32(956), IntConstants.GetInt32(960))
        Me.Label12.TabIndex = IntConstants.GetInt32(964)
        Me.Label12.Text = StringTable.GetString(1434)
        '
        'txtDireccion
        '
        Me.txtDireccion.BorderStyle = IntConstants.GetInt32(968)
        If IntConstants.GetSingle(972) > 0 Then Me.txtDireccion.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(972))
        Me.txtDireccion.Location = New System.Drawing.Point(IntConstants.GetInt32(976), IntConstants.GetInt32(980))
        Me.txtDireccion.MaxLength = IntConstants.GetInt32(984)
        Me.txtDireccion.Name = StringTable.GetString(1453)
        Me.txtDireccion.Size = New System.Drawing.Size(IntConstants.GetInt32(988), IntConstants.GetInt32(992))
        Me.txtDireccion.TabIndex = IntConstants.GetInt32(996)
        '
        'Label10
        '
        Me.Label10.AutoSize = IntConstants.GetInt32(1000) <> 0
        If IntConstants.GetSingle(1004) > 0 Then Me.Label10.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1004))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = IntConstants.GetInt32(1008)
        Me.Label10.Location = New System.Drawing.Point(IntConstants.GetInt32(1012), IntConstants.GetInt32(1016))
        Me.Label10.Name = StringTable.GetString(1478)
        Me.Label10.Size = New System.Drawing.Size(IntConstants.GetInt32(1020), IntConstants.GetInt32(1024))
        Me.Label10.TabIndex = IntConstants.GetInt32(1028)
        Me.Label10.Text = StringTable.GetString(1493)
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = IntConstants.GetInt32(1032)
        If IntConstants.GetSingle(1036) > 0 Then Me.txtEmail.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1036))
        Me.txtEmail.Location = New System.Drawing.Point(IntConstants.GetInt32(1040), IntConstants.GetInt32(1044))
        Me.txtEmail.MaxLength = IntConstants.GetInt32(1048)
        Me.txtEmail.Name = StringTable.GetString(1512)
        Me.txtEmail.Size = New System.Drawing.Size(IntConstants.GetInt32(1052), IntConstants.GetInt32(1056))
        Me.txtEmail.TabIndex = IntConstants.GetInt32(1060)
        '
        'Label8
        '
        Me.Label8.AutoSize = IntConstants.GetInt32(1064) <> 0
        If IntConstants.GetSingle(1068) > 0 Then Me.Label8.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1068))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = IntConstants.GetInt32(1072)
        Me.Label8.Location = New System.Drawing.Point(IntConstants.GetInt32(1076), IntConstants.GetInt32(1080))
        Me.Label8.Name = StringTable.GetString(1529)
        Me.Label8.Size = New System.Drawing.Size(IntConstants.GetInt32(1084), IntConstants.GetInt32(1088))
        Me.Label8.TabIndex = IntConstants.GetInt32(1092)
        Me.Label8.Text = StringTable.GetString(1542)
        '
        'txtTlfMovil
        '
        Me.txtTlfMovil.BorderStyle = IntConstants.GetInt32(1096)
        If IntConstants.GetSingle(1100) > 0 Then Me.txtTlfMovil.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1100))
        Me.txtTlfMovil.Location = New System.Drawing.Point(IntConstants.GetInt32(1104), IntConstants.GetInt32(1108))
        Me.txtTlfMovil.MaxLength = IntConstants.GetInt32(1112)
        Me.txtTlfMovil.Name = StringTable.GetString(1553)
        Me.txtTlfMovil.Size = New System.Drawing.Size(IntConstants.GetInt32(1116), IntConstants.GetInt32(1120))
        Me.txtTlfMovil.TabIndex = IntConstants.GetInt32(1124)
        '
        'Label6
        '
        Me.Label6.AutoSize = IntConstants.GetInt32(1128) <> 0
        If IntConstants.GetSingle(1132) > 0 Then Me.Label6.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1132))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = IntConstants.GetInt32(1136)
        Me.Label6.Location = New System.Drawing.Point(IntConstants.GetInt32(1140), IntConstants.GetInt32(1144))
        Me.Label6.Name = StringTable.GetString(1576)
        Me.Label6.Size = New System.Drawing.Size(IntConstants.GetInt32(1148), IntConstants.GetInt32(1152))
        Me.Label6.TabIndex = IntConstants.GetInt32(1156)
        Me.Label6.Text = StringTable.GetString(1589)
        '
        'txtapellidos
        '
        Me.txtapellidos.BorderStyle = IntConstants.GetInt32(1160)
        If IntConstants.GetSingle(1164) > 0 Then Me.txtapellidos.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1164))
        Me.txtapellidos.Location = New System.Drawing.Point(IntConstants.GetInt32(1168), IntConstants.GetInt32(1172))
        Me.txtapellidos.MaxLength = IntConstants.GetInt32(1176)
        Me.txtapellidos.Name = StringTable.GetString(1614)
        Me.txtapellidos.Size = New System.Drawing.Size(IntConstants.GetInt32(1180), IntConstants.GetInt32(1184))
        Me.txtapellidos.TabIndex = IntConstants.GetInt32(1188)
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = IntConstants.GetInt32(1192)
        If IntConstants.GetSingle(1196) > 0 Then Me.txtnombre.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1196))
        Me.txtnombre.Location = New System.Drawing.Point(IntConstants.GetInt32(1200), IntConstants.GetInt32(1204))
        Me.txtnombre.MaxLength = IntConstants.GetInt32(1208)
        Me.txtnombre.Name = StringTable.GetString(1639)
        Me.txtnombre.Size = New System.Drawing.Size(IntConstants.GetInt32(1212), IntConstants.GetInt32(1216))
        Me.txtnombre.TabIndex = IntConstants.GetInt32(1220)
        '
        'Label2
        '
        Me.Label2.AutoSize = IntConstants.GetInt32(1224) <> 0
        If IntConstants.GetSingle(1228) > 0 Then Me.Label2.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1228))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = IntConstants.GetInt32(1232)
        Me.Label2.Location = New System.Drawing.Point(IntConstants.GetInt32(1236), IntConstants.GetInt32(1240))
        Me.Label2.Name = StringTable.GetString(1658)
        Me.Label2.Size = New System.Drawing.Size(IntConstants.GetInt32(1244), IntConstants.GetInt32(1248))
        Me.Label2.TabIndex = IntConstants.GetInt32(1252)
        Me.Label2.Text = StringTable.GetString(1671)
        '
        'txtcodigo
        '
        Me.txtcodigo.BorderStyle = IntConstants.GetInt32(1256)
        If IntConstants.GetSingle(1260) > 0 Then Me.txtcodigo.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1260))
        Me.txtcodigo.Location = New System.Drawing.Point(IntConstants.GetInt32(1264), IntConstants.GetInt32(1268))
        Me.txtcodigo.MaxLength = IntConstants.GetInt32(1272)
        Me.txtcodigo.Name = StringTable.GetString(1688)
        Me.txtcodigo.Size = New System.Drawing.Size(IntConstants.GetInt32(1276), IntConstants.GetInt32(1280))
        Me.txtcodigo.TabIndex = IntConstants.GetInt32(1284)
        '
        'Label4
        '
        Me.Label4.AutoSize = IntConstants.GetInt32(1288) <> 0
        If IntConstants.GetSingle(1292) > 0 Then Me.Label4.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1292))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = IntConstants.GetInt32(1296)
        Me.Label4.Location = New System.Drawing.Point(IntConstants.GetInt32(1300), IntConstants.GetInt32(1304))
        Me.Label4.Name = StringTable.GetString(1707)
        Me.Label4.Size = New System.Drawing.Size(IntConstants.GetInt32(1308), IntConstants.GetInt32(1312))
        Me.Label4.TabIndex = IntConstants.GetInt32(1316)
        Me.Label4.Text = StringTable.GetString(1720)
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = IntConstants.GetInt32(1320) <> 0
        If IntConstants.GetSingle(1324) > 0 Then Me.lblCodigo.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1324))
        Me.lblCodigo.ForeColor = System.Drawing.Color.Black
        Me.lblCodigo.ImeMode = IntConstants.GetInt32(1328)
        Me.lblCodigo.Location = New System.Drawing.Point(IntConstants.GetInt32(1332), IntConstants.GetInt32(1336))
        Me.lblCodigo.Name = StringTable.GetString(1741)
        Me.lblCodigo.Size = New System.Drawing.Size(IntConstants.GetInt32(1340), IntConstants.GetInt32(1344))
        Me.lblCodigo.TabIndex = IntConstants.GetInt32(1348)
        Me.lblCodigo.Text = StringTable.GetString(1760)
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = IntConstants.GetInt32(1352)
        Me.ImagenTitulo.Image = CType(resources.GetObject(StringTable.GetString(1777)), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = IntConstants.GetInt32(1356)
        Me.ImagenTitulo.Location = New System.Drawing.Point(IntConstants.GetInt32(1360), IntConstants.GetInt32(1364))
        Me.ImagenTitulo.Name = StringTable.GetString(1814)
        Me.ImagenTitulo.Size = New System.Drawing.Size(IntConstants.GetInt32(1368), IntConstants.GetInt32(1372))
        Me.ImagenTitulo.TabIndex = IntConstants.GetInt32(1376)
        Me.ImagenTitulo.UseVisualStyleBackColor = IntConstants.GetInt32(1380) <> 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = IntConstants.GetInt32(1384) <> 0
        If IntConstants.GetSingle(1388) > 0 Then Me.lblTitulo.Font = New System.Drawing.Font(StringTable.GetString(863), IntConstants.GetSingle(1388), CType(IntConstants.GetInt32(1392), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = IntConstants.GetInt32(1396)
        Me.lblTitulo.Location = New System.Drawing.Point(IntConstants.GetInt32(1400), IntConstants.GetInt32(1404))
        Me.lblTitulo.Name = StringTable.GetString(1839)
        Me.lblTitulo.Size = New System.Drawing.Size(IntConstants.GetInt32(1408), IntConstants.GetInt32(1412))
        Me.lblTitulo.TabIndex = IntConstants.GetInt32(1416)
        Me.lblTitulo.Text = StringTable.GetString(1858)
        '
        'frmAltaClientesCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(IntConstants.GetSingle(1420), IntConstants.GetSingle(1424))
        Me.AutoScaleMode = IntConstants.GetInt32(1428)
        Me.ClientSize = New System.Drawing.Size(IntConstants.GetInt32(1432), IntConstants.GetInt32(1436))
        Me.Controls.Add(Me.frCabecera)
        Me.FormBorderStyle = IntConstants.GetInt32(1440)
        Me.Name = StringTable.GetString(1891)
        Me.StartPosition = IntConstants.GetInt32(1444)
        Me.Text = StringTable.GetString(1891)
        Me.frCabecera.ResumeLayout(IntConstants.GetInt32(1448) <> 0)
        Me.frCabecera.PerformLayout()
        Me.Panel1.ResumeLayout(IntConstants.GetInt32(1452) <> 0)
        Me.Panel1.PerformLayout()
        CType(Me.txtMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(IntConstants.GetInt32(1456) <> 0)

    End Sub

    Friend WithEvents frCabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDia As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDescuento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbSexo As System.Windows.Forms.ComboBox
    Friend WithEvents txtNIF As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRecomendadoPor As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTlfFijo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTlfMovil As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtapellidos As System.Windows.Forms.TextBox
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
End Class
End Namespace
