<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpcionesCaja
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpcionesCaja))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAyudaHtml = New System.Windows.Forms.Button()
        Me.frConfigCaja = New System.Windows.Forms.Panel()
        Me.txtAyuda = New System.Windows.Forms.TextBox()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optPosicion = New System.Windows.Forms.RadioButton()
        Me.optNombre = New System.Windows.Forms.RadioButton()
        Me.chkVariosEmp = New System.Windows.Forms.CheckBox()
        Me.lblDiasTarjetaRegalo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.slCadTarjetaRegalo = New System.Windows.Forms.TrackBar()
        Me.chkEmplUnico = New System.Windows.Forms.CheckBox()
        Me.chkTipoCaja = New System.Windows.Forms.CheckBox()
        Me.cmdPresupuesto = New System.Windows.Forms.Button()
        Me.chkEspDinDep = New System.Windows.Forms.CheckBox()
        Me.cmdConfigCaja = New System.Windows.Forms.Button()
        Me.chkCodBarras = New System.Windows.Forms.CheckBox()
        Me.cmdCambioCliente = New System.Windows.Forms.Button()
        Me.chkDefecto = New System.Windows.Forms.CheckBox()
        Me.cmdCajaInicial = New System.Windows.Forms.Button()
        Me.cmdBorrar = New System.Windows.Forms.Button()
        Me.cmdObservaciones = New System.Windows.Forms.Button()
        Me.cmdGastos = New System.Windows.Forms.Button()
        Me.cmdDevolucion = New System.Windows.Forms.Button()
        Me.cmdModificacion = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.frConfigCaja.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.slCadTarjetaRegalo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAyudaHtml)
        Me.Panel1.Controls.Add(Me.frConfigCaja)
        Me.Panel1.Controls.Add(Me.cmd_Ayuda)
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(348, 411)
        Me.Panel1.TabIndex = 0
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdAyudaHtml.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAyudaHtml.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyudaHtml.Image = CType(resources.GetObject("cmdAyudaHtml.Image"), System.Drawing.Image)
        Me.cmdAyudaHtml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAyudaHtml.Location = New System.Drawing.Point(8, 376)
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.Size = New System.Drawing.Size(140, 25)
        Me.cmdAyudaHtml.TabIndex = 3
        Me.cmdAyudaHtml.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAyudaHtml.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        Me.cmdAyudaHtml.Visible = False
        '
        'frConfigCaja
        '
        Me.frConfigCaja.Controls.Add(Me.txtAyuda)
        Me.frConfigCaja.Location = New System.Drawing.Point(8, 232)
        Me.frConfigCaja.Name = "frConfigCaja"
        Me.frConfigCaja.Size = New System.Drawing.Size(332, 136)
        Me.frConfigCaja.TabIndex = 2
        Me.frConfigCaja.Visible = False
        '
        'txtAyuda
        '
        Me.txtAyuda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAyuda.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAyuda.Location = New System.Drawing.Point(0, 0)
        Me.txtAyuda.Multiline = True
        Me.txtAyuda.Name = "txtAyuda"
        Me.txtAyuda.ReadOnly = True
        Me.txtAyuda.Size = New System.Drawing.Size(332, 136)
        Me.txtAyuda.TabIndex = 0
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(8, 376)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(140, 25)
        Me.cmd_Ayuda.TabIndex = 1
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Ayuda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(192, 376)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(147, 25)
        Me.cmd_Salir.TabIndex = 0
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.chkVariosEmp)
        Me.Panel2.Controls.Add(Me.lblDiasTarjetaRegalo)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.slCadTarjetaRegalo)
        Me.Panel2.Controls.Add(Me.chkEmplUnico)
        Me.Panel2.Controls.Add(Me.chkTipoCaja)
        Me.Panel2.Controls.Add(Me.cmdPresupuesto)
        Me.Panel2.Controls.Add(Me.chkEspDinDep)
        Me.Panel2.Controls.Add(Me.cmdConfigCaja)
        Me.Panel2.Controls.Add(Me.chkCodBarras)
        Me.Panel2.Controls.Add(Me.cmdCambioCliente)
        Me.Panel2.Controls.Add(Me.chkDefecto)
        Me.Panel2.Controls.Add(Me.cmdCajaInicial)
        Me.Panel2.Controls.Add(Me.cmdBorrar)
        Me.Panel2.Controls.Add(Me.cmdObservaciones)
        Me.Panel2.Controls.Add(Me.cmdGastos)
        Me.Panel2.Controls.Add(Me.cmdDevolucion)
        Me.Panel2.Controls.Add(Me.cmdModificacion)
        Me.Panel2.Location = New System.Drawing.Point(8, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(332, 342)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optPosicion)
        Me.GroupBox1.Controls.Add(Me.optNombre)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(184, 251)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(69, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Orden"
        '
        'optPosicion
        '
        Me.optPosicion.AutoSize = True
        Me.optPosicion.Location = New System.Drawing.Point(7, 47)
        Me.optPosicion.Name = "optPosicion"
        Me.optPosicion.Size = New System.Drawing.Size(58, 17)
        Me.optPosicion.TabIndex = 1
        Me.optPosicion.TabStop = True
        Me.optPosicion.Text = "Posicion"
        Me.optPosicion.UseVisualStyleBackColor = True
        '
        'optNombre
        '
        Me.optNombre.AutoSize = True
        Me.optNombre.Location = New System.Drawing.Point(7, 19)
        Me.optNombre.Name = "optNombre"
        Me.optNombre.Size = New System.Drawing.Size(60, 17)
        Me.optNombre.TabIndex = 0
        Me.optNombre.TabStop = True
        Me.optNombre.Text = "Nombre"
        Me.optNombre.UseVisualStyleBackColor = True
        '
        'chkVariosEmp
        '
        Me.chkVariosEmp.AutoSize = True
        Me.chkVariosEmp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkVariosEmp.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVariosEmp.Location = New System.Drawing.Point(16, 275)
        Me.chkVariosEmp.Name = "chkVariosEmp"
        Me.chkVariosEmp.Size = New System.Drawing.Size(15, 14)
        Me.chkVariosEmp.TabIndex = 33
        Me.chkVariosEmp.Text = ":"
        Me.chkVariosEmp.UseVisualStyleBackColor = True
        '
        'lblDiasTarjetaRegalo
        '
        Me.lblDiasTarjetaRegalo.Location = New System.Drawing.Point(256, 213)
        Me.lblDiasTarjetaRegalo.Name = "lblDiasTarjetaRegalo"
        Me.lblDiasTarjetaRegalo.Size = New System.Drawing.Size(60, 27)
        Me.lblDiasTarjetaRegalo.TabIndex = 28
        Me.lblDiasTarjetaRegalo.Text = "ilimitado"
        Me.lblDiasTarjetaRegalo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(104, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Caducidad TR Regalo :"
        '
        'slCadTarjetaRegalo
        '
        Me.slCadTarjetaRegalo.Location = New System.Drawing.Point(87, 227)
        Me.slCadTarjetaRegalo.Maximum = 114
        Me.slCadTarjetaRegalo.Minimum = 1
        Me.slCadTarjetaRegalo.Name = "slCadTarjetaRegalo"
        Me.slCadTarjetaRegalo.Size = New System.Drawing.Size(162, 45)
        Me.slCadTarjetaRegalo.TabIndex = 26
        Me.slCadTarjetaRegalo.Value = 114
        '
        'chkEmplUnico
        '
        Me.chkEmplUnico.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkEmplUnico.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmplUnico.Location = New System.Drawing.Point(16, 251)
        Me.chkEmplUnico.MinimumSize = New System.Drawing.Size(16, 16)
        Me.chkEmplUnico.Name = "chkEmplUnico"
        Me.chkEmplUnico.Size = New System.Drawing.Size(15, 16)
        Me.chkEmplUnico.TabIndex = 24
        Me.chkEmplUnico.Text = ":"
        Me.chkEmplUnico.UseVisualStyleBackColor = True
        '
        'chkTipoCaja
        '
        Me.chkTipoCaja.AutoSize = True
        Me.chkTipoCaja.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTipoCaja.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTipoCaja.Location = New System.Drawing.Point(16, 227)
        Me.chkTipoCaja.Name = "chkTipoCaja"
        Me.chkTipoCaja.Size = New System.Drawing.Size(15, 14)
        Me.chkTipoCaja.TabIndex = 22
        Me.chkTipoCaja.Text = ":"
        Me.chkTipoCaja.UseVisualStyleBackColor = True
        '
        'cmdPresupuesto
        '
        Me.cmdPresupuesto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdPresupuesto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPresupuesto.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPresupuesto.Image = CType(resources.GetObject("cmdPresupuesto.Image"), System.Drawing.Image)
        Me.cmdPresupuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPresupuesto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPresupuesto.Location = New System.Drawing.Point(24, 176)
        Me.cmdPresupuesto.Name = "cmdPresupuesto"
        Me.cmdPresupuesto.Size = New System.Drawing.Size(160, 25)
        Me.cmdPresupuesto.TabIndex = 20
        Me.cmdPresupuesto.Text = "      Presupuesto"
        Me.cmdPresupuesto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPresupuesto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPresupuesto.UseVisualStyleBackColor = False
        '
        'chkEspDinDep
        '
        Me.chkEspDinDep.AutoSize = True
        Me.chkEspDinDep.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkEspDinDep.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEspDinDep.Location = New System.Drawing.Point(13, 206)
        Me.chkEspDinDep.Name = "chkEspDinDep"
        Me.chkEspDinDep.Size = New System.Drawing.Size(15, 14)
        Me.chkEspDinDep.TabIndex = 19
        Me.chkEspDinDep.Text = ":"
        Me.chkEspDinDep.UseVisualStyleBackColor = True
        '
        'cmdConfigCaja
        '
        Me.cmdConfigCaja.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdConfigCaja.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdConfigCaja.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfigCaja.Image = CType(resources.GetObject("cmdConfigCaja.Image"), System.Drawing.Image)
        Me.cmdConfigCaja.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfigCaja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdConfigCaja.Location = New System.Drawing.Point(24, 128)
        Me.cmdConfigCaja.Name = "cmdConfigCaja"
        Me.cmdConfigCaja.Size = New System.Drawing.Size(160, 25)
        Me.cmdConfigCaja.TabIndex = 18
        Me.cmdConfigCaja.Text = "      Configurar Caja"
        Me.cmdConfigCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdConfigCaja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdConfigCaja.UseVisualStyleBackColor = False
        Me.cmdConfigCaja.Visible = False
        '
        'chkCodBarras
        '
        Me.chkCodBarras.AutoSize = True
        Me.chkCodBarras.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkCodBarras.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCodBarras.Location = New System.Drawing.Point(16, 185)
        Me.chkCodBarras.Name = "chkCodBarras"
        Me.chkCodBarras.Size = New System.Drawing.Size(15, 14)
        Me.chkCodBarras.TabIndex = 17
        Me.chkCodBarras.Text = ":"
        Me.chkCodBarras.UseVisualStyleBackColor = True
        '
        'cmdCambioCliente
        '
        Me.cmdCambioCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdCambioCliente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCambioCliente.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCambioCliente.Image = CType(resources.GetObject("cmdCambioCliente.Image"), System.Drawing.Image)
        Me.cmdCambioCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCambioCliente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCambioCliente.Location = New System.Drawing.Point(24, 152)
        Me.cmdCambioCliente.Name = "cmdCambioCliente"
        Me.cmdCambioCliente.Size = New System.Drawing.Size(160, 25)
        Me.cmdCambioCliente.TabIndex = 16
        Me.cmdCambioCliente.Text = "        Cambio Cliente"
        Me.cmdCambioCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCambioCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCambioCliente.UseVisualStyleBackColor = False
        '
        'chkDefecto
        '
        Me.chkDefecto.AutoSize = True
        Me.chkDefecto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDefecto.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefecto.Location = New System.Drawing.Point(16, 163)
        Me.chkDefecto.Name = "chkDefecto"
        Me.chkDefecto.Size = New System.Drawing.Size(15, 14)
        Me.chkDefecto.TabIndex = 13
        Me.chkDefecto.Text = ":"
        Me.chkDefecto.UseVisualStyleBackColor = True
        '
        'cmdCajaInicial
        '
        Me.cmdCajaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdCajaInicial.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCajaInicial.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCajaInicial.Image = CType(resources.GetObject("cmdCajaInicial.Image"), System.Drawing.Image)
        Me.cmdCajaInicial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCajaInicial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCajaInicial.Location = New System.Drawing.Point(24, 104)
        Me.cmdCajaInicial.Name = "cmdCajaInicial"
        Me.cmdCajaInicial.Size = New System.Drawing.Size(160, 25)
        Me.cmdCajaInicial.TabIndex = 11
        Me.cmdCajaInicial.Text = "Caja Inicial"
        Me.cmdCajaInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCajaInicial.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCajaInicial.UseVisualStyleBackColor = False
        '
        'cmdBorrar
        '
        Me.cmdBorrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBorrar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBorrar.Image = CType(resources.GetObject("cmdBorrar.Image"), System.Drawing.Image)
        Me.cmdBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBorrar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBorrar.Location = New System.Drawing.Point(24, 296)
        Me.cmdBorrar.Name = "cmdBorrar"
        Me.cmdBorrar.Size = New System.Drawing.Size(160, 25)
        Me.cmdBorrar.TabIndex = 15
        Me.cmdBorrar.Text = "     Borrar Venta"
        Me.cmdBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBorrar.UseVisualStyleBackColor = False
        '
        'cmdObservaciones
        '
        Me.cmdObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdObservaciones.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdObservaciones.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdObservaciones.Image = CType(resources.GetObject("cmdObservaciones.Image"), System.Drawing.Image)
        Me.cmdObservaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdObservaciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdObservaciones.Location = New System.Drawing.Point(24, 32)
        Me.cmdObservaciones.Name = "cmdObservaciones"
        Me.cmdObservaciones.Size = New System.Drawing.Size(160, 25)
        Me.cmdObservaciones.TabIndex = 3
        Me.cmdObservaciones.Text = "Observaciones"
        Me.cmdObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdObservaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdObservaciones.UseVisualStyleBackColor = False
        '
        'cmdGastos
        '
        Me.cmdGastos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdGastos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGastos.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGastos.Image = CType(resources.GetObject("cmdGastos.Image"), System.Drawing.Image)
        Me.cmdGastos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGastos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdGastos.Location = New System.Drawing.Point(24, 8)
        Me.cmdGastos.Name = "cmdGastos"
        Me.cmdGastos.Size = New System.Drawing.Size(160, 25)
        Me.cmdGastos.TabIndex = 2
        Me.cmdGastos.Text = "Gastos"
        Me.cmdGastos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGastos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdGastos.UseVisualStyleBackColor = False
        '
        'cmdDevolucion
        '
        Me.cmdDevolucion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdDevolucion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDevolucion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevolucion.Image = CType(resources.GetObject("cmdDevolucion.Image"), System.Drawing.Image)
        Me.cmdDevolucion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDevolucion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDevolucion.Location = New System.Drawing.Point(24, 80)
        Me.cmdDevolucion.Name = "cmdDevolucion"
        Me.cmdDevolucion.Size = New System.Drawing.Size(160, 25)
        Me.cmdDevolucion.TabIndex = 10
        Me.cmdDevolucion.Text = "Devolución"
        Me.cmdDevolucion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDevolucion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDevolucion.UseVisualStyleBackColor = False
        '
        'cmdModificacion
        '
        Me.cmdModificacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdModificacion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdModificacion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificacion.Image = CType(resources.GetObject("cmdModificacion.Image"), System.Drawing.Image)
        Me.cmdModificacion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdModificacion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdModificacion.Location = New System.Drawing.Point(24, 56)
        Me.cmdModificacion.Name = "cmdModificacion"
        Me.cmdModificacion.Size = New System.Drawing.Size(160, 25)
        Me.cmdModificacion.TabIndex = 9
        Me.cmdModificacion.Text = "Modificar Ventas"
        Me.cmdModificacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdModificacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdModificacion.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(0, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(348, 16)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Opciones de Menú"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOpcionesCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 411)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOpcionesCaja"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frConfigCaja.ResumeLayout(False)
        Me.frConfigCaja.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.slCadTarjetaRegalo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents cmdDevolucion As System.Windows.Forms.Button
    Friend WithEvents cmdModificacion As System.Windows.Forms.Button
    Friend WithEvents cmdConfigCaja As System.Windows.Forms.Button
    Friend WithEvents cmdCambioCliente As System.Windows.Forms.Button
    Friend WithEvents cmdCajaInicial As System.Windows.Forms.Button
    Friend WithEvents cmdBorrar As System.Windows.Forms.Button
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdGastos As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents frConfigCaja As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optPosicion As System.Windows.Forms.RadioButton
    Friend WithEvents optNombre As System.Windows.Forms.RadioButton
    Friend WithEvents txtAyuda As System.Windows.Forms.TextBox
    Friend WithEvents chkVariosEmp As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmplUnico As System.Windows.Forms.CheckBox
    Friend WithEvents chkTipoCaja As System.Windows.Forms.CheckBox
    Friend WithEvents chkEspDinDep As System.Windows.Forms.CheckBox
    Friend WithEvents chkCodBarras As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefecto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPresupuesto As System.Windows.Forms.Button
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents lblDiasTarjetaRegalo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents slCadTarjetaRegalo As System.Windows.Forms.TrackBar
End Class
