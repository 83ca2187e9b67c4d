Imports PanelTactil
Partial Class frmStockBase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockBase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel
        Me.Frame4 = New System.Windows.Forms.Panel
        Me.lbIdiomas = New System.Windows.Forms.ListBox
        Me.fr_Zoom4 = New System.Windows.Forms.Button
        Me.fr_Zoom3 = New System.Windows.Forms.Button
        Me.fr_Zoom2 = New System.Windows.Forms.Button
        Me.fr_Zoom1 = New System.Windows.Forms.Button
        Me.ImagenTitulo = New System.Windows.Forms.Button
        Me.fr_botones = New System.Windows.Forms.Panel
        Me.frBotones = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdComenzarInventario = New System.Windows.Forms.Button
        Me.cmd_Ayuda = New System.Windows.Forms.Button
        Me.cmd_Salir = New System.Windows.Forms.Button
        Me.cmdAyudaHtml = New System.Windows.Forms.Button
        Me.Bandera = New System.Windows.Forms.PictureBox
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.frHijo = New System.Windows.Forms.Panel
        Me.frDatos = New System.Windows.Forms.Panel
        Me.txtPrecio = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblEntrada = New System.Windows.Forms.Label
        Me.lbldevCi = New System.Windows.Forms.Label
        Me.lblTraspaso = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_udCI = New System.Windows.Forms.TextBox
        Me.txtStockCInt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtObs = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.UnitsLabel = New System.Windows.Forms.Label
        Me.text_Unidades = New System.Windows.Forms.TextBox
        Me.txtCoste = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtStocActual = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtProveedor = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNomProd = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.frpaneles = New System.Windows.Forms.Panel
        Me.panelSeccion = New PanelTactil.PanelTactil
        Me.panelProveedor = New PanelTactil.PanelTactil
        Me.cmdSecciones = New System.Windows.Forms.Button
        Me.cmdProveedor = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdBuscarCodigo = New System.Windows.Forms.Button
        Me.cmdLimpiarCodigo = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdBuscarNombre = New System.Windows.Forms.Button
        Me.cmdLimpiarNombre = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtnombre = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grid_Stock = New System.Windows.Forms.DataGridView
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.costeTC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codProdCliTC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.talla = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.color = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codprod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codprov = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomprov = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codsec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomsec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coste = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precioTC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.stockConsumoInterno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codigoExtra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codHijo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.stockTC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label24 = New System.Windows.Forms.Label
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label
        Me.lblInfo_bandera = New System.Windows.Forms.Label
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label
        Me.fr_cabecera.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.frBotones.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.frDatos.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.frpaneles.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_Stock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        Me.fr_cabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 629)
        Me.fr_cabecera.TabIndex = 9
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(909, 9)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(48, 40)
        Me.Frame4.TabIndex = 30
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbIdiomas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 18
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Location = New System.Drawing.Point(337, -2)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(236, 110)
        Me.lbIdiomas.TabIndex = 36
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(33, 10)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(13, 9)
        Me.fr_Zoom4.TabIndex = 3
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom4.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(29, 22)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(18, 18)
        Me.fr_Zoom3.TabIndex = 2
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom3.Visible = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(22, 35)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(26, 26)
        Me.fr_Zoom2.TabIndex = 1
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom2.Visible = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(7, 63)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(38, 38)
        Me.fr_Zoom1.TabIndex = 0
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(30, -32)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(101, 100)
        Me.ImagenTitulo.TabIndex = 29
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.frBotones)
        Me.fr_botones.Controls.Add(Me.cmdComenzarInventario)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Controls.Add(Me.cmdAyudaHtml)
        Me.fr_botones.Location = New System.Drawing.Point(442, 599)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(573, 30)
        Me.fr_botones.TabIndex = 26
        '
        'frBotones
        '
        Me.frBotones.Controls.Add(Me.cmdCancelar)
        Me.frBotones.Controls.Add(Me.cmdAceptar)
        Me.frBotones.Location = New System.Drawing.Point(471, -1)
        Me.frBotones.Name = "frBotones"
        Me.frBotones.Size = New System.Drawing.Size(102, 30)
        Me.frBotones.TabIndex = 40
        Me.frBotones.Visible = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(54, 0)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(48, 30)
        Me.cmdCancelar.TabIndex = 16
        Me.cmdCancelar.Text = "&Salir"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(0, 0)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(48, 30)
        Me.cmdAceptar.TabIndex = 39
        Me.cmdAceptar.Text = "&OK"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdComenzarInventario
        '
        Me.cmdComenzarInventario.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdComenzarInventario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdComenzarInventario.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdComenzarInventario.Image = CType(resources.GetObject("cmdComenzarInventario.Image"), System.Drawing.Image)
        Me.cmdComenzarInventario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdComenzarInventario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdComenzarInventario.Location = New System.Drawing.Point(24, -1)
        Me.cmdComenzarInventario.Name = "cmdComenzarInventario"
        Me.cmdComenzarInventario.Size = New System.Drawing.Size(213, 32)
        Me.cmdComenzarInventario.TabIndex = 38
        Me.cmdComenzarInventario.Text = "&Comenzar inventario"
        Me.cmdComenzarInventario.UseVisualStyleBackColor = False
        Me.cmdComenzarInventario.Visible = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(294, -1)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(133, 32)
        Me.cmd_Ayuda.TabIndex = 30
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(532, -1)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(42, 32)
        Me.cmd_Salir.TabIndex = 31
        Me.cmd_Salir.Text = "&X"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdAyudaHtml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAyudaHtml.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyudaHtml.Image = CType(resources.GetObject("cmdAyudaHtml.Image"), System.Drawing.Image)
        Me.cmdAyudaHtml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAyudaHtml.Location = New System.Drawing.Point(761, -1)
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.Size = New System.Drawing.Size(133, 32)
        Me.cmdAyudaHtml.TabIndex = 33
        Me.cmdAyudaHtml.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(12, -15)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(122, 71)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 32
        Me.Bandera.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(148, 6)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(83, 24)
        Me.lblTitulo.TabIndex = 28
        Me.lblTitulo.Text = "Inventario"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frDatos)
        Me.frHijo.Controls.Add(Me.Panel4)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Location = New System.Drawing.Point(427, 57)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(588, 536)
        Me.frHijo.TabIndex = 19
        '
        'frDatos
        '
        Me.frDatos.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.frDatos.Controls.Add(Me.txtPrecio)
        Me.frDatos.Controls.Add(Me.Label15)
        Me.frDatos.Controls.Add(Me.Label14)
        Me.frDatos.Controls.Add(Me.lblEntrada)
        Me.frDatos.Controls.Add(Me.lbldevCi)
        Me.frDatos.Controls.Add(Me.lblTraspaso)
        Me.frDatos.Controls.Add(Me.Label12)
        Me.frDatos.Controls.Add(Me.Label10)
        Me.frDatos.Controls.Add(Me.txt_udCI)
        Me.frDatos.Controls.Add(Me.txtStockCInt)
        Me.frDatos.Controls.Add(Me.Label11)
        Me.frDatos.Controls.Add(Me.txtObs)
        Me.frDatos.Controls.Add(Me.Label9)
        Me.frDatos.Controls.Add(Me.UnitsLabel)
        Me.frDatos.Controls.Add(Me.text_Unidades)
        Me.frDatos.Controls.Add(Me.txtCoste)
        Me.frDatos.Controls.Add(Me.Label8)
        Me.frDatos.Controls.Add(Me.txtStocActual)
        Me.frDatos.Controls.Add(Me.Label7)
        Me.frDatos.Controls.Add(Me.txtProveedor)
        Me.frDatos.Controls.Add(Me.Label6)
        Me.frDatos.Controls.Add(Me.txtNomProd)
        Me.frDatos.Controls.Add(Me.Label5)
        Me.frDatos.Location = New System.Drawing.Point(503, 499)
        Me.frDatos.Name = "frDatos"
        Me.frDatos.Size = New System.Drawing.Size(75, 30)
        Me.frDatos.TabIndex = 41
        Me.frDatos.Visible = False
        '
        'txtPrecio
        '
        Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecio.Location = New System.Drawing.Point(157, 80)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(132, 27)
        Me.txtPrecio.TabIndex = 9
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(1, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 18)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "PVP:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(76, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 18)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Nuevo Ud."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label14.Visible = False
        '
        'lblEntrada
        '
        Me.lblEntrada.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEntrada.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEntrada.Location = New System.Drawing.Point(-3, 465)
        Me.lblEntrada.Name = "lblEntrada"
        Me.lblEntrada.Size = New System.Drawing.Size(81, 19)
        Me.lblEntrada.TabIndex = 29
        Me.lblEntrada.Text = "Entrada"
        Me.lblEntrada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEntrada.Visible = False
        '
        'lbldevCi
        '
        Me.lbldevCi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldevCi.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbldevCi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbldevCi.Location = New System.Drawing.Point(-4, 449)
        Me.lbldevCi.Name = "lbldevCi"
        Me.lbldevCi.Size = New System.Drawing.Size(82, 23)
        Me.lbldevCi.TabIndex = 28
        Me.lbldevCi.Text = "Nuevo Ud."
        Me.lbldevCi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbldevCi.Visible = False
        '
        'lblTraspaso
        '
        Me.lblTraspaso.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTraspaso.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTraspaso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTraspaso.Location = New System.Drawing.Point(-7, 435)
        Me.lblTraspaso.Name = "lblTraspaso"
        Me.lblTraspaso.Size = New System.Drawing.Size(85, 16)
        Me.lblTraspaso.TabIndex = 27
        Me.lblTraspaso.Text = "Traspaso"
        Me.lblTraspaso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTraspaso.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(-9, 420)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 17)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Baja"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(9, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 18)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Ud. inventariadas"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_udCI
        '
        Me.txt_udCI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_udCI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_udCI.Location = New System.Drawing.Point(157, 146)
        Me.txt_udCI.MaxLength = 100
        Me.txt_udCI.Name = "txt_udCI"
        Me.txt_udCI.Size = New System.Drawing.Size(132, 27)
        Me.txt_udCI.TabIndex = 15
        Me.txt_udCI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStockCInt
        '
        Me.txtStockCInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStockCInt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStockCInt.Location = New System.Drawing.Point(157, 113)
        Me.txtStockCInt.Name = "txtStockCInt"
        Me.txtStockCInt.ReadOnly = True
        Me.txtStockCInt.Size = New System.Drawing.Size(132, 27)
        Me.txtStockCInt.TabIndex = 13
        Me.txtStockCInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(7, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Stock Consumo Interno:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtObs
        '
        Me.txtObs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObs.Location = New System.Drawing.Point(158, 211)
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(131, 37)
        Me.txtObs.TabIndex = 17
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObs.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(11, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Observaciones"
        Me.Label9.Visible = False
        '
        'UnitsLabel
        '
        Me.UnitsLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitsLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.UnitsLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UnitsLabel.Location = New System.Drawing.Point(9, 183)
        Me.UnitsLabel.Name = "lblUd"
        Me.UnitsLabel.Size = New System.Drawing.Size(142, 18)
        Me.UnitsLabel.TabIndex = 4
        Me.UnitsLabel.Text = "Ud. inventariadas"
        Me.UnitsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'text_Unidades
        '
        Me.text_Unidades.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text_Unidades.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text_Unidades.Location = New System.Drawing.Point(157, 179)
        Me.text_Unidades.MaxLength = 100
        Me.text_Unidades.Name = "text_Unidades"
        Me.text_Unidades.Size = New System.Drawing.Size(132, 27)
        Me.text_Unidades.TabIndex = 5
        Me.text_Unidades.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCoste
        '
        Me.txtCoste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCoste.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoste.Location = New System.Drawing.Point(157, 48)
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.Size = New System.Drawing.Size(132, 27)
        Me.txtCoste.TabIndex = 7
        Me.txtCoste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(8, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 18)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Coste"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStocActual
        '
        Me.txtStocActual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStocActual.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStocActual.Location = New System.Drawing.Point(157, 16)
        Me.txtStocActual.Name = "txtStocActual"
        Me.txtStocActual.ReadOnly = True
        Me.txtStocActual.Size = New System.Drawing.Size(132, 27)
        Me.txtStocActual.TabIndex = 3
        Me.txtStocActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(13, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 18)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Stock Actual:"
        '
        'txtProveedor
        '
        Me.txtProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProveedor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(168, 209)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.ReadOnly = True
        Me.txtProveedor.Size = New System.Drawing.Size(378, 27)
        Me.txtProveedor.TabIndex = 23
        Me.txtProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(5, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 18)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Proveedor:"
        '
        'txtNomProd
        '
        Me.txtNomProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomProd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProd.Location = New System.Drawing.Point(167, 177)
        Me.txtNomProd.Name = "txtNomProd"
        Me.txtNomProd.ReadOnly = True
        Me.txtNomProd.Size = New System.Drawing.Size(379, 27)
        Me.txtNomProd.TabIndex = 21
        Me.txtNomProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(3, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 18)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Producto"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.frpaneles)
        Me.Panel4.Controls.Add(Me.cmdSecciones)
        Me.Panel4.Controls.Add(Me.cmdProveedor)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(16, 258)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(556, 272)
        Me.Panel4.TabIndex = 18
        '
        'frpaneles
        '
        Me.frpaneles.Controls.Add(Me.panelSeccion)
        Me.frpaneles.Controls.Add(Me.panelProveedor)
        Me.frpaneles.Location = New System.Drawing.Point(4, 173)
        Me.frpaneles.Name = "frpaneles"
        Me.frpaneles.Size = New System.Drawing.Size(548, 95)
        Me.frpaneles.TabIndex = 40
        '
        'panelSeccion
        '
        Me.panelSeccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.panelSeccion.ColorActivado = True
        Me.panelSeccion.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panelSeccion.ColorVisible = True
        Me.panelSeccion.FlechaDerVisible = True
        Me.panelSeccion.FlechaIzqVisible = True
        Me.panelSeccion.Location = New System.Drawing.Point(0, 0)
        Me.panelSeccion.MovimientoActivado = True
        Me.panelSeccion.MovimientoVisible = True
        Me.panelSeccion.Name = "panelSeccion"
        Me.panelSeccion.NumColumnasPanelInterno = 6
        Me.panelSeccion.NumFilasPanelInterno = 3
        Me.panelSeccion.Size = New System.Drawing.Size(550, 120)
        Me.panelSeccion.TabIndex = 27
        Me.panelSeccion.Visible = False
        '
        'panelProveedor
        '
        Me.panelProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.panelProveedor.ColorActivado = True
        Me.panelProveedor.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panelProveedor.ColorVisible = True
        Me.panelProveedor.FlechaDerVisible = True
        Me.panelProveedor.FlechaIzqVisible = True
        Me.panelProveedor.Location = New System.Drawing.Point(3, 0)
        Me.panelProveedor.MovimientoActivado = True
        Me.panelProveedor.MovimientoVisible = True
        Me.panelProveedor.Name = "panelProveedor"
        Me.panelProveedor.NumColumnasPanelInterno = 6
        Me.panelProveedor.NumFilasPanelInterno = 3
        Me.panelProveedor.Size = New System.Drawing.Size(550, 120)
        Me.panelProveedor.TabIndex = 26
        Me.panelProveedor.Visible = False
        '
        'cmdSecciones
        '
        Me.cmdSecciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSecciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSecciones.Image = CType(resources.GetObject("cmdSecciones.Image"), System.Drawing.Image)
        Me.cmdSecciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSecciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSecciones.Location = New System.Drawing.Point(219, 108)
        Me.cmdSecciones.Name = "cmdSecciones"
        Me.cmdSecciones.Size = New System.Drawing.Size(336, 60)
        Me.cmdSecciones.TabIndex = 20
        Me.cmdSecciones.Text = "&Secciones"
        Me.cmdSecciones.UseVisualStyleBackColor = False
        '
        'cmdProveedor
        '
        Me.cmdProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProveedor.Image = CType(resources.GetObject("cmdProveedor.Image"), System.Drawing.Image)
        Me.cmdProveedor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProveedor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdProveedor.Location = New System.Drawing.Point(5, 107)
        Me.cmdProveedor.Name = "cmdProveedor"
        Me.cmdProveedor.Size = New System.Drawing.Size(552, 60)
        Me.cmdProveedor.TabIndex = 19
        Me.cmdProveedor.Text = "&Proveedor"
        Me.cmdProveedor.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(202, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 18)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Tipo de listado"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.cmdBuscarCodigo)
        Me.Panel3.Controls.Add(Me.cmdLimpiarCodigo)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtCodigo)
        Me.Panel3.Location = New System.Drawing.Point(16, 55)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(556, 48)
        Me.Panel3.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(256, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 18)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Enter"
        '
        'cmdBuscarCodigo
        '
        Me.cmdBuscarCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdBuscarCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCodigo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscarCodigo.Image = CType(resources.GetObject("cmdBuscarCodigo.Image"), System.Drawing.Image)
        Me.cmdBuscarCodigo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscarCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscarCodigo.Location = New System.Drawing.Point(411, 5)
        Me.cmdBuscarCodigo.Name = "cmdBuscarCodigo"
        Me.cmdBuscarCodigo.Size = New System.Drawing.Size(64, 40)
        Me.cmdBuscarCodigo.TabIndex = 37
        Me.cmdBuscarCodigo.Text = "&Der>"
        Me.cmdBuscarCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarCodigo.UseVisualStyleBackColor = False
        '
        'cmdLimpiarCodigo
        '
        Me.cmdLimpiarCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLimpiarCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLimpiarCodigo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpiarCodigo.Image = CType(resources.GetObject("cmdLimpiarCodigo.Image"), System.Drawing.Image)
        Me.cmdLimpiarCodigo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLimpiarCodigo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLimpiarCodigo.Location = New System.Drawing.Point(474, 5)
        Me.cmdLimpiarCodigo.Name = "cmdLimpiarCodigo"
        Me.cmdLimpiarCodigo.Size = New System.Drawing.Size(80, 40)
        Me.cmdLimpiarCodigo.TabIndex = 33
        Me.cmdLimpiarCodigo.Text = "&Limpiar"
        Me.cmdLimpiarCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLimpiarCodigo.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(7, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 18)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Código"
        '
        'txtCodigo
        '
        Me.txtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(118, 10)
        Me.txtCodigo.MaxLength = 15
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(135, 27)
        Me.txtCodigo.TabIndex = 35
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cmdBuscarNombre)
        Me.Panel2.Controls.Add(Me.cmdLimpiarNombre)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtnombre)
        Me.Panel2.Location = New System.Drawing.Point(16, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(556, 48)
        Me.Panel2.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(257, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Enter"
        '
        'cmdBuscarNombre
        '
        Me.cmdBuscarNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdBuscarNombre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarNombre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscarNombre.Image = CType(resources.GetObject("cmdBuscarNombre.Image"), System.Drawing.Image)
        Me.cmdBuscarNombre.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscarNombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscarNombre.Location = New System.Drawing.Point(411, 5)
        Me.cmdBuscarNombre.Name = "cmdBuscarNombre"
        Me.cmdBuscarNombre.Size = New System.Drawing.Size(64, 40)
        Me.cmdBuscarNombre.TabIndex = 5
        Me.cmdBuscarNombre.Text = "&Der>"
        Me.cmdBuscarNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarNombre.UseVisualStyleBackColor = False
        '
        'cmdLimpiarNombre
        '
        Me.cmdLimpiarNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLimpiarNombre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLimpiarNombre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpiarNombre.Image = CType(resources.GetObject("cmdLimpiarNombre.Image"), System.Drawing.Image)
        Me.cmdLimpiarNombre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLimpiarNombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLimpiarNombre.Location = New System.Drawing.Point(474, 5)
        Me.cmdLimpiarNombre.Name = "cmdLimpiarNombre"
        Me.cmdLimpiarNombre.Size = New System.Drawing.Size(80, 40)
        Me.cmdLimpiarNombre.TabIndex = 2
        Me.cmdLimpiarNombre.Text = "&Limpiar"
        Me.cmdLimpiarNombre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLimpiarNombre.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nombre"
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnombre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnombre.Location = New System.Drawing.Point(88, 10)
        Me.txtnombre.MaxLength = 15
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(165, 27)
        Me.txtnombre.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.grid_Stock)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Location = New System.Drawing.Point(16, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(556, 268)
        Me.Panel1.TabIndex = 13
        '
        'grid_Stock
        '
        Me.grid_Stock.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_Stock.AllowUserToAddRows = False
        Me.grid_Stock.AllowUserToDeleteRows = False
        Me.grid_Stock.AllowUserToResizeColumns = False
        Me.grid_Stock.AllowUserToResizeRows = False
        Me.grid_Stock.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Stock.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Stock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Stock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Stock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.costeTC, Me.codProdCliTC, Me.talla, Me.color, Me.Stock, Me.CodigoCliente, Me.codprod, Me.codprov, Me.nomprov, Me.codsec, Me.nomsec, Me.coste, Me.precioTC, Me.precio, Me.stockConsumoInterno, Me.codigoExtra, Me.codHijo, Me.stockTC})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Stock.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Stock.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Stock.Location = New System.Drawing.Point(3, 16)
        Me.grid_Stock.Name = "grid_Stock"
        Me.grid_Stock.ReadOnly = True
        Me.grid_Stock.RowHeadersVisible = False
        Me.grid_Stock.RowTemplate.Height = 21
        Me.grid_Stock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Stock.Size = New System.Drawing.Size(548, 248)
        Me.grid_Stock.TabIndex = 3
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nombre.DataPropertyName = "NomProducto"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'costeTC
        '
        Me.costeTC.DataPropertyName = "costeTC"
        Me.costeTC.HeaderText = "costeTC"
        Me.costeTC.Name = "costeTC"
        Me.costeTC.ReadOnly = True
        Me.costeTC.Visible = False
        '
        'codProdCliTC
        '
        Me.codProdCliTC.DataPropertyName = "codProdCliTC"
        Me.codProdCliTC.HeaderText = "codProdCliTC"
        Me.codProdCliTC.Name = "codProdCliTC"
        Me.codProdCliTC.ReadOnly = True
        Me.codProdCliTC.Visible = False
        '
        'talla
        '
        Me.talla.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.talla.DataPropertyName = "talla"
        Me.talla.FillWeight = 134.6917!
        Me.talla.HeaderText = "Talla"
        Me.talla.Name = "talla"
        Me.talla.ReadOnly = True
        Me.talla.Visible = False
        '
        'color
        '
        Me.color.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.color.DataPropertyName = "color"
        Me.color.FillWeight = 134.6917!
        Me.color.HeaderText = "Color"
        Me.color.Name = "color"
        Me.color.ReadOnly = True
        Me.color.Visible = False
        '
        'Stock
        '
        Me.Stock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Stock.DataPropertyName = "Stock"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Stock.DefaultCellStyle = DataGridViewCellStyle3
        Me.Stock.FillWeight = 134.6917!
        Me.Stock.HeaderText = "Stock"
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        '
        'CodigoCliente
        '
        Me.CodigoCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodigoCliente.DefaultCellStyle = DataGridViewCellStyle4
        Me.CodigoCliente.FillWeight = 134.6917!
        Me.CodigoCliente.HeaderText = "Código cliente"
        Me.CodigoCliente.Name = "CodigoCliente"
        Me.CodigoCliente.ReadOnly = True
        Me.CodigoCliente.Visible = False
        '
        'codprod
        '
        Me.codprod.DataPropertyName = "codprod"
        Me.codprod.HeaderText = "Código producto"
        Me.codprod.Name = "codprod"
        Me.codprod.ReadOnly = True
        Me.codprod.Visible = False
        '
        'codprov
        '
        Me.codprov.DataPropertyName = "codprov"
        Me.codprov.HeaderText = "codprov"
        Me.codprov.Name = "codprov"
        Me.codprov.ReadOnly = True
        Me.codprov.Visible = False
        '
        'nomprov
        '
        Me.nomprov.DataPropertyName = "nomprov"
        Me.nomprov.HeaderText = "nomprov"
        Me.nomprov.Name = "nomprov"
        Me.nomprov.ReadOnly = True
        Me.nomprov.Visible = False
        '
        'codsec
        '
        Me.codsec.DataPropertyName = "codsec"
        Me.codsec.HeaderText = "codsec"
        Me.codsec.Name = "codsec"
        Me.codsec.ReadOnly = True
        Me.codsec.Visible = False
        '
        'nomsec
        '
        Me.nomsec.DataPropertyName = "nomsec"
        Me.nomsec.HeaderText = "nomsec"
        Me.nomsec.Name = "nomsec"
        Me.nomsec.ReadOnly = True
        Me.nomsec.Visible = False
        '
        'coste
        '
        Me.coste.DataPropertyName = "coste"
        Me.coste.HeaderText = "coste"
        Me.coste.Name = "coste"
        Me.coste.ReadOnly = True
        Me.coste.Visible = False
        '
        'precioTC
        '
        Me.precioTC.DataPropertyName = "precioTC"
        Me.precioTC.HeaderText = "precioTC"
        Me.precioTC.Name = "precioTC"
        Me.precioTC.ReadOnly = True
        Me.precioTC.Visible = False
        '
        'precio
        '
        Me.precio.DataPropertyName = "precio"
        Me.precio.HeaderText = "precio"
        Me.precio.Name = "precio"
        Me.precio.ReadOnly = True
        Me.precio.Visible = False
        '
        'stockConsumoInterno
        '
        Me.stockConsumoInterno.DataPropertyName = "stockConsumoInterno"
        Me.stockConsumoInterno.HeaderText = "stockConsumoInterno"
        Me.stockConsumoInterno.Name = "stockConsumoInterno"
        Me.stockConsumoInterno.ReadOnly = True
        Me.stockConsumoInterno.Visible = False
        '
        'codigoExtra
        '
        Me.codigoExtra.DataPropertyName = "codigoExtra"
        Me.codigoExtra.HeaderText = "codigoExtra"
        Me.codigoExtra.Name = "codigoExtra"
        Me.codigoExtra.ReadOnly = True
        Me.codigoExtra.Visible = False
        '
        'codHijo
        '
        Me.codHijo.DataPropertyName = "codHijo"
        Me.codHijo.HeaderText = "codHijo"
        Me.codHijo.Name = "codHijo"
        Me.codHijo.ReadOnly = True
        Me.codHijo.Visible = False
        '
        'stockTC
        '
        Me.stockTC.DataPropertyName = "stockTC"
        Me.stockTC.HeaderText = "stockTC"
        Me.stockTC.Name = "stockTC"
        Me.stockTC.ReadOnly = True
        Me.stockTC.Visible = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(510, -1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 18)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Stock"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(10, 50)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(562, 6)
        Me.fr_SeparacionH1.TabIndex = 25
        '
        'LblInfo_Zoom2
        '
        Me.LblInfo_Zoom2.AutoSize = True
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom2.Location = New System.Drawing.Point(532, 543)
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        Me.LblInfo_Zoom2.Size = New System.Drawing.Size(26, 13)
        Me.LblInfo_Zoom2.TabIndex = 17
        Me.LblInfo_Zoom2.Text = "Zoom"
        Me.LblInfo_Zoom2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom2.Visible = False
        '
        'lblInfo_bandera
        '
        Me.lblInfo_bandera.AutoSize = True
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo_bandera.Location = New System.Drawing.Point(1112, 704)
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        Me.lblInfo_bandera.Size = New System.Drawing.Size(39, 13)
        Me.lblInfo_bandera.TabIndex = 11
        Me.lblInfo_bandera.Text = "Label9"
        Me.lblInfo_bandera.Visible = False
        '
        'LblInfo_Zoom1
        '
        Me.LblInfo_Zoom1.AutoSize = True
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom1.Location = New System.Drawing.Point(528, 579)
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        Me.LblInfo_Zoom1.Size = New System.Drawing.Size(38, 13)
        Me.LblInfo_Zoom1.TabIndex = 14
        Me.LblInfo_Zoom1.Text = "Label5"
        Me.LblInfo_Zoom1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom1.Visible = False
        '
        'LblInfo_Zoom4
        '
        Me.LblInfo_Zoom4.AutoSize = True
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom4.Location = New System.Drawing.Point(962, 541)
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        Me.LblInfo_Zoom4.Size = New System.Drawing.Size(44, 13)
        Me.LblInfo_Zoom4.TabIndex = 16
        Me.LblInfo_Zoom4.Text = "Label11"
        Me.LblInfo_Zoom4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom4.Visible = False
        '
        'LblInfo_Zoom3
        '
        Me.LblInfo_Zoom3.AutoSize = True
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom3.Location = New System.Drawing.Point(1060, 543)
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        Me.LblInfo_Zoom3.Size = New System.Drawing.Size(44, 13)
        Me.LblInfo_Zoom3.TabIndex = 15
        Me.LblInfo_Zoom3.Text = "Label10"
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblInfo_Zoom3.Visible = False
        '
        'frmStockBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 629)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1016, 629)
        Me.Name = "frmStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmStock"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.fr_botones.ResumeLayout(False)
        Me.frBotones.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.frDatos.ResumeLayout(False)
        Me.frDatos.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.frpaneles.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_Stock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
