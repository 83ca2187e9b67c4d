Partial Class frmImportacion
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportacion))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdImportar = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.lblImportacionFinalizada = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.frClientes = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CpMissingPicture = New System.Windows.Forms.PictureBox()
        Me.CpOkPicture = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_CP = New System.Windows.Forms.Button()
        Me.picNo_Provincia = New System.Windows.Forms.PictureBox()
        Me.picOK_Provincia = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Provincia = New System.Windows.Forms.Button()
        Me.picNo_Poblacion = New System.Windows.Forms.PictureBox()
        Me.picOK_Poblacion = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Poblacion = New System.Windows.Forms.Button()
        Me.picNo_Direccion = New System.Windows.Forms.PictureBox()
        Me.picOK_Direccion = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Direccion = New System.Windows.Forms.Button()
        Me.picNo_Email = New System.Windows.Forms.PictureBox()
        Me.picOK_Email = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Email = New System.Windows.Forms.Button()
        Me.picNo_Movil = New System.Windows.Forms.PictureBox()
        Me.picOK_Movil = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Movil = New System.Windows.Forms.Button()
        Me.picNo_Telefono = New System.Windows.Forms.PictureBox()
        Me.picOK_Telefono = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Telefono = New System.Windows.Forms.Button()
        Me.TaxIdMissingPicture = New System.Windows.Forms.PictureBox()
        Me.TaxIdOkPicture = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Cif = New System.Windows.Forms.Button()
        Me.picNo_Comercial = New System.Windows.Forms.PictureBox()
        Me.picOK_Comercial = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Apellidos = New System.Windows.Forms.Button()
        Me.picNo_Nombre = New System.Windows.Forms.PictureBox()
        Me.picOK_Nombre = New System.Windows.Forms.PictureBox()
        Me.cmd_Cliente_Nombre = New System.Windows.Forms.Button()
        Me.frProductos = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picNO_ProdCBarras = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdCBarras = New System.Windows.Forms.PictureBox()
        Me.cmdProd_CBarras = New System.Windows.Forms.Button()
        Me.picNO_ProdStock = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdStock = New System.Windows.Forms.PictureBox()
        Me.cmdProd_Stock = New System.Windows.Forms.Button()
        Me.picNO_ProdCoste = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdCoste = New System.Windows.Forms.PictureBox()
        Me.cmdProd_Coste = New System.Windows.Forms.Button()
        Me.picNO_ProdImpuesto = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdImpuesto = New System.Windows.Forms.PictureBox()
        Me.cmdProd_Impuesto = New System.Windows.Forms.Button()
        Me.picNO_ProdPrecio = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdPrecio = New System.Windows.Forms.PictureBox()
        Me.cmdProd_Precio = New System.Windows.Forms.Button()
        Me.picNo_ProdNombre = New System.Windows.Forms.PictureBox()
        Me.picOk_ProdNombre = New System.Windows.Forms.PictureBox()
        Me.cmdProd_Nombre = New System.Windows.Forms.Button()
        Me.frServicios = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdNOServ_Impuesto = New System.Windows.Forms.PictureBox()
        Me.cmdOKServ_Impuesto = New System.Windows.Forms.PictureBox()
        Me.cmdServ_Impuesto = New System.Windows.Forms.Button()
        Me.cmdNOServ_Precio = New System.Windows.Forms.PictureBox()
        Me.cmdOKServ_Precio = New System.Windows.Forms.PictureBox()
        Me.cmdServ_Precio = New System.Windows.Forms.Button()
        Me.cmdNOServ_Descripcion = New System.Windows.Forms.PictureBox()
        Me.cmdOKServ_Descripcion = New System.Windows.Forms.PictureBox()
        Me.cmdServ_Descripcion = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbOrigen = New System.Windows.Forms.ListBox()
        Me.frProgreso = New System.Windows.Forms.Panel()
        Me.progreso = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.frClientes.SuspendLayout()
        CType(Me.CpMissingPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CpOkPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Provincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Provincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Poblacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Poblacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Direccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Direccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Movil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Movil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Telefono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Telefono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdMissingPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdOkPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Comercial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Comercial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_Nombre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK_Nombre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frProductos.SuspendLayout()
        CType(Me.picNO_ProdCBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdCBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNO_ProdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNO_ProdCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNO_ProdImpuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdImpuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNO_ProdPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo_ProdNombre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk_ProdNombre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frServicios.SuspendLayout()
        CType(Me.cmdNOServ_Impuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOKServ_Impuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNOServ_Precio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOKServ_Precio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNOServ_Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOKServ_Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.frProgreso.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdImportar)
        Me.Panel2.Controls.Add(Me.cmdSalir)
        Me.Panel2.Controls.Add(Me.lblImportacionFinalizada)
        Me.Panel2.Location = New System.Drawing.Point(-2, 504)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(690, 43)
        Me.Panel2.TabIndex = 530
        'cmdImportar
        Me.cmdImportar.BackColor = System.Drawing.Color.White
        Me.cmdImportar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdImportar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImportar.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportar.ForeColor = System.Drawing.Color.Black
        Me.cmdImportar.Image = CType(resources.GetObject("cmdImportar.Image"), System.Drawing.Image)
        Me.cmdImportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImportar.Location = New System.Drawing.Point(466, 6)
        Me.cmdImportar.Name = "cmdImportar"
        Me.cmdImportar.Size = New System.Drawing.Size(108, 34)
        Me.cmdImportar.TabIndex = 2
        Me.cmdImportar.Text = "Importar"
        Me.cmdImportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdImportar.UseVisualStyleBackColor = False
        Me.cmdImportar.Visible = False
        'cmdSalir
        Me.cmdSalir.BackColor = System.Drawing.Color.White
        Me.cmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSalir.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalir.ForeColor = System.Drawing.Color.Black
        Me.cmdSalir.Image = CType(resources.GetObject("cmdSalir.Image"), System.Drawing.Image)
        Me.cmdSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.Location = New System.Drawing.Point(581, 6)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(108, 34)
        Me.cmdSalir.TabIndex = 3
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSalir.UseVisualStyleBackColor = False
        'lblImportacionFinalizada
        Me.lblImportacionFinalizada.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportacionFinalizada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblImportacionFinalizada.Location = New System.Drawing.Point(12, 7)
        Me.lblImportacionFinalizada.Name = "lblImportacionFinalizada"
        Me.lblImportacionFinalizada.Size = New System.Drawing.Size(324, 29)
        Me.lblImportacionFinalizada.TabIndex = 6
        Me.lblImportacionFinalizada.Text = "Importación Finalizada"
        Me.lblImportacionFinalizada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImportacionFinalizada.Visible = False
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(71, 102)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(566, 403)
        Me.Panel3.TabIndex = 578
        'Panel5
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Panel5.Controls.Add(Me.frClientes)
        Me.Panel5.Controls.Add(Me.frProductos)
        Me.Panel5.Controls.Add(Me.frServicios)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Location = New System.Drawing.Point(4, -1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(558, 275)
        Me.Panel5.TabIndex = 579
        'frClientes
        Me.frClientes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frClientes.Controls.Add(Me.Label5)
        Me.frClientes.Controls.Add(Me.CpMissingPicture)
        Me.frClientes.Controls.Add(Me.CpOkPicture)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_CP)
        Me.frClientes.Controls.Add(Me.picNo_Provincia)
        Me.frClientes.Controls.Add(Me.picOK_Provincia)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Provincia)
        Me.frClientes.Controls.Add(Me.picNo_Poblacion)
        Me.frClientes.Controls.Add(Me.picOK_Poblacion)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Poblacion)
        Me.frClientes.Controls.Add(Me.picNo_Direccion)
        Me.frClientes.Controls.Add(Me.picOK_Direccion)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Direccion)
        Me.frClientes.Controls.Add(Me.picNo_Email)
        Me.frClientes.Controls.Add(Me.picOK_Email)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Email)
        Me.frClientes.Controls.Add(Me.picNo_Movil)
        Me.frClientes.Controls.Add(Me.picOK_Movil)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Movil)
        Me.frClientes.Controls.Add(Me.picNo_Telefono)
        Me.frClientes.Controls.Add(Me.picOK_Telefono)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Telefono)
        Me.frClientes.Controls.Add(Me.TaxIdMissingPicture)
        Me.frClientes.Controls.Add(Me.TaxIdOkPicture)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Cif)
        Me.frClientes.Controls.Add(Me.picNo_Comercial)
        Me.frClientes.Controls.Add(Me.picOK_Comercial)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Apellidos)
        Me.frClientes.Controls.Add(Me.picNo_Nombre)
        Me.frClientes.Controls.Add(Me.picOK_Nombre)
        Me.frClientes.Controls.Add(Me.cmd_Cliente_Nombre)
        Me.frClientes.Location = New System.Drawing.Point(4, 25)
        Me.frClientes.Name = "frClientes"
        Me.frClientes.Size = New System.Drawing.Size(624, 248)
        Me.frClientes.TabIndex = 631
        Me.frClientes.Visible = False
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 530
        Me.Label5.Text = "Cliente"
        Me.Label5.Visible = False
        'CpMissingPicture
        Me.CpMissingPicture.Image = CType(resources.GetObject("picNO_CP.Image"), System.Drawing.Image)
        Me.CpMissingPicture.Location = New System.Drawing.Point(331, 201)
        Me.CpMissingPicture.Name = "picNO_CP"
        Me.CpMissingPicture.Size = New System.Drawing.Size(34, 32)
        Me.CpMissingPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CpMissingPicture.TabIndex = 602
        Me.CpMissingPicture.TabStop = False
        Me.CpMissingPicture.Visible = False
        'CpOkPicture
        Me.CpOkPicture.Image = CType(resources.GetObject("picOK_CP.Image"), System.Drawing.Image)
        Me.CpOkPicture.Location = New System.Drawing.Point(331, 201)
        Me.CpOkPicture.Name = "picOK_CP"
        Me.CpOkPicture.Size = New System.Drawing.Size(36, 32)
        Me.CpOkPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CpOkPicture.TabIndex = 601
        Me.CpOkPicture.TabStop = False
        Me.CpOkPicture.Visible = False
        'cmd_Cliente_CP
        Me.cmd_Cliente_CP.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_CP.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_CP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_CP.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_CP.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_CP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_CP.Location = New System.Drawing.Point(413, 199)
        Me.cmd_Cliente_CP.Name = "cmd_Cliente_CP"
        Me.cmd_Cliente_CP.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_CP.TabIndex = 25
        Me.cmd_Cliente_CP.Text = "C.Postal"
        Me.cmd_Cliente_CP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_CP.UseVisualStyleBackColor = False
        'picNo_Provincia
        Me.picNo_Provincia.Image = CType(resources.GetObject("picNo_Provincia.Image"), System.Drawing.Image)
        Me.picNo_Provincia.Location = New System.Drawing.Point(331, 166)
        Me.picNo_Provincia.Name = "picNo_Provincia"
        Me.picNo_Provincia.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Provincia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Provincia.TabIndex = 500
        Me.picNo_Provincia.TabStop = False
        Me.picNo_Provincia.Visible = False
        'picOK_Provincia
        Me.picOK_Provincia.Image = CType(resources.GetObject("picOK_Provincia.Image"), System.Drawing.Image)
        Me.picOK_Provincia.Location = New System.Drawing.Point(331, 166)
        Me.picOK_Provincia.Name = "picOK_Provincia"
        Me.picOK_Provincia.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Provincia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Provincia.TabIndex = 522
        Me.picOK_Provincia.TabStop = False
        Me.picOK_Provincia.Visible = False
        'cmd_Cliente_Provincia
        Me.cmd_Cliente_Provincia.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Provincia.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Provincia.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Provincia.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Provincia.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Provincia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Provincia.Location = New System.Drawing.Point(413, 164)
        Me.cmd_Cliente_Provincia.Name = "cmd_Cliente_Provincia"
        Me.cmd_Cliente_Provincia.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Provincia.TabIndex = 13
        Me.cmd_Cliente_Provincia.Text = "Provincia"
        Me.cmd_Cliente_Provincia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Provincia.UseVisualStyleBackColor = False
        'picNo_Poblacion
        Me.picNo_Poblacion.Image = CType(resources.GetObject("picNo_Poblacion.Image"), System.Drawing.Image)
        Me.picNo_Poblacion.Location = New System.Drawing.Point(331, 131)
        Me.picNo_Poblacion.Name = "picNo_Poblacion"
        Me.picNo_Poblacion.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Poblacion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Poblacion.TabIndex = 498
        Me.picNo_Poblacion.TabStop = False
        Me.picNo_Poblacion.Visible = False
        'picOK_Poblacion
        Me.picOK_Poblacion.Image = CType(resources.GetObject("picOK_Poblacion.Image"), System.Drawing.Image)
        Me.picOK_Poblacion.Location = New System.Drawing.Point(331, 131)
        Me.picOK_Poblacion.Name = "picOK_Poblacion"
        Me.picOK_Poblacion.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Poblacion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Poblacion.TabIndex = 509
        Me.picOK_Poblacion.TabStop = False
        Me.picOK_Poblacion.Visible = False
        'cmd_Cliente_Poblacion
        Me.cmd_Cliente_Poblacion.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Poblacion.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Poblacion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Poblacion.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Poblacion.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Poblacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Poblacion.Location = New System.Drawing.Point(413, 129)
        Me.cmd_Cliente_Poblacion.Name = "cmd_Cliente_Poblacion"
        Me.cmd_Cliente_Poblacion.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Poblacion.TabIndex = 19
        Me.cmd_Cliente_Poblacion.Text = "Poblacion"
        Me.cmd_Cliente_Poblacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Poblacion.UseVisualStyleBackColor = False
        'picNo_Direccion
        Me.picNo_Direccion.Image = CType(resources.GetObject("picNo_Direccion.Image"), System.Drawing.Image)
        Me.picNo_Direccion.Location = New System.Drawing.Point(331, 95)
        Me.picNo_Direccion.Name = "picNo_Direccion"
        Me.picNo_Direccion.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Direccion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Direccion.TabIndex = 488
        Me.picNo_Direccion.TabStop = False
        Me.picNo_Direccion.Visible = False
        'picOK_Direccion
        Me.picOK_Direccion.Image = CType(resources.GetObject("picOK_Direccion.Image"), System.Drawing.Image)
        Me.picOK_Direccion.Location = New System.Drawing.Point(331, 95)
        Me.picOK_Direccion.Name = "picOK_Direccion"
        Me.picOK_Direccion.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Direccion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Direccion.TabIndex = 508
        Me.picOK_Direccion.TabStop = False
        Me.picOK_Direccion.Visible = False
        'cmd_Cliente_Direccion
        Me.cmd_Cliente_Direccion.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Direccion.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Direccion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Direccion.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Direccion.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Direccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Direccion.Location = New System.Drawing.Point(413, 93)
        Me.cmd_Cliente_Direccion.Name = "cmd_Cliente_Direccion"
        Me.cmd_Cliente_Direccion.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Direccion.TabIndex = 14
        Me.cmd_Cliente_Direccion.Text = "Direccion"
        Me.cmd_Cliente_Direccion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Direccion.UseVisualStyleBackColor = False
        'picNo_Email
        Me.picNo_Email.Image = CType(resources.GetObject("picNo_Email.Image"), System.Drawing.Image)
        Me.picNo_Email.Location = New System.Drawing.Point(331, 60)
        Me.picNo_Email.Name = "picNo_Email"
        Me.picNo_Email.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Email.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Email.TabIndex = 506
        Me.picNo_Email.TabStop = False
        Me.picNo_Email.Visible = False
        'picOK_Email
        Me.picOK_Email.Image = CType(resources.GetObject("picOK_Email.Image"), System.Drawing.Image)
        Me.picOK_Email.Location = New System.Drawing.Point(331, 60)
        Me.picOK_Email.Name = "picOK_Email"
        Me.picOK_Email.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Email.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Email.TabIndex = 507
        Me.picOK_Email.TabStop = False
        Me.picOK_Email.Visible = False
        'cmd_Cliente_Email
        Me.cmd_Cliente_Email.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Email.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Email.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Email.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Email.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Email.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Email.Location = New System.Drawing.Point(413, 58)
        Me.cmd_Cliente_Email.Name = "cmd_Cliente_Email"
        Me.cmd_Cliente_Email.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Email.TabIndex = 21
        Me.cmd_Cliente_Email.Text = "Email"
        Me.cmd_Cliente_Email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Email.UseVisualStyleBackColor = False
        'picNo_Movil
        Me.picNo_Movil.Image = CType(resources.GetObject("picNo_Movil.Image"), System.Drawing.Image)
        Me.picNo_Movil.Location = New System.Drawing.Point(331, 24)
        Me.picNo_Movil.Name = "picNo_Movil"
        Me.picNo_Movil.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Movil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Movil.TabIndex = 504
        Me.picNo_Movil.TabStop = False
        Me.picNo_Movil.Visible = False
        'picOK_Movil
        Me.picOK_Movil.Image = CType(resources.GetObject("picOK_Movil.Image"), System.Drawing.Image)
        Me.picOK_Movil.Location = New System.Drawing.Point(331, 24)
        Me.picOK_Movil.Name = "picOK_Movil"
        Me.picOK_Movil.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Movil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Movil.TabIndex = 517
        Me.picOK_Movil.TabStop = False
        Me.picOK_Movil.Visible = False
        'cmd_Cliente_Movil
        Me.cmd_Cliente_Movil.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Movil.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Movil.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Movil.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Movil.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Movil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Movil.Location = New System.Drawing.Point(413, 22)
        Me.cmd_Cliente_Movil.Name = "cmd_Cliente_Movil"
        Me.cmd_Cliente_Movil.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Movil.TabIndex = 20
        Me.cmd_Cliente_Movil.Text = "Movil"
        Me.cmd_Cliente_Movil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Movil.UseVisualStyleBackColor = False
        'picNo_Telefono
        Me.picNo_Telefono.Image = CType(resources.GetObject("picNo_Telefono.Image"), System.Drawing.Image)
        Me.picNo_Telefono.Location = New System.Drawing.Point(107, 202)
        Me.picNo_Telefono.Name = "picNo_Telefono"
        Me.picNo_Telefono.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Telefono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Telefono.TabIndex = 500
        Me.picNo_Telefono.TabStop = False
        Me.picNo_Telefono.Visible = False
        'picOK_Telefono
        Me.picOK_Telefono.Image = CType(resources.GetObject("picOK_Telefono.Image"), System.Drawing.Image)
        Me.picOK_Telefono.Location = New System.Drawing.Point(107, 202)
        Me.picOK_Telefono.Name = "picOK_Telefono"
        Me.picOK_Telefono.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Telefono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Telefono.TabIndex = 518
        Me.picOK_Telefono.TabStop = False
        Me.picOK_Telefono.Visible = False
        'cmd_Cliente_Telefono
        Me.cmd_Cliente_Telefono.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Telefono.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Telefono.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Telefono.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Telefono.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Telefono.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Telefono.Location = New System.Drawing.Point(189, 200)
        Me.cmd_Cliente_Telefono.Name = "cmd_Cliente_Telefono"
        Me.cmd_Cliente_Telefono.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Telefono.TabIndex = 22
        Me.cmd_Cliente_Telefono.Text = "Telefono"
        Me.cmd_Cliente_Telefono.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Telefono.UseVisualStyleBackColor = False
        'TaxIdMissingPicture
        Me.TaxIdMissingPicture.Image = CType(resources.GetObject("picNo_Cif.Image"), System.Drawing.Image)
        Me.TaxIdMissingPicture.Location = New System.Drawing.Point(107, 167)
        Me.TaxIdMissingPicture.Name = "picNo_Cif"
        Me.TaxIdMissingPicture.Size = New System.Drawing.Size(34, 32)
        Me.TaxIdMissingPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TaxIdMissingPicture.TabIndex = 493
        Me.TaxIdMissingPicture.TabStop = False
        Me.TaxIdMissingPicture.Visible = False
        'TaxIdOkPicture
        Me.TaxIdOkPicture.Image = CType(resources.GetObject("picOK_Cif.Image"), System.Drawing.Image)
        Me.TaxIdOkPicture.Location = New System.Drawing.Point(107, 167)
        Me.TaxIdOkPicture.Name = "picOK_Cif"
        Me.TaxIdOkPicture.Size = New System.Drawing.Size(36, 32)
        Me.TaxIdOkPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TaxIdOkPicture.TabIndex = 526
        Me.TaxIdOkPicture.TabStop = False
        Me.TaxIdOkPicture.Visible = False
        'cmd_Cliente_Cif
        Me.cmd_Cliente_Cif.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Cif.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Cif.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Cif.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Cif.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Cif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Cif.Location = New System.Drawing.Point(189, 165)
        Me.cmd_Cliente_Cif.Name = "cmd_Cliente_Cif"
        Me.cmd_Cliente_Cif.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Cif.TabIndex = 16
        Me.cmd_Cliente_Cif.Text = "Cif"
        Me.cmd_Cliente_Cif.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Cif.UseVisualStyleBackColor = False
        'picNo_Comercial
        Me.picNo_Comercial.Image = CType(resources.GetObject("picNo_Comercial.Image"), System.Drawing.Image)
        Me.picNo_Comercial.Location = New System.Drawing.Point(107, 131)
        Me.picNo_Comercial.Name = "picNo_Comercial"
        Me.picNo_Comercial.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Comercial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Comercial.TabIndex = 503
        Me.picNo_Comercial.TabStop = False
        Me.picNo_Comercial.Visible = False
        'picOK_Comercial
        Me.picOK_Comercial.Image = CType(resources.GetObject("picOK_Comercial.Image"), System.Drawing.Image)
        Me.picOK_Comercial.Location = New System.Drawing.Point(107, 131)
        Me.picOK_Comercial.Name = "picOK_Comercial"
        Me.picOK_Comercial.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Comercial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Comercial.TabIndex = 506
        Me.picOK_Comercial.TabStop = False
        Me.picOK_Comercial.Visible = False
        'cmd_Cliente_Apellidos
        Me.cmd_Cliente_Apellidos.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Apellidos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Apellidos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Apellidos.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Apellidos.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Apellidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Apellidos.Location = New System.Drawing.Point(189, 129)
        Me.cmd_Cliente_Apellidos.Name = "cmd_Cliente_Apellidos"
        Me.cmd_Cliente_Apellidos.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Apellidos.TabIndex = 18
        Me.cmd_Cliente_Apellidos.Text = "Apellidos"
        Me.cmd_Cliente_Apellidos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Apellidos.UseVisualStyleBackColor = False
        'picNo_Nombre
        Me.picNo_Nombre.Image = CType(resources.GetObject("picNo_Nombre.Image"), System.Drawing.Image)
        Me.picNo_Nombre.Location = New System.Drawing.Point(107, 95)
        Me.picNo_Nombre.Name = "picNo_Nombre"
        Me.picNo_Nombre.Size = New System.Drawing.Size(34, 32)
        Me.picNo_Nombre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_Nombre.TabIndex = 489
        Me.picNo_Nombre.TabStop = False
        Me.picNo_Nombre.Visible = False
        'picOK_Nombre
        Me.picOK_Nombre.Image = CType(resources.GetObject("picOK_Nombre.Image"), System.Drawing.Image)
        Me.picOK_Nombre.Location = New System.Drawing.Point(107, 95)
        Me.picOK_Nombre.Name = "picOK_Nombre"
        Me.picOK_Nombre.Size = New System.Drawing.Size(36, 32)
        Me.picOK_Nombre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK_Nombre.TabIndex = 505
        Me.picOK_Nombre.TabStop = False
        Me.picOK_Nombre.Visible = False
        'cmd_Cliente_Nombre
        Me.cmd_Cliente_Nombre.BackColor = System.Drawing.Color.White
        Me.cmd_Cliente_Nombre.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmd_Cliente_Nombre.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Cliente_Nombre.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Cliente_Nombre.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cliente_Nombre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Cliente_Nombre.Location = New System.Drawing.Point(189, 93)
        Me.cmd_Cliente_Nombre.Name = "cmd_Cliente_Nombre"
        Me.cmd_Cliente_Nombre.Size = New System.Drawing.Size(96, 34)
        Me.cmd_Cliente_Nombre.TabIndex = 17
        Me.cmd_Cliente_Nombre.Text = "Nombre"
        Me.cmd_Cliente_Nombre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Cliente_Nombre.UseVisualStyleBackColor = False
        'frProductos
        Me.frProductos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frProductos.Controls.Add(Me.Label4)
        Me.frProductos.Controls.Add(Me.picNO_ProdCBarras)
        Me.frProductos.Controls.Add(Me.picOk_ProdCBarras)
        Me.frProductos.Controls.Add(Me.cmdProd_CBarras)
        Me.frProductos.Controls.Add(Me.picNO_ProdStock)
        Me.frProductos.Controls.Add(Me.picOk_ProdStock)
        Me.frProductos.Controls.Add(Me.cmdProd_Stock)
        Me.frProductos.Controls.Add(Me.picNO_ProdCoste)
        Me.frProductos.Controls.Add(Me.picOk_ProdCoste)
        Me.frProductos.Controls.Add(Me.cmdProd_Coste)
        Me.frProductos.Controls.Add(Me.picNO_ProdImpuesto)
        Me.frProductos.Controls.Add(Me.picOk_ProdImpuesto)
        Me.frProductos.Controls.Add(Me.cmdProd_Impuesto)
        Me.frProductos.Controls.Add(Me.picNO_ProdPrecio)
        Me.frProductos.Controls.Add(Me.picOk_ProdPrecio)
        Me.frProductos.Controls.Add(Me.cmdProd_Precio)
        Me.frProductos.Controls.Add(Me.picNo_ProdNombre)
        Me.frProductos.Controls.Add(Me.picOk_ProdNombre)
        Me.frProductos.Controls.Add(Me.cmdProd_Nombre)
        Me.frProductos.Location = New System.Drawing.Point(4, 25)
        Me.frProductos.Name = "frProductos"
        Me.frProductos.Size = New System.Drawing.Size(660, 248)
        Me.frProductos.TabIndex = 600
        Me.frProductos.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 531
        Me.Label4.Text = "Producto"
        Me.Label4.Visible = False
        'picNO_ProdCBarras
        Me.picNO_ProdCBarras.Image = CType(resources.GetObject("picNO_ProdCBarras.Image"), System.Drawing.Image)
        Me.picNO_ProdCBarras.Location = New System.Drawing.Point(331, 204)
        Me.picNO_ProdCBarras.Name = "picNO_ProdCBarras"
        Me.picNO_ProdCBarras.Size = New System.Drawing.Size(34, 32)
        Me.picNO_ProdCBarras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNO_ProdCBarras.TabIndex = 500
        Me.picNO_ProdCBarras.TabStop = False
        Me.picNO_ProdCBarras.Visible = False
        'picOk_ProdCBarras
        Me.picOk_ProdCBarras.Image = CType(resources.GetObject("picOk_ProdCBarras.Image"), System.Drawing.Image)
        Me.picOk_ProdCBarras.Location = New System.Drawing.Point(331, 204)
        Me.picOk_ProdCBarras.Name = "picOk_ProdCBarras"
        Me.picOk_ProdCBarras.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdCBarras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdCBarras.TabIndex = 518
        Me.picOk_ProdCBarras.TabStop = False
        Me.picOk_ProdCBarras.Visible = False
        'cmdProd_CBarras
        Me.cmdProd_CBarras.BackColor = System.Drawing.Color.White
        Me.cmdProd_CBarras.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_CBarras.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_CBarras.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_CBarras.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_CBarras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_CBarras.Location = New System.Drawing.Point(413, 202)
        Me.cmdProd_CBarras.Name = "cmdProd_CBarras"
        Me.cmdProd_CBarras.Size = New System.Drawing.Size(118, 34)
        Me.cmdProd_CBarras.TabIndex = 34
        Me.cmdProd_CBarras.Text = "C.Barras"
        Me.cmdProd_CBarras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_CBarras.UseVisualStyleBackColor = False
        'picNO_ProdStock
        Me.picNO_ProdStock.Image = CType(resources.GetObject("picNO_ProdStock.Image"), System.Drawing.Image)
        Me.picNO_ProdStock.Location = New System.Drawing.Point(331, 168)
        Me.picNO_ProdStock.Name = "picNO_ProdStock"
        Me.picNO_ProdStock.Size = New System.Drawing.Size(34, 32)
        Me.picNO_ProdStock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNO_ProdStock.TabIndex = 506
        Me.picNO_ProdStock.TabStop = False
        Me.picNO_ProdStock.Visible = False
        'picOk_ProdStock
        Me.picOk_ProdStock.Image = CType(resources.GetObject("picOk_ProdStock.Image"), System.Drawing.Image)
        Me.picOk_ProdStock.Location = New System.Drawing.Point(331, 168)
        Me.picOk_ProdStock.Name = "picOk_ProdStock"
        Me.picOk_ProdStock.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdStock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdStock.TabIndex = 517
        Me.picOk_ProdStock.TabStop = False
        Me.picOk_ProdStock.Visible = False
        'cmdProd_Stock
        Me.cmdProd_Stock.BackColor = System.Drawing.Color.White
        Me.cmdProd_Stock.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_Stock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_Stock.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_Stock.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_Stock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_Stock.Location = New System.Drawing.Point(413, 166)
        Me.cmdProd_Stock.Name = "cmdProd_Stock"
        Me.cmdProd_Stock.Size = New System.Drawing.Size(118, 34)
        Me.cmdProd_Stock.TabIndex = 31
        Me.cmdProd_Stock.Text = "Stock"
        Me.cmdProd_Stock.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_Stock.UseVisualStyleBackColor = False
        'picNO_ProdCoste
        Me.picNO_ProdCoste.Image = CType(resources.GetObject("picNO_ProdCoste.Image"), System.Drawing.Image)
        Me.picNO_ProdCoste.Location = New System.Drawing.Point(331, 131)
        Me.picNO_ProdCoste.Name = "picNO_ProdCoste"
        Me.picNO_ProdCoste.Size = New System.Drawing.Size(34, 32)
        Me.picNO_ProdCoste.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNO_ProdCoste.TabIndex = 503
        Me.picNO_ProdCoste.TabStop = False
        Me.picNO_ProdCoste.Visible = False
        'picOk_ProdCoste
        Me.picOk_ProdCoste.Image = CType(resources.GetObject("picOk_ProdCoste.Image"), System.Drawing.Image)
        Me.picOk_ProdCoste.Location = New System.Drawing.Point(331, 131)
        Me.picOk_ProdCoste.Name = "picOk_ProdCoste"
        Me.picOk_ProdCoste.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdCoste.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdCoste.TabIndex = 516
        Me.picOk_ProdCoste.TabStop = False
        Me.picOk_ProdCoste.Visible = False
        'cmdProd_Coste
        Me.cmdProd_Coste.BackColor = System.Drawing.Color.White
        Me.cmdProd_Coste.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_Coste.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_Coste.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_Coste.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_Coste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_Coste.Location = New System.Drawing.Point(413, 129)
        Me.cmdProd_Coste.Name = "cmdProd_Coste"
        Me.cmdProd_Coste.Size = New System.Drawing.Size(118, 34)
        Me.cmdProd_Coste.TabIndex = 30
        Me.cmdProd_Coste.Text = "Coste"
        Me.cmdProd_Coste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_Coste.UseVisualStyleBackColor = False
        'picNO_ProdImpuesto
        Me.picNO_ProdImpuesto.Image = CType(resources.GetObject("picNO_ProdImpuesto.Image"), System.Drawing.Image)
        Me.picNO_ProdImpuesto.Location = New System.Drawing.Point(331, 23)
        Me.picNO_ProdImpuesto.Name = "picNO_ProdImpuesto"
        Me.picNO_ProdImpuesto.Size = New System.Drawing.Size(34, 32)
        Me.picNO_ProdImpuesto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNO_ProdImpuesto.TabIndex = 504
        Me.picNO_ProdImpuesto.TabStop = False
        Me.picNO_ProdImpuesto.Visible = False
        'picOk_ProdImpuesto
        Me.picOk_ProdImpuesto.Image = CType(resources.GetObject("picOk_ProdImpuesto.Image"), System.Drawing.Image)
        Me.picOk_ProdImpuesto.Location = New System.Drawing.Point(331, 23)
        Me.picOk_ProdImpuesto.Name = "picOk_ProdImpuesto"
        Me.picOk_ProdImpuesto.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdImpuesto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdImpuesto.TabIndex = 508
        Me.picOk_ProdImpuesto.TabStop = False
        Me.picOk_ProdImpuesto.Visible = False
        'cmdProd_Impuesto
        Me.cmdProd_Impuesto.BackColor = System.Drawing.Color.White
        Me.cmdProd_Impuesto.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_Impuesto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_Impuesto.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_Impuesto.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_Impuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_Impuesto.Location = New System.Drawing.Point(413, 21)
        Me.cmdProd_Impuesto.Name = "cmdProd_Impuesto"
        Me.cmdProd_Impuesto.Size = New System.Drawing.Size(120, 34)
        Me.cmdProd_Impuesto.TabIndex = 37
        Me.cmdProd_Impuesto.Text = "Impuesto"
        Me.cmdProd_Impuesto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_Impuesto.UseVisualStyleBackColor = False
        'picNO_ProdPrecio
        Me.picNO_ProdPrecio.Image = CType(resources.GetObject("picNO_ProdPrecio.Image"), System.Drawing.Image)
        Me.picNO_ProdPrecio.Location = New System.Drawing.Point(331, 95)
        Me.picNO_ProdPrecio.Name = "picNO_ProdPrecio"
        Me.picNO_ProdPrecio.Size = New System.Drawing.Size(34, 32)
        Me.picNO_ProdPrecio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNO_ProdPrecio.TabIndex = 509
        Me.picNO_ProdPrecio.TabStop = False
        Me.picNO_ProdPrecio.Visible = False
        'picOk_ProdPrecio
        Me.picOk_ProdPrecio.Image = CType(resources.GetObject("picOk_ProdPrecio.Image"), System.Drawing.Image)
        Me.picOk_ProdPrecio.Location = New System.Drawing.Point(331, 95)
        Me.picOk_ProdPrecio.Name = "picOk_ProdPrecio"
        Me.picOk_ProdPrecio.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdPrecio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdPrecio.TabIndex = 514
        Me.picOk_ProdPrecio.TabStop = False
        Me.picOk_ProdPrecio.Visible = False
        'cmdProd_Precio
        Me.cmdProd_Precio.BackColor = System.Drawing.Color.White
        Me.cmdProd_Precio.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_Precio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_Precio.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_Precio.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_Precio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_Precio.Location = New System.Drawing.Point(413, 93)
        Me.cmdProd_Precio.Name = "cmdProd_Precio"
        Me.cmdProd_Precio.Size = New System.Drawing.Size(118, 34)
        Me.cmdProd_Precio.TabIndex = 29
        Me.cmdProd_Precio.Text = "Precio"
        Me.cmdProd_Precio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_Precio.UseVisualStyleBackColor = False
        'picNo_ProdNombre
        Me.picNo_ProdNombre.Image = CType(resources.GetObject("picNo_ProdNombre.Image"), System.Drawing.Image)
        Me.picNo_ProdNombre.Location = New System.Drawing.Point(331, 59)
        Me.picNo_ProdNombre.Name = "picNo_ProdNombre"
        Me.picNo_ProdNombre.Size = New System.Drawing.Size(34, 32)
        Me.picNo_ProdNombre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNo_ProdNombre.TabIndex = 507
        Me.picNo_ProdNombre.TabStop = False
        Me.picNo_ProdNombre.Visible = False
        'picOk_ProdNombre
        Me.picOk_ProdNombre.Image = CType(resources.GetObject("picOk_ProdNombre.Image"), System.Drawing.Image)
        Me.picOk_ProdNombre.Location = New System.Drawing.Point(331, 59)
        Me.picOk_ProdNombre.Name = "picOk_ProdNombre"
        Me.picOk_ProdNombre.Size = New System.Drawing.Size(36, 32)
        Me.picOk_ProdNombre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOk_ProdNombre.TabIndex = 515
        Me.picOk_ProdNombre.TabStop = False
        Me.picOk_ProdNombre.Visible = False
        'cmdProd_Nombre
        Me.cmdProd_Nombre.BackColor = System.Drawing.Color.White
        Me.cmdProd_Nombre.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProd_Nombre.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdProd_Nombre.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProd_Nombre.ForeColor = System.Drawing.Color.Black
        Me.cmdProd_Nombre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProd_Nombre.Location = New System.Drawing.Point(413, 57)
        Me.cmdProd_Nombre.Name = "cmdProd_Nombre"
        Me.cmdProd_Nombre.Size = New System.Drawing.Size(118, 34)
        Me.cmdProd_Nombre.TabIndex = 28
        Me.cmdProd_Nombre.Text = "Nombre"
        Me.cmdProd_Nombre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProd_Nombre.UseVisualStyleBackColor = False
        'frServicios
        Me.frServicios.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frServicios.Controls.Add(Me.Label6)
        Me.frServicios.Controls.Add(Me.cmdNOServ_Impuesto)
        Me.frServicios.Controls.Add(Me.cmdOKServ_Impuesto)
        Me.frServicios.Controls.Add(Me.cmdServ_Impuesto)
        Me.frServicios.Controls.Add(Me.cmdNOServ_Precio)
        Me.frServicios.Controls.Add(Me.cmdOKServ_Precio)
        Me.frServicios.Controls.Add(Me.cmdServ_Precio)
        Me.frServicios.Controls.Add(Me.cmdNOServ_Descripcion)
        Me.frServicios.Controls.Add(Me.cmdOKServ_Descripcion)
        Me.frServicios.Controls.Add(Me.cmdServ_Descripcion)
        Me.frServicios.Location = New System.Drawing.Point(4, 25)
        Me.frServicios.Name = "frServicios"
        Me.frServicios.Size = New System.Drawing.Size(648, 248)
        Me.frServicios.TabIndex = 610
        Me.frServicios.Visible = False
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 536
        Me.Label6.Text = "Servic"
        Me.Label6.Visible = False
        'cmdNOServ_Impuesto
        Me.cmdNOServ_Impuesto.Image = CType(resources.GetObject("cmdNOServ_Impuesto.Image"), System.Drawing.Image)
        Me.cmdNOServ_Impuesto.Location = New System.Drawing.Point(331, 92)
        Me.cmdNOServ_Impuesto.Name = "cmdNOServ_Impuesto"
        Me.cmdNOServ_Impuesto.Size = New System.Drawing.Size(34, 32)
        Me.cmdNOServ_Impuesto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdNOServ_Impuesto.TabIndex = 502
        Me.cmdNOServ_Impuesto.TabStop = False
        Me.cmdNOServ_Impuesto.Visible = False
        'cmdOKServ_Impuesto
        Me.cmdOKServ_Impuesto.Image = CType(resources.GetObject("cmdOKServ_Impuesto.Image"), System.Drawing.Image)
        Me.cmdOKServ_Impuesto.Location = New System.Drawing.Point(331, 92)
        Me.cmdOKServ_Impuesto.Name = "cmdOKServ_Impuesto"
        Me.cmdOKServ_Impuesto.Size = New System.Drawing.Size(36, 32)
        Me.cmdOKServ_Impuesto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdOKServ_Impuesto.TabIndex = 512
        Me.cmdOKServ_Impuesto.TabStop = False
        Me.cmdOKServ_Impuesto.Visible = False
        'cmdServ_Impuesto
        Me.cmdServ_Impuesto.BackColor = System.Drawing.Color.White
        Me.cmdServ_Impuesto.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdServ_Impuesto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdServ_Impuesto.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServ_Impuesto.ForeColor = System.Drawing.Color.Black
        Me.cmdServ_Impuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServ_Impuesto.Location = New System.Drawing.Point(413, 90)
        Me.cmdServ_Impuesto.Name = "cmdServ_Impuesto"
        Me.cmdServ_Impuesto.Size = New System.Drawing.Size(120, 34)
        Me.cmdServ_Impuesto.TabIndex = 37
        Me.cmdServ_Impuesto.Text = "Impuesto"
        Me.cmdServ_Impuesto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdServ_Impuesto.UseVisualStyleBackColor = False
        'cmdNOServ_Precio
        Me.cmdNOServ_Precio.Image = CType(resources.GetObject("cmdNOServ_Precio.Image"), System.Drawing.Image)
        Me.cmdNOServ_Precio.Location = New System.Drawing.Point(331, 57)
        Me.cmdNOServ_Precio.Name = "cmdNOServ_Precio"
        Me.cmdNOServ_Precio.Size = New System.Drawing.Size(34, 32)
        Me.cmdNOServ_Precio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdNOServ_Precio.TabIndex = 503
        Me.cmdNOServ_Precio.TabStop = False
        Me.cmdNOServ_Precio.Visible = False
        'cmdOKServ_Precio
        Me.cmdOKServ_Precio.Image = CType(resources.GetObject("cmdOKServ_Precio.Image"), System.Drawing.Image)
        Me.cmdOKServ_Precio.Location = New System.Drawing.Point(331, 57)
        Me.cmdOKServ_Precio.Name = "cmdOKServ_Precio"
        Me.cmdOKServ_Precio.Size = New System.Drawing.Size(36, 32)
        Me.cmdOKServ_Precio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdOKServ_Precio.TabIndex = 511
        Me.cmdOKServ_Precio.TabStop = False
        Me.cmdOKServ_Precio.Visible = False
        'cmdServ_Precio
        Me.cmdServ_Precio.BackColor = System.Drawing.Color.White
        Me.cmdServ_Precio.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdServ_Precio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdServ_Precio.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServ_Precio.ForeColor = System.Drawing.Color.Black
        Me.cmdServ_Precio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServ_Precio.Location = New System.Drawing.Point(413, 55)
        Me.cmdServ_Precio.Name = "cmdServ_Precio"
        Me.cmdServ_Precio.Size = New System.Drawing.Size(118, 34)
        Me.cmdServ_Precio.TabIndex = 35
        Me.cmdServ_Precio.Text = "Precio"
        Me.cmdServ_Precio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdServ_Precio.UseVisualStyleBackColor = False
        'cmdNOServ_Descripcion
        Me.cmdNOServ_Descripcion.Image = CType(resources.GetObject("cmdNOServ_Descripcion.Image"), System.Drawing.Image)
        Me.cmdNOServ_Descripcion.Location = New System.Drawing.Point(331, 21)
        Me.cmdNOServ_Descripcion.Name = "cmdNOServ_Descripcion"
        Me.cmdNOServ_Descripcion.Size = New System.Drawing.Size(34, 32)
        Me.cmdNOServ_Descripcion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdNOServ_Descripcion.TabIndex = 501
        Me.cmdNOServ_Descripcion.TabStop = False
        Me.cmdNOServ_Descripcion.Visible = False
        'cmdOKServ_Descripcion
        Me.cmdOKServ_Descripcion.Image = CType(resources.GetObject("cmdOKServ_Descripcion.Image"), System.Drawing.Image)
        Me.cmdOKServ_Descripcion.Location = New System.Drawing.Point(331, 21)
        Me.cmdOKServ_Descripcion.Name = "cmdOKServ_Descripcion"
        Me.cmdOKServ_Descripcion.Size = New System.Drawing.Size(36, 32)
        Me.cmdOKServ_Descripcion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdOKServ_Descripcion.TabIndex = 519
        Me.cmdOKServ_Descripcion.TabStop = False
        Me.cmdOKServ_Descripcion.Visible = False
        'cmdServ_Descripcion
        Me.cmdServ_Descripcion.BackColor = System.Drawing.Color.White
        Me.cmdServ_Descripcion.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdServ_Descripcion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdServ_Descripcion.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServ_Descripcion.ForeColor = System.Drawing.Color.Black
        Me.cmdServ_Descripcion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServ_Descripcion.Location = New System.Drawing.Point(413, 19)
        Me.cmdServ_Descripcion.Name = "cmdServ_Descripcion"
        Me.cmdServ_Descripcion.Size = New System.Drawing.Size(118, 34)
        Me.cmdServ_Descripcion.TabIndex = 33
        Me.cmdServ_Descripcion.Text = "Descrip"
        Me.cmdServ_Descripcion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdServ_Descripcion.UseVisualStyleBackColor = False
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(418, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 18)
        Me.Label2.TabIndex = 596
        Me.Label2.Text = "Tipos a Importar"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lbOrigen)
        Me.Panel4.Controls.Add(Me.frProgreso)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(2, 279)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(562, 122)
        Me.Panel4.TabIndex = 577
        'lbOrigen
        Me.lbOrigen.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOrigen.FormattingEnabled = True
        Me.lbOrigen.ItemHeight = 13
        Me.lbOrigen.Location = New System.Drawing.Point(5, 6)
        Me.lbOrigen.Name = "lbOrigen"
        Me.lbOrigen.Size = New System.Drawing.Size(474, 108)
        Me.lbOrigen.TabIndex = 580
        'frProgreso
        Me.frProgreso.Controls.Add(Me.progreso)
        Me.frProgreso.Controls.Add(Me.Label3)
        Me.frProgreso.Location = New System.Drawing.Point(480, 6)
        Me.frProgreso.Name = "frProgreso"
        Me.frProgreso.Size = New System.Drawing.Size(76, 108)
        Me.frProgreso.TabIndex = 581
        Me.frProgreso.Visible = False
        'progreso
        Me.progreso.Location = New System.Drawing.Point(26, 32)
        Me.progreso.Name = "progreso"
        Me.progreso.Size = New System.Drawing.Size(26, 69)
        Me.progreso.TabIndex = 580
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 25)
        Me.Label3.TabIndex = 583
        Me.Label3.Text = "Proceso"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 18)
        Me.Label1.TabIndex = 579
        Me.Label1.Text = "Datos a Reconocer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Location = New System.Drawing.Point(-2, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(690, 31)
        Me.Panel1.TabIndex = 571
        'lblTitulo
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(11, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(665, 22)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Importacion"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'frmImportacion
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 547)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importacion"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.frClientes.ResumeLayout(False)
        Me.frClientes.PerformLayout()
        CType(Me.CpMissingPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CpOkPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Provincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Provincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Poblacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Poblacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Direccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Direccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Movil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Movil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Telefono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Telefono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdMissingPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdOkPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Comercial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Comercial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_Nombre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK_Nombre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frProductos.ResumeLayout(False)
        Me.frProductos.PerformLayout()
        CType(Me.picNO_ProdCBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdCBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNO_ProdStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNO_ProdCoste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdCoste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNO_ProdImpuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdImpuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNO_ProdPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo_ProdNombre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk_ProdNombre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frServicios.ResumeLayout(False)
        Me.frServicios.PerformLayout()
        CType(Me.cmdNOServ_Impuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOKServ_Impuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNOServ_Precio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOKServ_Precio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNOServ_Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOKServ_Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.frProgreso.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
