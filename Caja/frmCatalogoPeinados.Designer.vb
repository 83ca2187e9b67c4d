<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCatalogoPeinados
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCatalogoPeinados))
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.frEliminar = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.frAltaImagenes = New System.Windows.Forms.Panel()
        Me.frGoogle = New System.Windows.Forms.Panel()
        Me.cmdBuscarImagenes = New System.Windows.Forms.Button()
        Me.frEspera = New System.Windows.Forms.Panel()
        Me.pbTimer = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdSalirGoogle = New System.Windows.Forms.Button()
        Me.cmdBuscarGoogle = New System.Windows.Forms.Button()
        Me.txtBusqueda = New System.Windows.Forms.TextBox()
        Me.PanelImagenes = New PanelTactil.PanelTactil()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdGuardarFoto = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdMyPC = New System.Windows.Forms.Button()
        Me.cmdGoogle = New System.Windows.Forms.Button()
        Me.picFotoAlta = New System.Windows.Forms.PictureBox()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.panelFotos = New PanelTactil.PanelTactil()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.fr_cabecera.SuspendLayout()
        Me.frEliminar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frAltaImagenes.SuspendLayout()
        Me.frGoogle.SuspendLayout()
        Me.frEspera.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picFotoAlta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.frEliminar)
        Me.fr_cabecera.Controls.Add(Me.frAltaImagenes)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Location = New System.Drawing.Point(4, 2)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 648)
        Me.fr_cabecera.TabIndex = 0
        '
        'frEliminar
        '
        Me.frEliminar.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.frEliminar.Controls.Add(Me.cmdCancelar)
        Me.frEliminar.Controls.Add(Me.cmdAceptar)
        Me.frEliminar.Controls.Add(Me.Label1)
        Me.frEliminar.Controls.Add(Me.Panel1)
        Me.frEliminar.Location = New System.Drawing.Point(275, 48)
        Me.frEliminar.Name = "frEliminar"
        Me.frEliminar.Size = New System.Drawing.Size(490, 344)
        Me.frEliminar.TabIndex = 66
        Me.frEliminar.Visible = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelar.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(256, 296)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(200, 40)
        Me.cmdCancelar.TabIndex = 56
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAceptar.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(38, 296)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(200, 40)
        Me.cmdAceptar.TabIndex = 56
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(19, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Aviso!!"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picFoto)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(488, 240)
        Me.Panel1.TabIndex = 1
        '
        'picFoto
        '
        Me.picFoto.Location = New System.Drawing.Point(83, 16)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(328, 208)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto.TabIndex = 3
        Me.picFoto.TabStop = False
        '
        'frAltaImagenes
        '
        Me.frAltaImagenes.BackColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.frAltaImagenes.Controls.Add(Me.frGoogle)
        Me.frAltaImagenes.Controls.Add(Me.Label6)
        Me.frAltaImagenes.Controls.Add(Me.Label5)
        Me.frAltaImagenes.Controls.Add(Me.Label4)
        Me.frAltaImagenes.Controls.Add(Me.Label3)
        Me.frAltaImagenes.Controls.Add(Me.Button1)
        Me.frAltaImagenes.Controls.Add(Me.cmdGuardarFoto)
        Me.frAltaImagenes.Controls.Add(Me.Label2)
        Me.frAltaImagenes.Controls.Add(Me.Panel3)
        Me.frAltaImagenes.Location = New System.Drawing.Point(44, 24)
        Me.frAltaImagenes.Name = "frAltaImagenes"
        Me.frAltaImagenes.Size = New System.Drawing.Size(896, 584)
        Me.frAltaImagenes.TabIndex = 101
        Me.frAltaImagenes.Visible = False
        '
        'frGoogle
        '
        Me.frGoogle.BackColor = System.Drawing.Color.Silver
        Me.frGoogle.Controls.Add(Me.cmdBuscarImagenes)
        Me.frGoogle.Controls.Add(Me.frEspera)
        Me.frGoogle.Controls.Add(Me.Label7)
        Me.frGoogle.Controls.Add(Me.cmdSalirGoogle)
        Me.frGoogle.Controls.Add(Me.cmdBuscarGoogle)
        Me.frGoogle.Controls.Add(Me.txtBusqueda)
        Me.frGoogle.Controls.Add(Me.PanelImagenes)
        Me.frGoogle.Location = New System.Drawing.Point(270, 71)
        Me.frGoogle.Name = "frGoogle"
        Me.frGoogle.Size = New System.Drawing.Size(381, 473)
        Me.frGoogle.TabIndex = 120
        Me.frGoogle.Visible = False
        '
        'cmdBuscarImagenes
        '
        Me.cmdBuscarImagenes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBuscarImagenes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBuscarImagenes.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscarImagenes.Image = CType(resources.GetObject("cmdBuscarImagenes.Image"), System.Drawing.Image)
        Me.cmdBuscarImagenes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarImagenes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscarImagenes.Location = New System.Drawing.Point(12, 424)
        Me.cmdBuscarImagenes.Name = "cmdBuscarImagenes"
        Me.cmdBuscarImagenes.Size = New System.Drawing.Size(352, 40)
        Me.cmdBuscarImagenes.TabIndex = 19
        Me.cmdBuscarImagenes.Text = "Buscar mas imagenes..."
        Me.cmdBuscarImagenes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarImagenes.UseVisualStyleBackColor = False
        '
        'frEspera
        '
        Me.frEspera.Controls.Add(Me.pbTimer)
        Me.frEspera.Controls.Add(Me.Label8)
        Me.frEspera.Location = New System.Drawing.Point(7, 248)
        Me.frEspera.Name = "frEspera"
        Me.frEspera.Size = New System.Drawing.Size(363, 69)
        Me.frEspera.TabIndex = 18
        Me.frEspera.Visible = False
        '
        'pbTimer
        '
        Me.pbTimer.Location = New System.Drawing.Point(32, 35)
        Me.pbTimer.Name = "pbTimer"
        Me.pbTimer.Size = New System.Drawing.Size(302, 23)
        Me.pbTimer.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(342, 18)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Buscando imágenes, un momento por favor..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 18)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Búsqueda:"
        '
        'cmdSalirGoogle
        '
        Me.cmdSalirGoogle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSalirGoogle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSalirGoogle.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalirGoogle.Image = CType(resources.GetObject("cmdSalirGoogle.Image"), System.Drawing.Image)
        Me.cmdSalirGoogle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalirGoogle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSalirGoogle.Location = New System.Drawing.Point(156, 56)
        Me.cmdSalirGoogle.Name = "cmdSalirGoogle"
        Me.cmdSalirGoogle.Size = New System.Drawing.Size(210, 25)
        Me.cmdSalirGoogle.TabIndex = 16
        Me.cmdSalirGoogle.Text = "Salir"
        Me.cmdSalirGoogle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalirGoogle.UseVisualStyleBackColor = False
        '
        'cmdBuscarGoogle
        '
        Me.cmdBuscarGoogle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBuscarGoogle.Location = New System.Drawing.Point(282, 7)
        Me.cmdBuscarGoogle.Name = "cmdBuscarGoogle"
        Me.cmdBuscarGoogle.Size = New System.Drawing.Size(84, 21)
        Me.cmdBuscarGoogle.TabIndex = 14
        Me.cmdBuscarGoogle.Text = "Buscar"
        Me.cmdBuscarGoogle.UseVisualStyleBackColor = True
        Me.cmdBuscarGoogle.Visible = False
        '
        'txtBusqueda
        '
        Me.txtBusqueda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusqueda.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusqueda.Location = New System.Drawing.Point(9, 6)
        Me.txtBusqueda.Name = "txtBusqueda"
        Me.txtBusqueda.Size = New System.Drawing.Size(270, 25)
        Me.txtBusqueda.TabIndex = 13
        Me.txtBusqueda.Text = "Peinados"
        '
        'PanelImagenes
        '
        Me.PanelImagenes.BackColor = System.Drawing.Color.Silver
        Me.PanelImagenes.ColorActivado = True
        Me.PanelImagenes.ColorFondoPanel = System.Drawing.Color.Silver
        Me.PanelImagenes.ColorVisible = False
        Me.PanelImagenes.FlechaDerVisible = False
        Me.PanelImagenes.FlechaIzqVisible = False
        Me.PanelImagenes.Location = New System.Drawing.Point(4, 147)
        Me.PanelImagenes.MovimientoActivado = True
        Me.PanelImagenes.MovimientoVisible = False
        Me.PanelImagenes.Name = "PanelImagenes"
        Me.PanelImagenes.NumColumnasPanelInterno = 3
        Me.PanelImagenes.NumFilasPanelInterno = 2
        Me.PanelImagenes.Size = New System.Drawing.Size(373, 274)
        Me.PanelImagenes.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(706, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 18)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "Mediante "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(534, 516)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(334, 21)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Seleccionar una imagen en su ordenador"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(22, 557)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(334, 21)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "Imagenes de la nube de Google"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(16, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(334, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Probar racket"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(703, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(170, 40)
        Me.Button1.TabIndex = 56
        Me.Button1.Text = "Cancelar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdGuardarFoto
        '
        Me.cmdGuardarFoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdGuardarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGuardarFoto.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGuardarFoto.Image = CType(resources.GetObject("cmdGuardarFoto.Image"), System.Drawing.Image)
        Me.cmdGuardarFoto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdGuardarFoto.Location = New System.Drawing.Point(326, 48)
        Me.cmdGuardarFoto.Name = "cmdGuardarFoto"
        Me.cmdGuardarFoto.Size = New System.Drawing.Size(279, 40)
        Me.cmdGuardarFoto.TabIndex = 56
        Me.cmdGuardarFoto.Text = "Aceptar"
        Me.cmdGuardarFoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGuardarFoto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdGuardarFoto.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(336, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(251, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Seleccionar una imagen:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdMyPC)
        Me.Panel3.Controls.Add(Me.cmdGoogle)
        Me.Panel3.Controls.Add(Me.picFotoAlta)
        Me.Panel3.Location = New System.Drawing.Point(19, 56)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(481, 472)
        Me.Panel3.TabIndex = 100
        '
        'cmdMyPC
        '
        Me.cmdMyPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdMyPC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMyPC.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMyPC.Image = CType(resources.GetObject("cmdMyPC.Image"), System.Drawing.Image)
        Me.cmdMyPC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMyPC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdMyPC.Location = New System.Drawing.Point(176, 8)
        Me.cmdMyPC.Name = "cmdMyPC"
        Me.cmdMyPC.Size = New System.Drawing.Size(200, 40)
        Me.cmdMyPC.TabIndex = 57
        Me.cmdMyPC.Text = "Mi ordenador"
        Me.cmdMyPC.UseVisualStyleBackColor = False
        '
        'cmdGoogle
        '
        Me.cmdGoogle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdGoogle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGoogle.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGoogle.Image = CType(resources.GetObject("cmdGoogle.Image"), System.Drawing.Image)
        Me.cmdGoogle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGoogle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdGoogle.Location = New System.Drawing.Point(392, 8)
        Me.cmdGoogle.Name = "cmdGoogle"
        Me.cmdGoogle.Size = New System.Drawing.Size(69, 40)
        Me.cmdGoogle.TabIndex = 57
        Me.cmdGoogle.Text = "Red"
        Me.cmdGoogle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGoogle.UseVisualStyleBackColor = False
        Me.cmdGoogle.Visible = False
        '
        'picFotoAlta
        '
        Me.picFotoAlta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFotoAlta.Location = New System.Drawing.Point(13, 58)
        Me.picFotoAlta.Name = "picFotoAlta"
        Me.picFotoAlta.Size = New System.Drawing.Size(448, 380)
        Me.picFotoAlta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFotoAlta.TabIndex = 3
        Me.picFotoAlta.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.Button4)
        Me.Frame4.Controls.Add(Me.Button3)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.Button2)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(559, 48)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(445, 536)
        Me.Frame4.TabIndex = 98
        Me.Frame4.Visible = False
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbIdiomas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 15
        Me.lbIdiomas.Items.AddRange(New Object() {"Spanish", "English", "French", "Portuguese", "Catàn", "Euskera", "Galician"})
        Me.lbIdiomas.Location = New System.Drawing.Point(14, 7)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(168, 47)
        Me.lbIdiomas.TabIndex = 18
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(216, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(216, 40)
        Me.Button4.TabIndex = 16
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(17, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(208, 40)
        Me.Button3.TabIndex = 15
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(337, 8)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(88, 40)
        Me.fr_Zoom4.TabIndex = 13
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(16, 107)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 40)
        Me.Button2.TabIndex = 11
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(256, 8)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(80, 40)
        Me.fr_Zoom3.TabIndex = 14
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(120, 8)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(128, 40)
        Me.fr_Zoom2.TabIndex = 12
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(1, 8)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(128, 40)
        Me.fr_Zoom1.TabIndex = 10
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(60, 1000)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(32, 32)
        Me.ImagenTitulo.TabIndex = 97
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(0, 600)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(768, 48)
        Me.fr_botones.TabIndex = 22
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNuevo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNuevo.Location = New System.Drawing.Point(0, 0)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(128, 48)
        Me.cmdNuevo.TabIndex = 30
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(687, 8)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(72, 32)
        Me.cmd_Ayuda.TabIndex = 57
        Me.cmd_Ayuda.Text = "?"
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(655, 11)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(104, 32)
        Me.cmd_Salir.TabIndex = 56
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(98, 1000)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(25, 14)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 21
        Me.Bandera.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(128, 1000)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(272, 24)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Catalogo de peinados"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.frHijo.Controls.Add(Me.panelFotos)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Location = New System.Drawing.Point(0, 32)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1088, 640)
        Me.frHijo.TabIndex = 96
        '
        'panelFotos
        '
        Me.panelFotos.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.panelFotos.ColorActivado = True
        Me.panelFotos.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.panelFotos.ColorVisible = False
        Me.panelFotos.FlechaDerVisible = False
        Me.panelFotos.FlechaIzqVisible = False
        Me.panelFotos.Location = New System.Drawing.Point(0, 0)
        Me.panelFotos.MovimientoActivado = True
        Me.panelFotos.MovimientoVisible = False
        Me.panelFotos.Name = "panelFotos"
        Me.panelFotos.NumColumnasPanelInterno = 3
        Me.panelFotos.NumFilasPanelInterno = 2
        Me.panelFotos.Size = New System.Drawing.Size(1086, 638)
        Me.panelFotos.TabIndex = 22
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 520)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1088, 40)
        Me.fr_SeparacionH1.TabIndex = 17
        '
        'frmCatalogoPeinados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1032, 653)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(648, 710)
        Me.Name = "frmCatalogoPeinados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catálogo de peinados"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.frEliminar.ResumeLayout(False)
        Me.frEliminar.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frAltaImagenes.ResumeLayout(False)
        Me.frAltaImagenes.PerformLayout()
        Me.frGoogle.ResumeLayout(False)
        Me.frGoogle.PerformLayout()
        Me.frEspera.ResumeLayout(False)
        Me.frEspera.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picFotoAlta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_botones.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents panelFotos As PanelTactil.PanelTactil
    Friend WithEvents frEliminar As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picFoto As PictureBox
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents frAltaImagenes As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdGuardarFoto As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picFotoAlta As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdMyPC As Button
    Friend WithEvents cmdGoogle As Button
    Friend WithEvents frGoogle As Panel
    Friend WithEvents cmdBuscarGoogle As Button
    Friend WithEvents txtBusqueda As TextBox
    Friend WithEvents PanelImagenes As PanelTactil.PanelTactil
    Friend WithEvents cmdSalirGoogle As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents frEspera As Panel
    Friend WithEvents pbTimer As ProgressBar
    Friend WithEvents Label8 As Label
    Friend WithEvents cmdBuscarImagenes As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
End Class
