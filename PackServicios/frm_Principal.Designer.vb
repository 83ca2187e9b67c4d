Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Principal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelSeccionesMto = New PanelTactil.PanelTactil()
        Me.lblSeccionSeleccionada = New System.Windows.Forms.Label()
        Me.chMostrarEnCaja = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.bt_botonSig = New System.Windows.Forms.Button()
        Me.bt_botonAnt = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PicFoto = New System.Windows.Forms.PictureBox()
        Me.lblEjemploColor = New System.Windows.Forms.Label()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSegundoImpuesto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ct_buscar_n = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdcomisiones = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_ServiciosUtilizados = New System.Windows.Forms.DataGridView()
        Me.cod_cliente_util = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcentajeUtil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_ServiciosDisponibles = New System.Windows.Forms.DataGridView()
        Me.cod_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomDisp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_PackServicios = New System.Windows.Forms.DataGridView()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.frReparto = New System.Windows.Forms.Panel()
        Me.frPorcentaje = New System.Windows.Forms.Panel()
        Me.cmdCancelarPcent = New System.Windows.Forms.Button()
        Me.cmdAceptarPcent = New System.Windows.Forms.Button()
        Me.txtPCent = New System.Windows.Forms.TextBox()
        Me.lblnomServ = New System.Windows.Forms.Label()
        Me.cmdCancelarReparto = New System.Windows.Forms.Button()
        Me.cmdAceptarReparto = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.gridReparto = New System.Windows.Forms.DataGridView()
        Me.codcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servicioNom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.porcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codInterno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.banderaServicio = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmdAyudaHtml = New System.Windows.Forms.Button()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblMensajeEliminar = New System.Windows.Forms.Label()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.cmdUltimo = New System.Windows.Forms.Button()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmdPrimero = New System.Windows.Forms.Button()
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
        Me.lblDll = New System.Windows.Forms.Label()
        Me.frHijo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_ServiciosUtilizados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_ServiciosDisponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_PackServicios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frReparto.SuspendLayout()
        Me.frPorcentaje.SuspendLayout()
        CType(Me.gridReparto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 1000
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
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.lblSeccionSeleccionada)
        Me.frHijo.Controls.Add(Me.chMostrarEnCaja)
        Me.frHijo.Controls.Add(Me.Panel4)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.Label7)
        Me.frHijo.Controls.Add(Me.txtSegundoImpuesto)
        Me.frHijo.Controls.Add(Me.Label8)
        Me.frHijo.Controls.Add(Me.Label4)
        Me.frHijo.Controls.Add(Me.txtImpuesto)
        Me.frHijo.Controls.Add(Me.Label11)
        Me.frHijo.Controls.Add(Me.txtPrecio)
        Me.frHijo.Controls.Add(Me.Label12)
        Me.frHijo.Controls.Add(Me.Label6)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.txtnombre)
        Me.frHijo.Controls.Add(Me.Label2)
        Me.frHijo.Controls.Add(Me.txtcodigo)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.lblCodigo)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.panelSeccionesMto)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'panelSeccionesMto
        '
        Me.panelSeccionesMto.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.panelSeccionesMto.ColorActivado = False
        Me.panelSeccionesMto.ColorFondoPanel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.panelSeccionesMto.ColorVisible = False
        Me.panelSeccionesMto.FlechaDerVisible = False
        Me.panelSeccionesMto.FlechaIzqVisible = False
        resources.ApplyResources(Me.panelSeccionesMto, "panelSeccionesMto")
        Me.panelSeccionesMto.MovimientoActivado = False
        Me.panelSeccionesMto.MovimientoVisible = False
        Me.panelSeccionesMto.Name = "panelSeccionesMto"
        Me.panelSeccionesMto.NumColumnasPanelInterno = 0
        Me.panelSeccionesMto.NumFilasPanelInterno = 0
        '
        'lblSeccionSeleccionada
        '
        resources.ApplyResources(Me.lblSeccionSeleccionada, "lblSeccionSeleccionada")
        Me.lblSeccionSeleccionada.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSeccionSeleccionada.Name = "lblSeccionSeleccionada"
        '
        'chMostrarEnCaja
        '
        resources.ApplyResources(Me.chMostrarEnCaja, "chMostrarEnCaja")
        Me.chMostrarEnCaja.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chMostrarEnCaja.Name = "chMostrarEnCaja"
        Me.chMostrarEnCaja.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.lblPos)
        Me.Panel4.Controls.Add(Me.bt_botonSig)
        Me.Panel4.Controls.Add(Me.bt_botonAnt)
        Me.Panel4.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'lblPos
        '
        resources.ApplyResources(Me.lblPos, "lblPos")
        Me.lblPos.Name = "lblPos"
        '
        'bt_botonSig
        '
        Me.bt_botonSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.bt_botonSig, "bt_botonSig")
        Me.bt_botonSig.Name = "bt_botonSig"
        Me.bt_botonSig.UseVisualStyleBackColor = False
        '
        'bt_botonAnt
        '
        Me.bt_botonAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.bt_botonAnt, "bt_botonAnt")
        Me.bt_botonAnt.Name = "bt_botonAnt"
        Me.bt_botonAnt.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.PicFoto)
        Me.Panel3.Controls.Add(Me.lblEjemploColor)
        Me.Panel3.Controls.Add(Me.picColor)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'PicFoto
        '
        Me.PicFoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.PicFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PicFoto, "PicFoto")
        Me.PicFoto.Name = "PicFoto"
        Me.PicFoto.TabStop = False
        '
        'lblEjemploColor
        '
        Me.lblEjemploColor.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblEjemploColor, "lblEjemploColor")
        Me.lblEjemploColor.Name = "lblEjemploColor"
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picColor, "picColor")
        Me.picColor.Name = "picColor"
        Me.picColor.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        '
        'txtSegundoImpuesto
        '
        Me.txtSegundoImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSegundoImpuesto, "txtSegundoImpuesto")
        Me.txtSegundoImpuesto.Name = "txtSegundoImpuesto"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Name = "Label4"
        '
        'txtImpuesto
        '
        Me.txtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtImpuesto, "txtImpuesto")
        Me.txtImpuesto.Name = "txtImpuesto"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Name = "Label11"
        '
        'txtPrecio
        '
        Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPrecio, "txtPrecio")
        Me.txtPrecio.Name = "txtPrecio"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Name = "Label12"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.grid_PackServicios)
        Me.Panel1.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Controls.Add(Me.ct_buscar_n)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.cmdcomisiones)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.grid_ServiciosUtilizados)
        Me.Panel5.Controls.Add(Me.grid_ServiciosDisponibles)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'ct_buscar_n
        '
        Me.ct_buscar_n.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ct_buscar_n, "ct_buscar_n")
        Me.ct_buscar_n.Name = "ct_buscar_n"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'cmdcomisiones
        '
        Me.cmdcomisiones.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdcomisiones, "cmdcomisiones")
        Me.cmdcomisiones.Name = "cmdcomisiones"
        Me.cmdcomisiones.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        '
        'grid_ServiciosUtilizados
        '
        Me.grid_ServiciosUtilizados.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_ServiciosUtilizados.AllowUserToAddRows = False
        Me.grid_ServiciosUtilizados.AllowUserToDeleteRows = False
        Me.grid_ServiciosUtilizados.AllowUserToResizeColumns = False
        Me.grid_ServiciosUtilizados.AllowUserToResizeRows = False
        Me.grid_ServiciosUtilizados.BackgroundColor = System.Drawing.Color.White
        Me.grid_ServiciosUtilizados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_ServiciosUtilizados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_ServiciosUtilizados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_ServiciosUtilizados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_cliente_util, Me.DataGridViewTextBoxColumn5, Me.PorcentajeUtil})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_ServiciosUtilizados.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_ServiciosUtilizados.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_ServiciosUtilizados, "grid_ServiciosUtilizados")
        Me.grid_ServiciosUtilizados.Name = "grid_ServiciosUtilizados"
        Me.grid_ServiciosUtilizados.ReadOnly = True
        Me.grid_ServiciosUtilizados.RowHeadersVisible = False
        Me.grid_ServiciosUtilizados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cod_cliente_util
        '
        Me.cod_cliente_util.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cod_cliente_util.DataPropertyName = "CodigoCliente"
        resources.ApplyResources(Me.cod_cliente_util, "cod_cliente_util")
        Me.cod_cliente_util.Name = "cod_cliente_util"
        Me.cod_cliente_util.ReadOnly = True
        Me.cod_cliente_util.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Nombre"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PorcentajeUtil
        '
        resources.ApplyResources(Me.PorcentajeUtil, "PorcentajeUtil")
        Me.PorcentajeUtil.Name = "PorcentajeUtil"
        Me.PorcentajeUtil.ReadOnly = True
        '
        'grid_ServiciosDisponibles
        '
        Me.grid_ServiciosDisponibles.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_ServiciosDisponibles.AllowUserToAddRows = False
        Me.grid_ServiciosDisponibles.AllowUserToDeleteRows = False
        Me.grid_ServiciosDisponibles.AllowUserToOrderColumns = False
        Me.grid_ServiciosDisponibles.AllowUserToResizeColumns = False
        Me.grid_ServiciosDisponibles.AllowUserToResizeRows = False
        Me.grid_ServiciosDisponibles.BackgroundColor = System.Drawing.Color.White
        Me.grid_ServiciosDisponibles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_ServiciosDisponibles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_ServiciosDisponibles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_ServiciosDisponibles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_cliente, Me.nomDisp})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_ServiciosDisponibles.DefaultCellStyle = DataGridViewCellStyle4
        Me.grid_ServiciosDisponibles.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_ServiciosDisponibles, "grid_ServiciosDisponibles")
        Me.grid_ServiciosDisponibles.Name = "grid_ServiciosDisponibles"
        Me.grid_ServiciosDisponibles.ReadOnly = True
        Me.grid_ServiciosDisponibles.RowHeadersVisible = False
        Me.grid_ServiciosDisponibles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cod_cliente
        '
        Me.cod_cliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cod_cliente.DataPropertyName = "CodigoCliente"
        Me.cod_cliente.FillWeight = 75.0!
        resources.ApplyResources(Me.cod_cliente, "cod_cliente")
        Me.cod_cliente.Name = "cod_cliente"
        Me.cod_cliente.ReadOnly = True
        '
        'nomDisp
        '
        Me.nomDisp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomDisp.DataPropertyName = "Nombre"
        resources.ApplyResources(Me.nomDisp, "nomDisp")
        Me.nomDisp.Name = "nomDisp"
        Me.nomDisp.ReadOnly = True
        '
        'grid_PackServicios
        '
        Me.grid_PackServicios.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_PackServicios.AllowUserToAddRows = False
        Me.grid_PackServicios.AllowUserToDeleteRows = False
        Me.grid_PackServicios.AllowUserToOrderColumns = False
        Me.grid_PackServicios.AllowUserToResizeColumns = False
        Me.grid_PackServicios.AllowUserToResizeRows = False
        Me.grid_PackServicios.BackgroundColor = System.Drawing.Color.White
        Me.grid_PackServicios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_PackServicios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_PackServicios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_PackServicios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_PackServicios.DefaultCellStyle = DataGridViewCellStyle6
        Me.grid_PackServicios.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_PackServicios, "grid_PackServicios")
        Me.grid_PackServicios.Name = "grid_PackServicios"
        Me.grid_PackServicios.ReadOnly = True
        Me.grid_PackServicios.RowHeadersVisible = False
        Me.grid_PackServicios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        resources.ApplyResources(Me.CodigoCliente, "CodigoCliente")
        Me.CodigoCliente.Name = "IdServicio"
        Me.CodigoCliente.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nombre.DataPropertyName = "Nombre"
        resources.ApplyResources(Me.Nombre, "Nombre")
        Me.Nombre.Name = "NombreServicio"
        Me.Nombre.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Precio.DataPropertyName = "Precio"
        resources.ApplyResources(Me.Precio, "Precio")
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtnombre, "txtnombre")
        Me.txtnombre.Name = "txtnombre"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        '
        'txtcodigo
        '
        Me.txtcodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtcodigo, "txtcodigo")
        Me.txtcodigo.Name = "txtcodigo"
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'lblCodigo
        '
        resources.ApplyResources(Me.lblCodigo, "lblCodigo")
        Me.lblCodigo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCodigo.Name = "lblCodigo"
        '
        'frReparto
        '
        Me.frReparto.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.frReparto.Controls.Add(Me.frPorcentaje)
        Me.frReparto.Controls.Add(Me.cmdCancelarReparto)
        Me.frReparto.Controls.Add(Me.cmdAceptarReparto)
        Me.frReparto.Controls.Add(Me.Label14)
        Me.frReparto.Controls.Add(Me.Label13)
        Me.frReparto.Controls.Add(Me.gridReparto)
        resources.ApplyResources(Me.frReparto, "frReparto")
        Me.frReparto.Name = "frReparto"
        '
        'frPorcentaje
        '
        Me.frPorcentaje.Controls.Add(Me.cmdCancelarPcent)
        Me.frPorcentaje.Controls.Add(Me.cmdAceptarPcent)
        Me.frPorcentaje.Controls.Add(Me.txtPCent)
        Me.frPorcentaje.Controls.Add(Me.lblnomServ)
        resources.ApplyResources(Me.frPorcentaje, "frPorcentaje")
        Me.frPorcentaje.Name = "frPorcentaje"
        '
        'cmdCancelarPcent
        '
        Me.cmdCancelarPcent.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarPcent, "cmdCancelarPcent")
        Me.cmdCancelarPcent.Name = "cmdCancelarPcent"
        Me.cmdCancelarPcent.UseVisualStyleBackColor = False
        '
        'cmdAceptarPcent
        '
        Me.cmdAceptarPcent.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarPcent, "cmdAceptarPcent")
        Me.cmdAceptarPcent.Name = "cmdAceptarPcent"
        Me.cmdAceptarPcent.UseVisualStyleBackColor = False
        '
        'txtPCent
        '
        Me.txtPCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPCent, "txtPCent")
        Me.txtPCent.Name = "txtPCent"
        '
        'lblnomServ
        '
        resources.ApplyResources(Me.lblnomServ, "lblnomServ")
        Me.lblnomServ.Name = "lblnomServ"
        '
        'cmdCancelarReparto
        '
        Me.cmdCancelarReparto.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarReparto, "cmdCancelarReparto")
        Me.cmdCancelarReparto.Name = "cmdCancelarReparto"
        Me.cmdCancelarReparto.UseVisualStyleBackColor = False
        '
        'cmdAceptarReparto
        '
        Me.cmdAceptarReparto.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarReparto, "cmdAceptarReparto")
        Me.cmdAceptarReparto.Name = "cmdAceptarReparto"
        Me.cmdAceptarReparto.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'gridReparto
        '
        Me.gridReparto.AllowUserToAddRows = False
        Me.gridReparto.AllowUserToDeleteRows = False
        Me.gridReparto.BackgroundColor = System.Drawing.Color.White
        Me.gridReparto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridReparto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridReparto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridReparto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codcliente, Me.servicioNom, Me.porcentaje, Me.codInterno, Me.banderaServicio})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridReparto.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.gridReparto, "gridReparto")
        Me.gridReparto.Name = "gridReparto"
        Me.gridReparto.ReadOnly = True
        Me.gridReparto.RowHeadersVisible = False
        '
        'codcliente
        '
        Me.codcliente.DataPropertyName = "CodigoCliente"
        resources.ApplyResources(Me.codcliente, "codcliente")
        Me.codcliente.Name = "codcliente"
        Me.codcliente.ReadOnly = True
        Me.codcliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'servicioNom
        '
        Me.servicioNom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servicioNom.DataPropertyName = "Nombre"
        Me.servicioNom.FillWeight = 150.0!
        resources.ApplyResources(Me.servicioNom, "servicioNom")
        Me.servicioNom.Name = "columnaNombre"
        Me.servicioNom.ReadOnly = True
        Me.servicioNom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'porcentaje
        '
        Me.porcentaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.porcentaje.DataPropertyName = "porcentaje"
        resources.ApplyResources(Me.porcentaje, "porcentaje")
        Me.porcentaje.Name = "columnaImporte"
        Me.porcentaje.ReadOnly = True
        Me.porcentaje.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'codInterno
        '
        Me.codInterno.DataPropertyName = "codigoInterno"
        resources.ApplyResources(Me.codInterno, "codInterno")
        Me.codInterno.Name = "codInterno"
        Me.codInterno.ReadOnly = True
        Me.codInterno.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'banderaServicio
        '
        resources.ApplyResources(Me.banderaServicio, "banderaServicio")
        Me.banderaServicio.Name = "manual"
        Me.banderaServicio.ReadOnly = True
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
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.cmdAyudaHtml)
        Me.fr_botones.Controls.Add(Me.fm_boton)
        Me.fr_botones.Controls.Add(Me.cmdEliminar)
        Me.fr_botones.Controls.Add(Me.cmdBuscar)
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmdRecuperar)
        Me.fr_botones.Controls.Add(Me.cmdUltimo)
        Me.fr_botones.Controls.Add(Me.cmdSiguiente)
        Me.fr_botones.Controls.Add(Me.cmdAnterior)
        Me.fr_botones.Controls.Add(Me.cmdPrimero)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdAyudaHtml, "cmdAyudaHtml")
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        '
        'fm_boton
        '
        Me.fm_boton.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        Me.fm_boton.Controls.Add(Me.lblMensajeEliminar)
        resources.ApplyResources(Me.fm_boton, "fm_boton")
        Me.fm_boton.Name = "fm_boton"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelar, "cmdCancelar")
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptar, "cmdAceptar")
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'lblMensajeEliminar
        '
        Me.lblMensajeEliminar.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.lblMensajeEliminar, "lblMensajeEliminar")
        Me.lblMensajeEliminar.Name = "lblMensajeEliminar"
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdEliminar, "cmdEliminar")
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdBuscar, "cmdBuscar")
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevo, "cmdNuevo")
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdRecuperar, "cmdRecuperar")
        Me.cmdRecuperar.Name = "cmdRecuperar"
        Me.cmdRecuperar.UseVisualStyleBackColor = False
        '
        'cmdUltimo
        '
        Me.cmdUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdUltimo, "cmdUltimo")
        Me.cmdUltimo.Name = "cmdUltimo"
        Me.cmdUltimo.UseVisualStyleBackColor = False
        '
        'cmdSiguiente
        '
        Me.cmdSiguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdSiguiente, "cmdSiguiente")
        Me.cmdSiguiente.Name = "cmdSiguiente"
        Me.cmdSiguiente.UseVisualStyleBackColor = False
        '
        'cmdAnterior
        '
        Me.cmdAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdAnterior, "cmdAnterior")
        Me.cmdAnterior.Name = "cmdAnterior"
        Me.cmdAnterior.UseVisualStyleBackColor = False
        '
        'cmdPrimero
        '
        Me.cmdPrimero.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmdPrimero, "cmdPrimero")
        Me.cmdPrimero.Name = "cmdPrimero"
        Me.cmdPrimero.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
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
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(125, Byte), Integer))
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
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.fr_cabecera.Controls.Add(Me.frReparto)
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
        'lblDll
        '
        resources.ApplyResources(Me.lblDll, "lblDll")
        Me.lblDll.Name = "lblDll"
        '
        'frm_Principal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_Principal"
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_ServiciosUtilizados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_ServiciosDisponibles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_PackServicios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frReparto.ResumeLayout(False)
        Me.frReparto.PerformLayout()
        Me.frPorcentaje.ResumeLayout(False)
        Me.frPorcentaje.PerformLayout()
        CType(Me.gridReparto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.fm_boton.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
