Partial Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalTPV))
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.frConsInterno = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.frEntradas = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdEntradaSinPedido = New System.Windows.Forms.Button()
        Me.cmdPedidoPrevio = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdListados = New System.Windows.Forms.Button()
        Me.cmdDevolucion = New System.Windows.Forms.Button()
        Me.cmdMovimientos = New System.Windows.Forms.Button()
        Me.cmdInventario = New System.Windows.Forms.Button()
        Me.cmdRegularizacion = New System.Windows.Forms.Button()
        Me.cmdEntrada = New System.Windows.Forms.Button()
        Me.cmdPedidos = New System.Windows.Forms.Button()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCInterno = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.fr_SeparacionH2.SuspendLayout()
        Me.fr_SeparacionH1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_menu.SuspendLayout()
        Me.frConsInterno.SuspendLayout()
        Me.frEntradas.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(-2, 752)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1679, 29)
        Me.fr_SeparacionH2.TabIndex = 21
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.Yellow
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmd_Salir.Location = New System.Drawing.Point(1440, 0)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(239, 29)
        Me.cmd_Salir.TabIndex = 12
        Me.cmd_Salir.Text = "Cerrar sesión"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.fr_SeparacionH1.Controls.Add(Me.Bandera)
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(273, 8)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1143, 80)
        Me.fr_SeparacionH1.TabIndex = 20
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblTitulo.Location = New System.Drawing.Point(320, 51)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(0, 22)
        Me.lblTitulo.TabIndex = 1
        Me.lblTitulo.Text = ""
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Bandera.Location = New System.Drawing.Point(1011, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(135, 111)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 0
        Me.Bandera.TabStop = False
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.fr_menu.Controls.Add(Me.frConsInterno)
        Me.fr_menu.Controls.Add(Me.frEntradas)
        Me.fr_menu.Controls.Add(Me.PanelMelsaRex)
        Me.fr_menu.Controls.Add(Me.cmdListados)
        Me.fr_menu.Controls.Add(Me.cmdDevolucion)
        Me.fr_menu.Controls.Add(Me.cmdMovimientos)
        Me.fr_menu.Controls.Add(Me.cmdInventario)
        Me.fr_menu.Controls.Add(Me.cmdRegularizacion)
        Me.fr_menu.Controls.Add(Me.cmdEntrada)
        Me.fr_menu.Controls.Add(Me.cmdPedidos)
        Me.fr_menu.Controls.Add(Me.PanelTPV)
        Me.fr_menu.Controls.Add(Me.cmdCInterno)
        Me.fr_menu.Controls.Add(Me.Button1)
        Me.fr_menu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fr_menu.Location = New System.Drawing.Point(0, 88)
        Me.fr_menu.Name = "fr_menu"
        Me.fr_menu.Size = New System.Drawing.Size(1677, 660)
        Me.fr_menu.TabIndex = 19
        '
        'frConsInterno
        '
        Me.frConsInterno.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frConsInterno.Controls.Add(Me.Label9)
        Me.frConsInterno.Controls.Add(Me.Button5)
        Me.frConsInterno.Controls.Add(Me.Button6)
        Me.frConsInterno.Controls.Add(Me.Button7)
        Me.frConsInterno.Controls.Add(Me.Button8)
        Me.frConsInterno.Controls.Add(Me.Label7)
        Me.frConsInterno.Location = New System.Drawing.Point(118, 512)
        Me.frConsInterno.Name = "frConsInterno"
        Me.frConsInterno.Size = New System.Drawing.Size(76, 74)
        Me.frConsInterno.TabIndex = 52
        Me.frConsInterno.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(67, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Avisos"
        Me.Label9.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button5.Location = New System.Drawing.Point(14, 21)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(43, 47)
        Me.Button5.TabIndex = 47
        Me.Button5.Text = "Comprobar precios"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button6.Location = New System.Drawing.Point(93, 464)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 52)
        Me.Button6.TabIndex = 48
        Me.Button6.Text = "Listado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Articulos"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button7.Location = New System.Drawing.Point(7, 463)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(67, 53)
        Me.Button7.TabIndex = 50
        Me.Button7.Text = "Caja"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button8.Location = New System.Drawing.Point(6, 67)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(45, 48)
        Me.Button8.TabIndex = 51
        Me.Button8.Text = "Salir"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label7.Location = New System.Drawing.Point(6, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 49)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Avisos"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frEntradas
        '
        Me.frEntradas.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frEntradas.Controls.Add(Me.Label8)
        Me.frEntradas.Controls.Add(Me.cmdEntradaSinPedido)
        Me.frEntradas.Controls.Add(Me.cmdPedidoPrevio)
        Me.frEntradas.Controls.Add(Me.Label4)
        Me.frEntradas.Location = New System.Drawing.Point(262, 512)
        Me.frEntradas.Name = "frEntradas"
        Me.frEntradas.Size = New System.Drawing.Size(112, 74)
        Me.frEntradas.TabIndex = 51
        Me.frEntradas.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(85, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Entrada"
        Me.Label8.Visible = False
        '
        'cmdEntradaSinPedido
        '
        Me.cmdEntradaSinPedido.BackColor = System.Drawing.Color.White
        Me.cmdEntradaSinPedido.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEntradaSinPedido.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.cmdEntradaSinPedido.Image = CType(resources.GetObject("cmdEntradaSinPedido.Image"), System.Drawing.Image)
        Me.cmdEntradaSinPedido.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEntradaSinPedido.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdEntradaSinPedido.Location = New System.Drawing.Point(66, 11)
        Me.cmdEntradaSinPedido.Name = "cmdEntradaSinPedido"
        Me.cmdEntradaSinPedido.Size = New System.Drawing.Size(45, 57)
        Me.cmdEntradaSinPedido.TabIndex = 15
        Me.cmdEntradaSinPedido.Text = "Entrada" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Albarán"
        Me.cmdEntradaSinPedido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEntradaSinPedido.UseVisualStyleBackColor = False
        '
        'cmdPedidoPrevio
        '
        Me.cmdPedidoPrevio.BackColor = System.Drawing.Color.White
        Me.cmdPedidoPrevio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPedidoPrevio.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.cmdPedidoPrevio.Image = CType(resources.GetObject("cmdPedidoPrevio.Image"), System.Drawing.Image)
        Me.cmdPedidoPrevio.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPedidoPrevio.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdPedidoPrevio.Location = New System.Drawing.Point(8, 11)
        Me.cmdPedidoPrevio.Name = "cmdPedidoPrevio"
        Me.cmdPedidoPrevio.Size = New System.Drawing.Size(52, 57)
        Me.cmdPedidoPrevio.TabIndex = 15
        Me.cmdPedidoPrevio.Text = "Pedido previo"
        Me.cmdPedidoPrevio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPedidoPrevio.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Entradas"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(1102, 512)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(565, 173)
        Me.PanelMelsaRex.TabIndex = 34
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 18.0!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label15.Location = New System.Drawing.Point(10, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(418, 28)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "TPV Gafas"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblNomComercialGS.Location = New System.Drawing.Point(3, 2)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(425, 42)
        Me.lblNomComercialGS.TabIndex = 34
        Me.lblNomComercialGS.Text = "MelsaRex"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label17.Location = New System.Drawing.Point(7, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(415, 24)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "www.melsarex.example"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label18.Location = New System.Drawing.Point(7, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(418, 26)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "555 010 200"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label19.Location = New System.Drawing.Point(8, 125)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(418, 14)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "555010201"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdListados
        '
        Me.cmdListados.BackColor = System.Drawing.Color.White
        Me.cmdListados.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdListados.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.cmdListados.Image = CType(resources.GetObject("cmdListados.Image"), System.Drawing.Image)
        Me.cmdListados.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdListados.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdListados.Location = New System.Drawing.Point(535, 382)
        Me.cmdListados.Name = "cmdListados"
        Me.cmdListados.Size = New System.Drawing.Size(53, 49)
        Me.cmdListados.TabIndex = 33
        Me.cmdListados.Text = "Listados"
        Me.cmdListados.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdListados.UseVisualStyleBackColor = False
        '
        'cmdDevolucion
        '
        Me.cmdDevolucion.BackColor = System.Drawing.Color.White
        Me.cmdDevolucion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDevolucion.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevolucion.Image = CType(resources.GetObject("cmdDevolucion.Image"), System.Drawing.Image)
        Me.cmdDevolucion.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDevolucion.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdDevolucion.Location = New System.Drawing.Point(661, 441)
        Me.cmdDevolucion.Name = "cmdDevolucion"
        Me.cmdDevolucion.Size = New System.Drawing.Size(61, 49)
        Me.cmdDevolucion.TabIndex = 46
        Me.cmdDevolucion.Text = "Devolucion"
        Me.cmdDevolucion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDevolucion.UseVisualStyleBackColor = False
        '
        'cmdMovimientos
        '
        Me.cmdMovimientos.BackColor = System.Drawing.Color.White
        Me.cmdMovimientos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMovimientos.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMovimientos.Image = CType(resources.GetObject("cmdMovimientos.Image"), System.Drawing.Image)
        Me.cmdMovimientos.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMovimientos.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdMovimientos.Location = New System.Drawing.Point(469, 382)
        Me.cmdMovimientos.Name = "cmdMovimientos"
        Me.cmdMovimientos.Size = New System.Drawing.Size(60, 49)
        Me.cmdMovimientos.TabIndex = 37
        Me.cmdMovimientos.Text = "Movimientos"
        Me.cmdMovimientos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMovimientos.UseVisualStyleBackColor = False
        '
        'cmdInventario
        '
        Me.cmdInventario.BackColor = System.Drawing.Color.White
        Me.cmdInventario.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInventario.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInventario.Image = CType(resources.GetObject("cmdInventario.Image"), System.Drawing.Image)
        Me.cmdInventario.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdInventario.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdInventario.Location = New System.Drawing.Point(403, 382)
        Me.cmdInventario.Name = "cmdInventario"
        Me.cmdInventario.Size = New System.Drawing.Size(60, 49)
        Me.cmdInventario.TabIndex = 36
        Me.cmdInventario.Text = "Inventario"
        Me.cmdInventario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdInventario.UseVisualStyleBackColor = False
        '
        'cmdRegularizacion
        '
        Me.cmdRegularizacion.BackColor = System.Drawing.Color.White
        Me.cmdRegularizacion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRegularizacion.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegularizacion.Image = CType(resources.GetObject("cmdRegularizacion.Image"), System.Drawing.Image)
        Me.cmdRegularizacion.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRegularizacion.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdRegularizacion.Location = New System.Drawing.Point(337, 382)
        Me.cmdRegularizacion.Name = "cmdRegularizacion"
        Me.cmdRegularizacion.Size = New System.Drawing.Size(60, 49)
        Me.cmdRegularizacion.TabIndex = 35
        Me.cmdRegularizacion.Text = "Regularizador"
        Me.cmdRegularizacion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRegularizacion.UseVisualStyleBackColor = False
        '
        'cmdEntrada
        '
        Me.cmdEntrada.BackColor = System.Drawing.Color.White
        Me.cmdEntrada.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEntrada.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEntrada.Image = CType(resources.GetObject("cmdEntrada.Image"), System.Drawing.Image)
        Me.cmdEntrada.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEntrada.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdEntrada.Location = New System.Drawing.Point(271, 382)
        Me.cmdEntrada.Name = "cmdEntrada"
        Me.cmdEntrada.Size = New System.Drawing.Size(61, 49)
        Me.cmdEntrada.TabIndex = 34
        Me.cmdEntrada.Text = "Entrada"
        Me.cmdEntrada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEntrada.UseVisualStyleBackColor = False
        '
        'cmdPedidos
        '
        Me.cmdPedidos.BackColor = System.Drawing.Color.White
        Me.cmdPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPedidos.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPedidos.Image = CType(resources.GetObject("cmdPedidos.Image"), System.Drawing.Image)
        Me.cmdPedidos.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPedidos.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdPedidos.Location = New System.Drawing.Point(727, 382)
        Me.cmdPedidos.Name = "cmdPedidos"
        Me.cmdPedidos.Size = New System.Drawing.Size(61, 49)
        Me.cmdPedidos.TabIndex = 39
        Me.cmdPedidos.Text = "Pedidos"
        Me.cmdPedidos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPedidos.UseVisualStyleBackColor = False
        '
        'PanelTPV
        '
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label5)
        Me.PanelTPV.Controls.Add(Me.Label2)
        Me.PanelTPV.Location = New System.Drawing.Point(258, 310)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(149, 59)
        Me.PanelTPV.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label3.Location = New System.Drawing.Point(4, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "TPV Gafas"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label1.Location = New System.Drawing.Point(4, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 22)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Opciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label6.Location = New System.Drawing.Point(1, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Pedidos en Proceso"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label5.Location = New System.Drawing.Point(5, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Devoluciones"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Label2.Location = New System.Drawing.Point(0, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Consulta Interna"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCInterno
        '
        Me.cmdCInterno.BackColor = System.Drawing.Color.White
        Me.cmdCInterno.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCInterno.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCInterno.Image = CType(resources.GetObject("cmdCInterno.Image"), System.Drawing.Image)
        Me.cmdCInterno.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCInterno.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmdCInterno.Location = New System.Drawing.Point(210, 13)
        Me.cmdCInterno.Name = "cmdCInterno"
        Me.cmdCInterno.Size = New System.Drawing.Size(61, 49)
        Me.cmdCInterno.TabIndex = 41
        Me.cmdCInterno.Text = "Avisos"
        Me.cmdCInterno.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCInterno.UseVisualStyleBackColor = False
        Me.cmdCInterno.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Button1.Location = New System.Drawing.Point(115, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 49)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Gestión" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clientes"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmPrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1675, 782)
        Me.Controls.Add(Me.fr_menu)
        Me.Controls.Add(Me.fr_SeparacionH2)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1020, 820)
        Me.Name = "frmPrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.fr_SeparacionH2.ResumeLayout(False)
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.fr_SeparacionH1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_menu.ResumeLayout(False)
        Me.frConsInterno.ResumeLayout(False)
        Me.frConsInterno.PerformLayout()
        Me.frEntradas.ResumeLayout(False)
        Me.frEntradas.PerformLayout()
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
