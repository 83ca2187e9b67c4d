Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.frOpciones = New System.Windows.Forms.Panel()
        Me.frMoldeados = New System.Windows.Forms.Panel()
        Me.cmdNuevoMoldeado = New System.Windows.Forms.Button()
        Me.frMolde = New System.Windows.Forms.Panel()
        Me.txtObservacionesMolde = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTiempoCalor = New System.Windows.Forms.TextBox()
        Me.txtTipoCalor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkCalor = New System.Windows.Forms.CheckBox()
        Me.txtTipoMolde = New System.Windows.Forms.TextBox()
        Me.txtTiempoExposicion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdAceptarMoldeados = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmdZonaP = New System.Windows.Forms.Button()
        Me.cmdZonaL = New System.Windows.Forms.Button()
        Me.cmdZonaMF = New System.Windows.Forms.Button()
        Me.gridMoldeados = New System.Windows.Forms.DataGridView()
        Me.fechaMolde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zona = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMolde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TiempoExpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Calor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TiempoCalor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCalor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.observacionesMolde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigomolde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.frTrabajosColor = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdEliminarColor = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bt_imprimir = New System.Windows.Forms.Button()
        Me.txtObservacionesColor = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtTipoCalorColor = New System.Windows.Forms.TextBox()
        Me.txtTiempoCalorColor = New System.Windows.Forms.TextBox()
        Me.txtPuntas = New System.Windows.Forms.TextBox()
        Me.txtRaiz = New System.Windows.Forms.TextBox()
        Me.txtMedio = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdAceptarColor = New System.Windows.Forms.Button()
        Me.gridColor = New System.Windows.Forms.DataGridView()
        Me.FechaColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Producto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Raiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Medio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Puntas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TiempoCalorColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCalorColor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.observacionescolor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.frObservaciones = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.frModObsCaja = New System.Windows.Forms.Panel()
        Me.frModObs = New System.Windows.Forms.Panel()
        Me.txtobs = New System.Windows.Forms.TextBox()
        Me.cmdCancelarMod = New System.Windows.Forms.Button()
        Me.cmdAceptarMod = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.cmdNuevaObservacion = New System.Windows.Forms.Button()
        Me.cmdModificarObservacion = New System.Windows.Forms.Button()
        Me.lb_Observaciones = New System.Windows.Forms.DataGridView()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.frCaracteristicas = New System.Windows.Forms.Panel()
        Me.lblNomCliente = New System.Windows.Forms.Label()
        Me.cmdAceptarCaracteristicas = New System.Windows.Forms.Button()
        Me.gridCaracteristicas = New System.Windows.Forms.DataGridView()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.textura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caracteristicas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Patologia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Color = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoCarac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbColor = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbPatologia = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbCaracteristicas = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbTextura = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmdObservaciones = New System.Windows.Forms.Button()
        Me.cmdTrabajosColor = New System.Windows.Forms.Button()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.cmdTrabajosMoldeados = New System.Windows.Forms.Button()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.cmdCaracteristicas = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.tmrMoverOpcion = New System.Windows.Forms.Timer(Me.components)
        Me.tmrResaltoMoldeado = New System.Windows.Forms.Timer(Me.components)
        Me.lblDll = New System.Windows.Forms.Label()
        Me.frHijo.SuspendLayout()
        Me.frOpciones.SuspendLayout()
        Me.frMoldeados.SuspendLayout()
        Me.frMolde.SuspendLayout()
        CType(Me.gridMoldeados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTrabajosColor.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frObservaciones.SuspendLayout()
        Me.frModObsCaja.SuspendLayout()
        Me.frModObs.SuspendLayout()
        CType(Me.lb_Observaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frCaracteristicas.SuspendLayout()
        CType(Me.gridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_botones.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 10
        '
        'LblInfo_Zoom3
        '
        resources.ApplyResources(Me.LblInfo_Zoom3, "LblInfo_Zoom3")
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        '
        'LblInfo_Zoom4
        '
        resources.ApplyResources(Me.LblInfo_Zoom4, "LblInfo_Zoom4")
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        '
        'LblInfo_Zoom1
        '
        resources.ApplyResources(Me.LblInfo_Zoom1, "LblInfo_Zoom1")
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        '
        'lblInfo_bandera
        '
        resources.ApplyResources(Me.lblInfo_bandera, "lblInfo_bandera")
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        '
        'LblInfo_Zoom2
        '
        resources.ApplyResources(Me.LblInfo_Zoom2, "LblInfo_Zoom2")
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frOpciones)
        Me.frHijo.Controls.Add(Me.cmdObservaciones)
        Me.frHijo.Controls.Add(Me.cmdTrabajosColor)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdTrabajosMoldeados)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Controls.Add(Me.cmdCaracteristicas)
        Me.frHijo.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'frOpciones
        '
        Me.frOpciones.Controls.Add(Me.frMoldeados)
        Me.frOpciones.Controls.Add(Me.frTrabajosColor)
        Me.frOpciones.Controls.Add(Me.frObservaciones)
        Me.frOpciones.Controls.Add(Me.frCaracteristicas)
        resources.ApplyResources(Me.frOpciones, "frOpciones")
        Me.frOpciones.Name = "frOpciones"
        '
        'frMoldeados
        '
        Me.frMoldeados.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.frMoldeados.Controls.Add(Me.cmdNuevoMoldeado)
        Me.frMoldeados.Controls.Add(Me.frMolde)
        Me.frMoldeados.Controls.Add(Me.cmdEliminar)
        Me.frMoldeados.Controls.Add(Me.cmdAceptarMoldeados)
        Me.frMoldeados.Controls.Add(Me.Label28)
        Me.frMoldeados.Controls.Add(Me.Label27)
        Me.frMoldeados.Controls.Add(Me.cmdZonaP)
        Me.frMoldeados.Controls.Add(Me.cmdZonaL)
        Me.frMoldeados.Controls.Add(Me.cmdZonaMF)
        Me.frMoldeados.Controls.Add(Me.gridMoldeados)
        Me.frMoldeados.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.frMoldeados, "frMoldeados")
        Me.frMoldeados.Name = "frMoldeados"
        '
        'cmdNuevoMoldeado
        '
        Me.cmdNuevoMoldeado.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevoMoldeado, "cmdNuevoMoldeado")
        Me.cmdNuevoMoldeado.Name = "cmdNuevoMoldeado"
        Me.cmdNuevoMoldeado.UseVisualStyleBackColor = False
        '
        'frMolde
        '
        Me.frMolde.Controls.Add(Me.txtObservacionesMolde)
        Me.frMolde.Controls.Add(Me.Label29)
        Me.frMolde.Controls.Add(Me.txtTiempoCalor)
        Me.frMolde.Controls.Add(Me.txtTipoCalor)
        Me.frMolde.Controls.Add(Me.Label10)
        Me.frMolde.Controls.Add(Me.Label12)
        Me.frMolde.Controls.Add(Me.Label9)
        Me.frMolde.Controls.Add(Me.chkCalor)
        Me.frMolde.Controls.Add(Me.txtTipoMolde)
        Me.frMolde.Controls.Add(Me.txtTiempoExposicion)
        Me.frMolde.Controls.Add(Me.Label8)
        Me.frMolde.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.frMolde, "frMolde")
        Me.frMolde.Name = "frMolde"
        '
        'txtObservacionesMolde
        '
        Me.txtObservacionesMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtObservacionesMolde, "txtObservacionesMolde")
        Me.txtObservacionesMolde.Name = "txtObservacionesMolde"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'txtTiempoCalor
        '
        Me.txtTiempoCalor.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTiempoCalor, "txtTiempoCalor")
        Me.txtTiempoCalor.Name = "txtTiempoCalor"
        '
        'txtTipoCalor
        '
        Me.txtTipoCalor.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTipoCalor, "txtTipoCalor")
        Me.txtTipoCalor.Name = "txtTipoCalor"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'chkCalor
        '
        resources.ApplyResources(Me.chkCalor, "chkCalor")
        Me.chkCalor.Name = "chkCalor"
        Me.chkCalor.UseVisualStyleBackColor = True
        '
        'txtTipoMolde
        '
        Me.txtTipoMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTipoMolde, "txtTipoMolde")
        Me.txtTipoMolde.Name = "txtTipoMolde"
        '
        'txtTiempoExposicion
        '
        Me.txtTiempoExposicion.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTiempoExposicion, "txtTiempoExposicion")
        Me.txtTiempoExposicion.Name = "txtTiempoExposicion"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        resources.ApplyResources(Me.cmdEliminar, "cmdEliminar")
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdAceptarMoldeados
        '
        Me.cmdAceptarMoldeados.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(218, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarMoldeados, "cmdAceptarMoldeados")
        Me.cmdAceptarMoldeados.Name = "cmdAceptarMoldeados"
        Me.cmdAceptarMoldeados.UseVisualStyleBackColor = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.Name = "Label27"
        '
        'cmdZonaP
        '
        Me.cmdZonaP.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.cmdZonaP, "cmdZonaP")
        Me.cmdZonaP.Name = "cmdZonaP"
        Me.cmdZonaP.Tag = "PUNTA"
        Me.cmdZonaP.UseVisualStyleBackColor = False
        '
        'cmdZonaL
        '
        Me.cmdZonaL.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.cmdZonaL, "cmdZonaL")
        Me.cmdZonaL.Name = "cmdZonaL"
        Me.cmdZonaL.Tag = "RAIZ"
        Me.cmdZonaL.UseVisualStyleBackColor = False
        '
        'cmdZonaMF
        '
        Me.cmdZonaMF.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.cmdZonaMF, "cmdZonaMF")
        Me.cmdZonaMF.Name = "cmdZonaMF"
        Me.cmdZonaMF.Tag = "MEDIO"
        Me.cmdZonaMF.UseVisualStyleBackColor = False
        '
        'gridMoldeados
        '
        Me.gridMoldeados.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridMoldeados.AllowUserToAddRows = False
        Me.gridMoldeados.AllowUserToDeleteRows = False
        Me.gridMoldeados.AllowUserToOrderColumns = True
        Me.gridMoldeados.AllowUserToResizeColumns = False
        Me.gridMoldeados.AllowUserToResizeRows = False
        Me.gridMoldeados.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridMoldeados.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMoldeados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridMoldeados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMoldeados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fechaMolde, Me.Zona, Me.TipoMolde, Me.TiempoExpo, Me.Calor, Me.TiempoCalor, Me.TipoCalor, Me.observacionesMolde, Me.codigomolde})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMoldeados.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridMoldeados.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.gridMoldeados, "gridMoldeados")
        Me.gridMoldeados.Name = "gridMoldeados"
        Me.gridMoldeados.ReadOnly = True
        Me.gridMoldeados.RowHeadersVisible = False
        Me.gridMoldeados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'fechaMolde
        '
        Me.fechaMolde.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.fechaMolde.DataPropertyName = "Fecha"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.fechaMolde.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.fechaMolde, "fechaMolde")
        Me.fechaMolde.Name = "fechaMolde"
        Me.fechaMolde.ReadOnly = True
        '
        'Zona
        '
        Me.Zona.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Zona.DataPropertyName = "Zona"
        Me.Zona.FillWeight = 60.0!
        resources.ApplyResources(Me.Zona, "Zona")
        Me.Zona.Name = "Zona"
        Me.Zona.ReadOnly = True
        '
        'TipoMolde
        '
        Me.TipoMolde.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TipoMolde.DataPropertyName = "caracteristicas"
        Me.TipoMolde.FillWeight = 60.0!
        resources.ApplyResources(Me.TipoMolde, "TipoMolde")
        Me.TipoMolde.Name = "TipoMolde"
        Me.TipoMolde.ReadOnly = True
        '
        'TiempoExpo
        '
        Me.TiempoExpo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TiempoExpo.DataPropertyName = "TiempoExposicion"
        Me.TiempoExpo.FillWeight = 70.0!
        resources.ApplyResources(Me.TiempoExpo, "TiempoExpo")
        Me.TiempoExpo.Name = "TiempoExpo"
        Me.TiempoExpo.ReadOnly = True
        '
        'Calor
        '
        Me.Calor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Calor.DataPropertyName = "TipoCalor"
        Me.Calor.FillWeight = 60.0!
        resources.ApplyResources(Me.Calor, "Calor")
        Me.Calor.Name = "Calor"
        Me.Calor.ReadOnly = True
        '
        'TiempoCalor
        '
        Me.TiempoCalor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TiempoCalor.FillWeight = 70.0!
        resources.ApplyResources(Me.TiempoCalor, "TiempoCalor")
        Me.TiempoCalor.Name = "TiempoCalor"
        Me.TiempoCalor.ReadOnly = True
        '
        'TipoCalor
        '
        Me.TipoCalor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.TipoCalor, "TipoCalor")
        Me.TipoCalor.Name = "TipoCalor"
        Me.TipoCalor.ReadOnly = True
        '
        'observacionesMolde
        '
        resources.ApplyResources(Me.observacionesMolde, "observacionesMolde")
        Me.observacionesMolde.Name = "observacionesMolde"
        Me.observacionesMolde.ReadOnly = True
        '
        'codigomolde
        '
        resources.ApplyResources(Me.codigomolde, "codigomolde")
        Me.codigomolde.Name = "codigomolde"
        Me.codigomolde.ReadOnly = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Name = "Label11"
        '
        'frTrabajosColor
        '
        Me.frTrabajosColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.frTrabajosColor.Controls.Add(Me.Label32)
        Me.frTrabajosColor.Controls.Add(Me.cmdEliminarColor)
        Me.frTrabajosColor.Controls.Add(Me.Label13)
        Me.frTrabajosColor.Controls.Add(Me.Panel4)
        Me.frTrabajosColor.Controls.Add(Me.Panel3)
        Me.frTrabajosColor.Controls.Add(Me.Panel2)
        Me.frTrabajosColor.Controls.Add(Me.cmdAceptarColor)
        Me.frTrabajosColor.Controls.Add(Me.gridColor)
        Me.frTrabajosColor.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.frTrabajosColor, "frTrabajosColor")
        Me.frTrabajosColor.Name = "frTrabajosColor"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label32.Name = "Label32"
        '
        'cmdEliminarColor
        '
        Me.cmdEliminarColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        resources.ApplyResources(Me.cmdEliminarColor, "cmdEliminarColor")
        Me.cmdEliminarColor.Name = "cmdEliminarColor"
        Me.cmdEliminarColor.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.bt_imprimir)
        Me.Panel4.Controls.Add(Me.txtObservacionesColor)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label26)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'bt_imprimir
        '
        Me.bt_imprimir.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.bt_imprimir, "bt_imprimir")
        Me.bt_imprimir.Name = "bt_imprimir"
        Me.bt_imprimir.UseVisualStyleBackColor = False
        '
        'txtObservacionesColor
        '
        Me.txtObservacionesColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtObservacionesColor, "txtObservacionesColor")
        Me.txtObservacionesColor.Name = "txtObservacionesColor"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.Name = "Label26"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtTipoCalorColor)
        Me.Panel3.Controls.Add(Me.txtTiempoCalorColor)
        Me.Panel3.Controls.Add(Me.txtPuntas)
        Me.Panel3.Controls.Add(Me.txtRaiz)
        Me.Panel3.Controls.Add(Me.txtMedio)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'txtTipoCalorColor
        '
        Me.txtTipoCalorColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTipoCalorColor, "txtTipoCalorColor")
        Me.txtTipoCalorColor.Name = "txtTipoCalorColor"
        '
        'txtTiempoCalorColor
        '
        Me.txtTiempoCalorColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTiempoCalorColor, "txtTiempoCalorColor")
        Me.txtTiempoCalorColor.Name = "txtTiempoCalorColor"
        '
        'txtPuntas
        '
        Me.txtPuntas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPuntas, "txtPuntas")
        Me.txtPuntas.Name = "txtPuntas"
        '
        'txtRaiz
        '
        Me.txtRaiz.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtRaiz, "txtRaiz")
        Me.txtRaiz.Name = "txtRaiz"
        '
        'txtMedio
        '
        Me.txtMedio.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtMedio, "txtMedio")
        Me.txtMedio.Name = "txtMedio"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Name = "Label14"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.txtProducto)
        Me.Panel2.Controls.Add(Me.txtCantidad)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label19)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtProducto
        '
        Me.txtProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtProducto, "txtProducto")
        Me.txtProducto.Name = "txtProducto"
        '
        'txtCantidad
        '
        Me.txtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCantidad, "txtCantidad")
        Me.txtCantidad.Name = "txtCantidad"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Name = "Label19"
        '
        'cmdAceptarColor
        '
        Me.cmdAceptarColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(218, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarColor, "cmdAceptarColor")
        Me.cmdAceptarColor.Name = "cmdAceptarColor"
        Me.cmdAceptarColor.UseVisualStyleBackColor = False
        '
        'gridColor
        '
        Me.gridColor.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridColor.AllowUserToAddRows = False
        Me.gridColor.AllowUserToDeleteRows = False
        Me.gridColor.AllowUserToOrderColumns = True
        Me.gridColor.AllowUserToResizeColumns = False
        Me.gridColor.AllowUserToResizeRows = False
        Me.gridColor.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridColor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridColor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridColor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FechaColor, Me.Producto, Me.CantidadColor, Me.Raiz, Me.codigoCol, Me.Medio, Me.Puntas, Me.TiempoCalorColor, Me.TipoCalorColor, Me.observacionescolor})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridColor.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridColor.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.gridColor, "gridColor")
        Me.gridColor.Name = "gridColor"
        Me.gridColor.ReadOnly = True
        Me.gridColor.RowHeadersVisible = False
        Me.gridColor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'FechaColor
        '
        Me.FechaColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FechaColor.DataPropertyName = "Fecha"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.FechaColor.DefaultCellStyle = DataGridViewCellStyle6
        Me.FechaColor.FillWeight = 60.0!
        resources.ApplyResources(Me.FechaColor, "FechaColor")
        Me.FechaColor.Name = "FECHA_Col"
        Me.FechaColor.ReadOnly = True
        '
        'Producto
        '
        Me.Producto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Producto.DataPropertyName = "Producto"
        resources.ApplyResources(Me.Producto, "Producto")
        Me.Producto.Name = "PRODUCTO_Col"
        Me.Producto.ReadOnly = True
        '
        'CantidadColor
        '
        Me.CantidadColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CantidadColor.DataPropertyName = "caracteristicas"
        Me.CantidadColor.FillWeight = 60.0!
        resources.ApplyResources(Me.CantidadColor, "CantidadColor")
        Me.CantidadColor.Name = "CANTIDAD_Col"
        Me.CantidadColor.ReadOnly = True
        '
        'Raiz
        '
        Me.Raiz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Raiz.FillWeight = 70.0!
        resources.ApplyResources(Me.Raiz, "Raiz")
        Me.Raiz.Name = "RAIZ_Col"
        Me.Raiz.ReadOnly = True
        '
        'codigoCol
        '
        resources.ApplyResources(Me.codigoCol, "codigoCol")
        Me.codigoCol.Name = "ID_RALLADORc"
        Me.codigoCol.ReadOnly = True
        '
        'Medio
        '
        Me.Medio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Medio.FillWeight = 70.0!
        resources.ApplyResources(Me.Medio, "Medio")
        Me.Medio.Name = "MEDIO_Col"
        Me.Medio.ReadOnly = True
        '
        'Puntas
        '
        Me.Puntas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Puntas.FillWeight = 70.0!
        resources.ApplyResources(Me.Puntas, "Puntas")
        Me.Puntas.Name = "PUNTAS_Col"
        Me.Puntas.ReadOnly = True
        '
        'TiempoCalorColor
        '
        Me.TiempoCalorColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TiempoCalorColor.FillWeight = 70.0!
        resources.ApplyResources(Me.TiempoCalorColor, "TiempoCalorColor")
        Me.TiempoCalorColor.Name = "TIEMPO_CALOR_Col"
        Me.TiempoCalorColor.ReadOnly = True
        '
        'TipoCalorColor
        '
        Me.TipoCalorColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TipoCalorColor.FillWeight = 60.0!
        resources.ApplyResources(Me.TipoCalorColor, "TipoCalorColor")
        Me.TipoCalorColor.Name = "TIPO_CALOR_Col"
        Me.TipoCalorColor.ReadOnly = True
        '
        'observacionescolor
        '
        resources.ApplyResources(Me.observacionescolor, "observacionescolor")
        Me.observacionescolor.Name = "OBSERVACIONES_Col"
        Me.observacionescolor.ReadOnly = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.Name = "Label18"
        '
        'frObservaciones
        '
        Me.frObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.frObservaciones.Controls.Add(Me.Label33)
        Me.frObservaciones.Controls.Add(Me.frModObsCaja)
        Me.frObservaciones.Controls.Add(Me.txtObservaciones)
        Me.frObservaciones.Controls.Add(Me.cmdNuevaObservacion)
        Me.frObservaciones.Controls.Add(Me.cmdModificarObservacion)
        Me.frObservaciones.Controls.Add(Me.lb_Observaciones)
        Me.frObservaciones.Controls.Add(Me.Label38)
        resources.ApplyResources(Me.frObservaciones, "frObservaciones")
        Me.frObservaciones.Name = "frObservaciones"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.Name = "Label33"
        '
        'frModObsCaja
        '
        Me.frModObsCaja.Controls.Add(Me.frModObs)
        Me.frModObsCaja.Controls.Add(Me.Label31)
        resources.ApplyResources(Me.frModObsCaja, "frModObsCaja")
        Me.frModObsCaja.Name = "frModObsCaja"
        '
        'frModObs
        '
        Me.frModObs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frModObs.Controls.Add(Me.txtobs)
        Me.frModObs.Controls.Add(Me.cmdCancelarMod)
        Me.frModObs.Controls.Add(Me.cmdAceptarMod)
        Me.frModObs.Controls.Add(Me.Label30)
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
        Me.cmdCancelarMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(38, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarMod, "cmdCancelarMod")
        Me.cmdCancelarMod.Name = "cmdCancelarMod"
        Me.cmdCancelarMod.UseVisualStyleBackColor = False
        '
        'cmdAceptarMod
        '
        Me.cmdAceptarMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(218, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarMod, "cmdAceptarMod")
        Me.cmdAceptarMod.Name = "cmdAceptarMod"
        Me.cmdAceptarMod.UseVisualStyleBackColor = False
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label31.Name = "Label31"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.txtObservaciones.Name = "txtObservaciones"
        '
        'cmdNuevaObservacion
        '
        Me.cmdNuevaObservacion.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdNuevaObservacion, "cmdNuevaObservacion")
        Me.cmdNuevaObservacion.Name = "cmdNuevaObservacion"
        Me.cmdNuevaObservacion.UseVisualStyleBackColor = False
        '
        'cmdModificarObservacion
        '
        Me.cmdModificarObservacion.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdModificarObservacion, "cmdModificarObservacion")
        Me.cmdModificarObservacion.Name = "cmdModificarObservacion"
        Me.cmdModificarObservacion.UseVisualStyleBackColor = False
        '
        'lb_Observaciones
        '
        Me.lb_Observaciones.BackgroundColor = System.Drawing.Color.White
        Me.lb_Observaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lb_Observaciones.GridColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lb_Observaciones, "lb_Observaciones")
        Me.lb_Observaciones.Name = "lb_Observaciones"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label38.Name = "Label38"
        '
        'frCaracteristicas
        '
        Me.frCaracteristicas.BackColor = System.Drawing.Color.Silver
        Me.frCaracteristicas.Controls.Add(Me.lblNomCliente)
        Me.frCaracteristicas.Controls.Add(Me.cmdAceptarCaracteristicas)
        Me.frCaracteristicas.Controls.Add(Me.gridCaracteristicas)
        Me.frCaracteristicas.Controls.Add(Me.cbColor)
        Me.frCaracteristicas.Controls.Add(Me.Label6)
        Me.frCaracteristicas.Controls.Add(Me.cbPatologia)
        Me.frCaracteristicas.Controls.Add(Me.Label5)
        Me.frCaracteristicas.Controls.Add(Me.cbCaracteristicas)
        Me.frCaracteristicas.Controls.Add(Me.Label4)
        Me.frCaracteristicas.Controls.Add(Me.cbTextura)
        Me.frCaracteristicas.Controls.Add(Me.Label3)
        Me.frCaracteristicas.Controls.Add(Me.Label2)
        Me.frCaracteristicas.Controls.Add(Me.Label25)
        resources.ApplyResources(Me.frCaracteristicas, "frCaracteristicas")
        Me.frCaracteristicas.Name = "frCaracteristicas"
        '
        'lblNomCliente
        '
        resources.ApplyResources(Me.lblNomCliente, "lblNomCliente")
        Me.lblNomCliente.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomCliente.Name = "lblNomCliente"
        '
        'cmdAceptarCaracteristicas
        '
        Me.cmdAceptarCaracteristicas.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(218, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarCaracteristicas, "cmdAceptarCaracteristicas")
        Me.cmdAceptarCaracteristicas.Name = "cmdAceptarCaracteristicas"
        Me.cmdAceptarCaracteristicas.UseVisualStyleBackColor = False
        '
        'gridCaracteristicas
        '
        Me.gridCaracteristicas.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridCaracteristicas.AllowUserToAddRows = False
        Me.gridCaracteristicas.AllowUserToDeleteRows = False
        Me.gridCaracteristicas.AllowUserToOrderColumns = True
        Me.gridCaracteristicas.AllowUserToResizeColumns = False
        Me.gridCaracteristicas.AllowUserToResizeRows = False
        Me.gridCaracteristicas.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridCaracteristicas.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridCaracteristicas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridCaracteristicas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCaracteristicas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fecha, Me.textura, Me.caracteristicas, Me.Patologia, Me.Color, Me.codigoCarac})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridCaracteristicas.DefaultCellStyle = DataGridViewCellStyle8
        Me.gridCaracteristicas.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.gridCaracteristicas, "gridCaracteristicas")
        Me.gridCaracteristicas.Name = "gridCaracteristicas"
        Me.gridCaracteristicas.ReadOnly = True
        Me.gridCaracteristicas.RowHeadersVisible = False
        Me.gridCaracteristicas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'fecha
        '
        Me.fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.fecha.DataPropertyName = "Fecha"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.fecha.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.fecha, "fecha")
        Me.fecha.Name = "fecha"
        Me.fecha.ReadOnly = True
        '
        'textura
        '
        Me.textura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.textura.DataPropertyName = "Textura"
        resources.ApplyResources(Me.textura, "textura")
        Me.textura.Name = "textura"
        Me.textura.ReadOnly = True
        '
        'caracteristicas
        '
        Me.caracteristicas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.caracteristicas.DataPropertyName = "caracteristicas"
        Me.caracteristicas.FillWeight = 60.0!
        resources.ApplyResources(Me.caracteristicas, "caracteristicas")
        Me.caracteristicas.Name = "Caracteristica"
        Me.caracteristicas.ReadOnly = True
        '
        'Patologia
        '
        Me.Patologia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Patologia.DataPropertyName = "TiempoExposicion"
        resources.ApplyResources(Me.Patologia, "Patologia")
        Me.Patologia.Name = "Patologia"
        Me.Patologia.ReadOnly = True
        '
        'Color
        '
        Me.Color.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Color.DataPropertyName = "TipoCalor"
        resources.ApplyResources(Me.Color, "Color")
        Me.Color.Name = "Color"
        Me.Color.ReadOnly = True
        '
        'codigoCarac
        '
        resources.ApplyResources(Me.codigoCarac, "codigoCarac")
        Me.codigoCarac.Name = "ID"
        Me.codigoCarac.ReadOnly = True
        '
        'cbColor
        '
        resources.ApplyResources(Me.cbColor, "cbColor")
        Me.cbColor.FormattingEnabled = True
        Me.cbColor.Name = "cbColor"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cbPatologia
        '
        resources.ApplyResources(Me.cbPatologia, "cbPatologia")
        Me.cbPatologia.FormattingEnabled = True
        Me.cbPatologia.Name = "cbPatologia"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cbCaracteristicas
        '
        resources.ApplyResources(Me.cbCaracteristicas, "cbCaracteristicas")
        Me.cbCaracteristicas.FormattingEnabled = True
        Me.cbCaracteristicas.Name = "cbCaracteristicas"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cbTextura
        '
        resources.ApplyResources(Me.cbTextura, "cbTextura")
        Me.cbTextura.FormattingEnabled = True
        Me.cbTextura.Name = "cbTextura"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'cmdObservaciones
        '
        Me.cmdObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(52, Byte), Integer))
        resources.ApplyResources(Me.cmdObservaciones, "cmdObservaciones")
        Me.cmdObservaciones.Name = "cmdObservaciones"
        Me.cmdObservaciones.UseVisualStyleBackColor = False
        '
        'cmdTrabajosColor
        '
        Me.cmdTrabajosColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(52, Byte), Integer))
        resources.ApplyResources(Me.cmdTrabajosColor, "cmdTrabajosColor")
        Me.cmdTrabajosColor.Name = "cmdTrabajosColor"
        Me.cmdTrabajosColor.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'cmdTrabajosMoldeados
        '
        Me.cmdTrabajosMoldeados.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(52, Byte), Integer))
        resources.ApplyResources(Me.cmdTrabajosMoldeados, "cmdTrabajosMoldeados")
        Me.cmdTrabajosMoldeados.Name = "cmdTrabajosMoldeados"
        Me.cmdTrabajosMoldeados.UseVisualStyleBackColor = False
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV, "fr_SeparacionV")
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        '
        'cmdCaracteristicas
        '
        Me.cmdCaracteristicas.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(52, Byte), Integer))
        resources.ApplyResources(Me.cmdCaracteristicas, "cmdCaracteristicas")
        Me.cmdCaracteristicas.Name = "cmdCaracteristicas"
        Me.cmdCaracteristicas.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(53, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(53, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(52, Byte), Integer))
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
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'tmrMoverOpcion
        '
        Me.tmrMoverOpcion.Interval = 1
        '
        'tmrResaltoMoldeado
        '
        Me.tmrResaltoMoldeado.Interval = 500
        '
        'lblDll
        '
        resources.ApplyResources(Me.lblDll, "lblDll")
        Me.lblDll.Name = "lblDll"
        '
        'frmPrincipal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmPrincipal"
        Me.frHijo.ResumeLayout(False)
        Me.frOpciones.ResumeLayout(False)
        Me.frMoldeados.ResumeLayout(False)
        Me.frMoldeados.PerformLayout()
        Me.frMolde.ResumeLayout(False)
        Me.frMolde.PerformLayout()
        CType(Me.gridMoldeados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTrabajosColor.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frObservaciones.ResumeLayout(False)
        Me.frObservaciones.PerformLayout()
        Me.frModObsCaja.ResumeLayout(False)
        Me.frModObsCaja.PerformLayout()
        Me.frModObs.ResumeLayout(False)
        Me.frModObs.PerformLayout()
        CType(Me.lb_Observaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frCaracteristicas.ResumeLayout(False)
        Me.frCaracteristicas.PerformLayout()
        CType(Me.gridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
