Partial Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PrincipalTPV))
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel
        Me.cmd_Salir = New System.Windows.Forms.Button
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Bandera = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bt_razas = New System.Windows.Forms.Button
        Me.btGeneros = New System.Windows.Forms.Button
        Me.btAutores = New System.Windows.Forms.Button
        Me.btLenguas = New System.Windows.Forms.Button
        Me.btEditoriales = New System.Windows.Forms.Button
        Me.PanelMelsaRex = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblNomComercialGS = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnTemporadas = New System.Windows.Forms.Button
        Me.btPackServicios = New System.Windows.Forms.Button
        Me.btPackSpa = New System.Windows.Forms.Button
        Me.btServicios = New System.Windows.Forms.Button
        Me.btArreglos = New System.Windows.Forms.Button
        Me.btColores = New System.Windows.Forms.Button
        Me.btTallas = New System.Windows.Forms.Button
        Me.btTalleres = New System.Windows.Forms.Button
        Me.btMarcas = New System.Windows.Forms.Button
        Me.PanelTPV = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btFormasPago = New System.Windows.Forms.Button
        Me.btSecciones = New System.Windows.Forms.Button
        Me.btProveedores = New System.Windows.Forms.Button
        Me.btProductos = New System.Windows.Forms.Button
        Me.btEmpleados = New System.Windows.Forms.Button
        Me.btClientes = New System.Windows.Forms.Button
        Me.fr_SeparacionH2.SuspendLayout()
        Me.fr_SeparacionH1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1248), Support.BlobReader.ReadInt32(1252))
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1256), Support.BlobReader.ReadInt32(1260))
        Me.fr_SeparacionH2.TabIndex = 22
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.Yellow
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1284), Support.BlobReader.ReadInt32(1288))
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1292), Support.BlobReader.ReadInt32(1296))
        Me.cmd_Salir.TabIndex = 28
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.fr_SeparacionH1.Controls.Add(Me.Bandera)
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1308), Support.BlobReader.ReadInt32(1312))
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1316), Support.BlobReader.ReadInt32(1320))
        Me.fr_SeparacionH1.TabIndex = 16
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1352), Support.BlobReader.ReadInt32(1356))
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1360), Support.BlobReader.ReadInt32(1364))
        Me.lblTitulo.TabIndex = 19
        Me.lblTitulo.Text = "Mantenimiento"
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1376), Support.BlobReader.ReadInt32(1380))
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1384), Support.BlobReader.ReadInt32(1388))
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Bandera.TabIndex = 0
        Me.Bandera.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel1.Controls.Add(Me.bt_razas)
        Me.Panel1.Controls.Add(Me.btGeneros)
        Me.Panel1.Controls.Add(Me.btAutores)
        Me.Panel1.Controls.Add(Me.btLenguas)
        Me.Panel1.Controls.Add(Me.btEditoriales)
        Me.Panel1.Controls.Add(Me.PanelMelsaRex)
        Me.Panel1.Controls.Add(Me.btnTemporadas)
        Me.Panel1.Controls.Add(Me.btPackServicios)
        Me.Panel1.Controls.Add(Me.btPackSpa)
        Me.Panel1.Controls.Add(Me.btServicios)
        Me.Panel1.Controls.Add(Me.btArreglos)
        Me.Panel1.Controls.Add(Me.btColores)
        Me.Panel1.Controls.Add(Me.btTallas)
        Me.Panel1.Controls.Add(Me.btTalleres)
        Me.Panel1.Controls.Add(Me.btMarcas)
        Me.Panel1.Controls.Add(Me.PanelTPV)
        Me.Panel1.Controls.Add(Me.btFormasPago)
        Me.Panel1.Controls.Add(Me.btSecciones)
        Me.Panel1.Controls.Add(Me.btProveedores)
        Me.Panel1.Controls.Add(Me.btProductos)
        Me.Panel1.Controls.Add(Me.btEmpleados)
        Me.Panel1.Controls.Add(Me.btClientes)
        Me.Panel1.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1416), Support.BlobReader.ReadInt32(1420))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1424), Support.BlobReader.ReadInt32(1428))
        Me.Panel1.TabIndex = 24
        '
        'bt_razas
        '
        Me.bt_razas.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.bt_razas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt_razas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bt_razas.Image = CType(resources.GetObject("bt_razas.Image"), System.Drawing.Image)
        Me.bt_razas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_razas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_razas.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1464), Support.BlobReader.ReadInt32(1468))
        Me.bt_razas.Name = "bt_razas"
        Me.bt_razas.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1472), Support.BlobReader.ReadInt32(1476))
        Me.bt_razas.TabIndex = 128
        Me.bt_razas.Text = "Razas"
        Me.bt_razas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_razas.UseVisualStyleBackColor = False
        Me.bt_razas.Visible = False
        '
        'btGeneros
        '
        Me.btGeneros.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btGeneros.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btGeneros.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btGeneros.Image = CType(resources.GetObject("btGeneros.Image"), System.Drawing.Image)
        Me.btGeneros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGeneros.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btGeneros.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1524), Support.BlobReader.ReadInt32(1528))
        Me.btGeneros.Name = "btGeneros"
        Me.btGeneros.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1532), Support.BlobReader.ReadInt32(1536))
        Me.btGeneros.TabIndex = 127
        Me.btGeneros.Text = "Géneros"
        Me.btGeneros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btGeneros.UseVisualStyleBackColor = False
        Me.btGeneros.Visible = False
        '
        'btAutores
        '
        Me.btAutores.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btAutores.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btAutores.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btAutores.Image = CType(resources.GetObject("btAutores.Image"), System.Drawing.Image)
        Me.btAutores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAutores.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btAutores.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1584), Support.BlobReader.ReadInt32(1588))
        Me.btAutores.Name = "btAutores"
        Me.btAutores.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1592), Support.BlobReader.ReadInt32(1596))
        Me.btAutores.TabIndex = 126
        Me.btAutores.Text = "Autores"
        Me.btAutores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAutores.UseVisualStyleBackColor = False
        Me.btAutores.Visible = False
        '
        'btLenguas
        '
        Me.btLenguas.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btLenguas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btLenguas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btLenguas.Image = CType(resources.GetObject("btLenguas.Image"), System.Drawing.Image)
        Me.btLenguas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLenguas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btLenguas.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1644), Support.BlobReader.ReadInt32(1648))
        Me.btLenguas.Name = "btLenguas"
        Me.btLenguas.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1652), Support.BlobReader.ReadInt32(1656))
        Me.btLenguas.TabIndex = 125
        Me.btLenguas.Text = "Lenguas"
        Me.btLenguas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLenguas.UseVisualStyleBackColor = False
        Me.btLenguas.Visible = False
        '
        'btEditoriales
        '
        Me.btEditoriales.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btEditoriales.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btEditoriales.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btEditoriales.Image = CType(resources.GetObject("btEditoriales.Image"), System.Drawing.Image)
        Me.btEditoriales.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btEditoriales.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btEditoriales.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1704), Support.BlobReader.ReadInt32(1708))
        Me.btEditoriales.Name = "btEditoriales"
        Me.btEditoriales.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1712), Support.BlobReader.ReadInt32(1716))
        Me.btEditoriales.TabIndex = 124
        Me.btEditoriales.Text = "Editoriales"
        Me.btEditoriales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btEditoriales.UseVisualStyleBackColor = False
        Me.btEditoriales.Visible = False
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1736), Support.BlobReader.ReadInt32(1740))
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1744), Support.BlobReader.ReadInt32(1748))
        Me.PanelMelsaRex.TabIndex = 249
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1768), Support.BlobReader.ReadInt32(1772))
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1776), Support.BlobReader.ReadInt32(1780))
        Me.Label15.TabIndex = 1786
        Me.Label15.Text = "Develop by:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomComercialGS.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1804), Support.BlobReader.ReadInt32(1808))
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1812), Support.BlobReader.ReadInt32(1816))
        Me.lblNomComercialGS.TabIndex = 1787
        Me.lblNomComercialGS.Text = "MelsaRex Software"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1836), Support.BlobReader.ReadInt32(1840))
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1844), Support.BlobReader.ReadInt32(1848))
        Me.Label17.TabIndex = 1788
        Me.Label17.Text = "José M Brivilix Brivilix"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1868), Support.BlobReader.ReadInt32(1872))
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1876), Support.BlobReader.ReadInt32(1880))
        Me.Label18.TabIndex = 1789
        Me.Label18.Text = "Alavés - Spain"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1912), Support.BlobReader.ReadInt32(1916))
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1920), Support.BlobReader.ReadInt32(1924))
        Me.Label19.TabIndex = 1790
        Me.Label19.Text = "SAT Nº"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTemporadas
        '
        Me.btnTemporadas.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btnTemporadas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTemporadas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnTemporadas.Image = CType(resources.GetObject("btnTemporadas.Image"), System.Drawing.Image)
        Me.btnTemporadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTemporadas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTemporadas.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(1964), Support.BlobReader.ReadInt32(1968))
        Me.btnTemporadas.Name = "btnTemporadas"
        Me.btnTemporadas.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(1972), Support.BlobReader.ReadInt32(1976))
        Me.btnTemporadas.TabIndex = 123
        Me.btnTemporadas.Text = "Temporadas"
        Me.btnTemporadas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTemporadas.UseVisualStyleBackColor = False
        '
        'btPackServicios
        '
        Me.btPackServicios.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btPackServicios.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btPackServicios.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btPackServicios.Image = CType(resources.GetObject("btPackServicios.Image"), System.Drawing.Image)
        Me.btPackServicios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPackServicios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btPackServicios.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2020), Support.BlobReader.ReadInt32(2024))
        Me.btPackServicios.Name = "btPackServicios"
        Me.btPackServicios.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2028), Support.BlobReader.ReadInt32(2032))
        Me.btPackServicios.TabIndex = 101
        Me.btPackServicios.Text = "Pack Servicios"
        Me.btPackServicios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPackServicios.UseVisualStyleBackColor = False
        '
        'btPackSpa
        '
        Me.btPackSpa.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btPackSpa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btPackSpa.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btPackSpa.Image = CType(resources.GetObject("btPackSpa.Image"), System.Drawing.Image)
        Me.btPackSpa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPackSpa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btPackSpa.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2076), Support.BlobReader.ReadInt32(2080))
        Me.btPackSpa.Name = "btPackSpa"
        Me.btPackSpa.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2084), Support.BlobReader.ReadInt32(2088))
        Me.btPackSpa.TabIndex = 100
        Me.btPackSpa.Text = "Pack Spa"
        Me.btPackSpa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPackSpa.UseVisualStyleBackColor = False
        '
        'btServicios
        '
        Me.btServicios.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btServicios.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btServicios.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btServicios.Image = CType(resources.GetObject("btServicios.Image"), System.Drawing.Image)
        Me.btServicios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btServicios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btServicios.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2132), Support.BlobReader.ReadInt32(2136))
        Me.btServicios.Name = "btServicios"
        Me.btServicios.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2140), Support.BlobReader.ReadInt32(2144))
        Me.btServicios.TabIndex = 102
        Me.btServicios.Text = "Servicios"
        Me.btServicios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btServicios.UseVisualStyleBackColor = False
        '
        'btArreglos
        '
        Me.btArreglos.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btArreglos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btArreglos.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btArreglos.Image = CType(resources.GetObject("btArreglos.Image"), System.Drawing.Image)
        Me.btArreglos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btArreglos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btArreglos.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2188), Support.BlobReader.ReadInt32(2192))
        Me.btArreglos.Name = "btArreglos"
        Me.btArreglos.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2196), Support.BlobReader.ReadInt32(2200))
        Me.btArreglos.TabIndex = 103
        Me.btArreglos.Text = "Arreglos"
        Me.btArreglos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btArreglos.UseVisualStyleBackColor = False
        '
        'btColores
        '
        Me.btColores.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btColores.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btColores.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btColores.Image = CType(resources.GetObject("btColores.Image"), System.Drawing.Image)
        Me.btColores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btColores.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btColores.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2244), Support.BlobReader.ReadInt32(2248))
        Me.btColores.Name = "btColores"
        Me.btColores.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2252), Support.BlobReader.ReadInt32(2256))
        Me.btColores.TabIndex = 104
        Me.btColores.Text = "Colores"
        Me.btColores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btColores.UseVisualStyleBackColor = False
        '
        'btTallas
        '
        Me.btTallas.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btTallas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btTallas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btTallas.Image = CType(resources.GetObject("btTallas.Image"), System.Drawing.Image)
        Me.btTallas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTallas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btTallas.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2300), Support.BlobReader.ReadInt32(2304))
        Me.btTallas.Name = "btTallas"
        Me.btTallas.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2308), Support.BlobReader.ReadInt32(2312))
        Me.btTallas.TabIndex = 105
        Me.btTallas.Text = "Tallas"
        Me.btTallas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btTallas.UseVisualStyleBackColor = False
        '
        'btTalleres
        '
        Me.btTalleres.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btTalleres.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btTalleres.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btTalleres.Image = CType(resources.GetObject("btTalleres.Image"), System.Drawing.Image)
        Me.btTalleres.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTalleres.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btTalleres.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2356), Support.BlobReader.ReadInt32(2360))
        Me.btTalleres.Name = "btTalleres"
        Me.btTalleres.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2364), Support.BlobReader.ReadInt32(2368))
        Me.btTalleres.TabIndex = 106
        Me.btTalleres.Text = "Talleres"
        Me.btTalleres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btTalleres.UseVisualStyleBackColor = False
        '
        'btMarcas
        '
        Me.btMarcas.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btMarcas.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btMarcas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btMarcas.Image = CType(resources.GetObject("btMarcas.Image"), System.Drawing.Image)
        Me.btMarcas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btMarcas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btMarcas.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2412), Support.BlobReader.ReadInt32(2416))
        Me.btMarcas.Name = "btMarcas"
        Me.btMarcas.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2420), Support.BlobReader.ReadInt32(2424))
        Me.btMarcas.TabIndex = 107
        Me.btMarcas.Text = "Marcas"
        Me.btMarcas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btMarcas.UseVisualStyleBackColor = False
        '
        'PanelTPV
        '
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label5)
        Me.PanelTPV.Controls.Add(Me.Label2)
        Me.PanelTPV.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2440), Support.BlobReader.ReadInt32(2444))
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2448), Support.BlobReader.ReadInt32(2452))
        Me.PanelTPV.TabIndex = 138
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2468), Support.BlobReader.ReadInt32(2472))
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2476), Support.BlobReader.ReadInt32(2480))
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Develop by:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2504), Support.BlobReader.ReadInt32(2508))
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2512), Support.BlobReader.ReadInt32(2516))
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "MelsaRex Software"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2536), Support.BlobReader.ReadInt32(2540))
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2544), Support.BlobReader.ReadInt32(2548))
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "José M Brivilix Brivilix"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2568), Support.BlobReader.ReadInt32(2572))
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2576), Support.BlobReader.ReadInt32(2580))
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Alavés - Spain"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2612), Support.BlobReader.ReadInt32(2616))
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2620), Support.BlobReader.ReadInt32(2624))
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "SAT Nº"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btFormasPago
        '
        Me.btFormasPago.BackColor = System.Drawing.Color.White
        Me.btFormasPago.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btFormasPago.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btFormasPago.Image = CType(resources.GetObject("btFormasPago.Image"), System.Drawing.Image)
        Me.btFormasPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFormasPago.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btFormasPago.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2652), Support.BlobReader.ReadInt32(2656))
        Me.btFormasPago.Name = "btFormasPago"
        Me.btFormasPago.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2660), Support.BlobReader.ReadInt32(2664))
        Me.btFormasPago.TabIndex = 6
        Me.btFormasPago.Text = "Formas de pago"
        Me.btFormasPago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFormasPago.UseVisualStyleBackColor = False
        '
        'btSecciones
        '
        Me.btSecciones.BackColor = System.Drawing.Color.White
        Me.btSecciones.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btSecciones.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btSecciones.Image = CType(resources.GetObject("btSecciones.Image"), System.Drawing.Image)
        Me.btSecciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSecciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btSecciones.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2696), Support.BlobReader.ReadInt32(2700))
        Me.btSecciones.Name = "btSecciones"
        Me.btSecciones.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2704), Support.BlobReader.ReadInt32(2708))
        Me.btSecciones.TabIndex = 7
        Me.btSecciones.Text = "Secciones"
        Me.btSecciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSecciones.UseVisualStyleBackColor = False
        '
        'btProveedores
        '
        Me.btProveedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btProveedores.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btProveedores.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btProveedores.Image = CType(resources.GetObject("btProveedores.Image"), System.Drawing.Image)
        Me.btProveedores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btProveedores.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btProveedores.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2752), Support.BlobReader.ReadInt32(2756))
        Me.btProveedores.Name = "btProveedores"
        Me.btProveedores.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2760), Support.BlobReader.ReadInt32(2764))
        Me.btProveedores.TabIndex = 5
        Me.btProveedores.Text = "Proveedores"
        Me.btProveedores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btProveedores.UseVisualStyleBackColor = False
        '
        'btProductos
        '
        Me.btProductos.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btProductos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btProductos.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btProductos.Image = CType(resources.GetObject("btProductos.Image"), System.Drawing.Image)
        Me.btProductos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btProductos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btProductos.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2808), Support.BlobReader.ReadInt32(2812))
        Me.btProductos.Name = "btProductos"
        Me.btProductos.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2816), Support.BlobReader.ReadInt32(2820))
        Me.btProductos.TabIndex = 4
        Me.btProductos.Text = "Productos"
        Me.btProductos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btProductos.UseVisualStyleBackColor = False
        '
        'btEmpleados
        '
        Me.btEmpleados.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btEmpleados.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btEmpleados.Image = CType(resources.GetObject("btEmpleados.Image"), System.Drawing.Image)
        Me.btEmpleados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btEmpleados.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btEmpleados.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2864), Support.BlobReader.ReadInt32(2868))
        Me.btEmpleados.Name = "btEmpleados"
        Me.btEmpleados.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2872), Support.BlobReader.ReadInt32(2876))
        Me.btEmpleados.TabIndex = 3
        Me.btEmpleados.Text = "Empleados"
        Me.btEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btEmpleados.UseVisualStyleBackColor = False
        '
        'btClientes
        '
        Me.btClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btClientes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btClientes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btClientes.Image = CType(resources.GetObject("btClientes.Image"), System.Drawing.Image)
        Me.btClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClientes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btClientes.Location = New System.Drawing.Point(Support.BlobReader.ReadInt32(2920), Support.BlobReader.ReadInt32(2924))
        Me.btClientes.Name = "btClientes"
        Me.btClientes.Size = New System.Drawing.Size(Support.BlobReader.ReadInt32(2928), Support.BlobReader.ReadInt32(2932))
        Me.btClientes.TabIndex = 1
        Me.btClientes.Text = "Clientes"
        Me.btClientes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btClientes.UseVisualStyleBackColor = False
        '
        'frm_PrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(Support.BlobReader.ReadInt32(2960), Support.BlobReader.ReadInt32(2964))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.fr_SeparacionH2)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(Support.BlobReader.ReadInt32(2968), Support.BlobReader.ReadInt32(2972))
        Me.Name = "frm_PrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestión de tu comercio"
        Me.fr_SeparacionH2.ResumeLayout(False)
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.fr_SeparacionH1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
