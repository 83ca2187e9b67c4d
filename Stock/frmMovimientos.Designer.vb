Partial Class frmMovimientos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.fr_cabecera = New System.Windows.Forms.Panel
        Me.lblNomProducto = New System.Windows.Forms.Label
        Me.frHijo = New System.Windows.Forms.Panel
        Me.frValInventarios = New System.Windows.Forms.Panel
        Me.txtTotalAnterior = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTotalActual = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.gridInv = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fechaInv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stock_ant = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cint_ant = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.blanco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stock_Actual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CInterno_Actual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Coste_Actual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor_Actual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdDeshacerFiltro = New System.Windows.Forms.Button
        Me.cmdValInventarios = New System.Windows.Forms.Button
        Me.frStockActual = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.gridStockActual = New System.Windows.Forms.DataGridView
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductoActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomTalla = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomColor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConsInterno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CosteActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codInterno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombreTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ticket = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.stockTextil = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.valorTextil = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.costeTextil = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gridStock = New System.Windows.Forms.DataGridView
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Producto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Coste = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Generado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pedido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NomEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipoMov = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmdStock = New System.Windows.Forms.Button
        Me.cmdBajaConsumo = New System.Windows.Forms.Button
        Me.cmdDevConsumo = New System.Windows.Forms.Button
        Me.cmdTraspasos = New System.Windows.Forms.Button
        Me.cmdDevProv = New System.Windows.Forms.Button
        Me.cmdInventarios = New System.Windows.Forms.Button
        Me.cmdRegularizaciones = New System.Windows.Forms.Button
        Me.cmdDevVentas = New System.Windows.Forms.Button
        Me.cmdVentas = New System.Windows.Forms.Button
        Me.cmdEntradas = New System.Windows.Forms.Button
        Me.cmd_Salir = New System.Windows.Forms.Button
        Me.cmd_Ayuda = New System.Windows.Forms.Button
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        Me.cmdImprimirValStock = New System.Windows.Forms.Button
        Me.cmdAyudaHtml = New System.Windows.Forms.Button
        Me.cmdLimpiar = New System.Windows.Forms.Button
        Me.cmdBuscar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.ImagenTitulo = New System.Windows.Forms.Button
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.fr_cabecera.SuspendLayout()
        Me.frHijo.SuspendLayout()
        Me.frValInventarios.SuspendLayout()
        CType(Me.gridInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frStockActual.SuspendLayout()
        CType(Me.gridStockActual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lblNomProducto)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.cmdLimpiar)
        Me.fr_cabecera.Controls.Add(Me.cmdBuscar)
        Me.fr_cabecera.Controls.Add(Me.Label2)
        Me.fr_cabecera.Controls.Add(Me.Label1)
        Me.fr_cabecera.Controls.Add(Me.dtpHasta)
        Me.fr_cabecera.Controls.Add(Me.dtpDesde)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1008, 663)
        Me.fr_cabecera.TabIndex = 0
        '
        'lblNomProducto
        '
        Me.lblNomProducto.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomProducto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomProducto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomProducto.Location = New System.Drawing.Point(544, 173)
        Me.lblNomProducto.Name = "lblNomProducto"
        Me.lblNomProducto.Size = New System.Drawing.Size(452, 24)
        Me.lblNomProducto.TabIndex = 204
        Me.lblNomProducto.Tag = "N"
        Me.lblNomProducto.Text = ""
        Me.lblNomProducto.Visible = False
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frValInventarios)
        Me.frHijo.Controls.Add(Me.cmdDeshacerFiltro)
        Me.frHijo.Controls.Add(Me.cmdValInventarios)
        Me.frHijo.Controls.Add(Me.frStockActual)
        Me.frHijo.Controls.Add(Me.gridStock)
        Me.frHijo.Controls.Add(Me.Button4)
        Me.frHijo.Controls.Add(Me.cmdStock)
        Me.frHijo.Controls.Add(Me.cmdBajaConsumo)
        Me.frHijo.Controls.Add(Me.cmdDevConsumo)
        Me.frHijo.Controls.Add(Me.cmdTraspasos)
        Me.frHijo.Controls.Add(Me.cmdDevProv)
        Me.frHijo.Controls.Add(Me.cmdInventarios)
        Me.frHijo.Controls.Add(Me.cmdRegularizaciones)
        Me.frHijo.Controls.Add(Me.cmdDevVentas)
        Me.frHijo.Controls.Add(Me.cmdVentas)
        Me.frHijo.Controls.Add(Me.cmdEntradas)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.cmd_Ayuda)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdImprimirValStock)
        Me.frHijo.Controls.Add(Me.cmdAyudaHtml)
        Me.frHijo.Location = New System.Drawing.Point(20, 222)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(968, 428)
        Me.frHijo.TabIndex = 203
        '
        'frValInventarios
        '
        Me.frValInventarios.Controls.Add(Me.txtTotalAnterior)
        Me.frValInventarios.Controls.Add(Me.Label9)
        Me.frValInventarios.Controls.Add(Me.Label8)
        Me.frValInventarios.Controls.Add(Me.Label7)
        Me.frValInventarios.Controls.Add(Me.Label5)
        Me.frValInventarios.Controls.Add(Me.txtTotalActual)
        Me.frValInventarios.Controls.Add(Me.Label6)
        Me.frValInventarios.Controls.Add(Me.gridInv)
        Me.frValInventarios.Location = New System.Drawing.Point(16, 58)
        Me.frValInventarios.Name = "frValInventarios"
        Me.frValInventarios.Size = New System.Drawing.Size(904, 308)
        Me.frValInventarios.TabIndex = 236
        Me.frValInventarios.Visible = False
        '
        'txtTotalAnterior
        '
        Me.txtTotalAnterior.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAnterior.Location = New System.Drawing.Point(89, 245)
        Me.txtTotalAnterior.Name = "txtTotalAnterior"
        Me.txtTotalAnterior.ReadOnly = True
        Me.txtTotalAnterior.Size = New System.Drawing.Size(145, 26)
        Me.txtTotalAnterior.TabIndex = 239
        Me.txtTotalAnterior.Text = ""
        Me.txtTotalAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Location = New System.Drawing.Point(7, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 17)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "Total Anterior"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(493, 272)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 237
        Me.Label8.Text = "Stock"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(415, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 16)
        Me.Label7.TabIndex = 236
        Me.Label7.Text = "Coste"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(465, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 24)
        Me.Label5.TabIndex = 235
        Me.Label5.Text = "Cant Total"
        '
        'txtTotalActual
        '
        Me.txtTotalActual.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalActual.Location = New System.Drawing.Point(542, 245)
        Me.txtTotalActual.Name = "txtTotalActual"
        Me.txtTotalActual.ReadOnly = True
        Me.txtTotalActual.Size = New System.Drawing.Size(145, 26)
        Me.txtTotalActual.TabIndex = 234
        Me.txtTotalActual.Text = ""
        Me.txtTotalActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(4, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 17)
        Me.Label6.TabIndex = 233
        Me.Label6.Text = "Inventarios"
        '
        'gridInv
        '
        Me.gridInv.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridInv.AllowUserToAddRows = False
        Me.gridInv.AllowUserToDeleteRows = False
        Me.gridInv.AllowUserToResizeColumns = False
        Me.gridInv.AllowUserToResizeRows = False
        Me.gridInv.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridInv.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridInv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.fechaInv, Me.Stock_ant, Me.cint_ant, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.blanco, Me.Stock_Actual, Me.CInterno_Actual, Me.Coste_Actual, Me.Valor_Actual})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridInv.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridInv.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridInv.Location = New System.Drawing.Point(3, 67)
        Me.gridInv.Name = "gridInv"
        Me.gridInv.ReadOnly = True
        Me.gridInv.RowHeadersVisible = False
        Me.gridInv.RowTemplate.Height = 18
        Me.gridInv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridInv.Size = New System.Drawing.Size(897, 174)
        Me.gridInv.TabIndex = 205
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DescripProducto"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'fechaInv
        '
        Me.fechaInv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.fechaInv.DataPropertyName = "Fecha"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.fechaInv.DefaultCellStyle = DataGridViewCellStyle3
        Me.fechaInv.FillWeight = 90.0!
        Me.fechaInv.HeaderText = "Fecha"
        Me.fechaInv.Name = "fechaInv"
        Me.fechaInv.ReadOnly = True
        '
        'Stock_ant
        '
        Me.Stock_ant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Stock_ant.DataPropertyName = "Stock_ant"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Stock_ant.DefaultCellStyle = DataGridViewCellStyle4
        Me.Stock_ant.FillWeight = 90.0!
        Me.Stock_ant.HeaderText = "Stock"
        Me.Stock_ant.Name = "Stock_ant"
        Me.Stock_ant.ReadOnly = True
        '
        'cint_ant
        '
        Me.cint_ant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cint_ant.DataPropertyName = "cint_ant"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cint_ant.DefaultCellStyle = DataGridViewCellStyle5
        Me.cint_ant.FillWeight = 90.0!
        Me.cint_ant.HeaderText = "Cons.Int."
        Me.cint_ant.Name = "cint_ant"
        Me.cint_ant.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "coste"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.FillWeight = 90.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Coste"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "c"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.FillWeight = 90.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Valor"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'blanco
        '
        Me.blanco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.blanco.FillWeight = 30.0!
        Me.blanco.HeaderText = ""
        Me.blanco.Name = "blanco"
        Me.blanco.ReadOnly = True
        '
        'Stock_Actual
        '
        Me.Stock_Actual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Stock_Actual.DataPropertyName = "Stock"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Stock_Actual.DefaultCellStyle = DataGridViewCellStyle8
        Me.Stock_Actual.FillWeight = 90.0!
        Me.Stock_Actual.HeaderText = "Stock"
        Me.Stock_Actual.Name = "Stock_Actual"
        Me.Stock_Actual.ReadOnly = True
        '
        'CInterno_Actual
        '
        Me.CInterno_Actual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CInterno_Actual.DataPropertyName = "consInterno"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CInterno_Actual.DefaultCellStyle = DataGridViewCellStyle9
        Me.CInterno_Actual.FillWeight = 90.0!
        Me.CInterno_Actual.HeaderText = "Cons.Int."
        Me.CInterno_Actual.Name = "CInterno_Actual"
        Me.CInterno_Actual.ReadOnly = True
        '
        'Coste_Actual
        '
        Me.Coste_Actual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Coste_Actual.DataPropertyName = "coste"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Coste_Actual.DefaultCellStyle = DataGridViewCellStyle10
        Me.Coste_Actual.FillWeight = 90.0!
        Me.Coste_Actual.HeaderText = "Coste"
        Me.Coste_Actual.Name = "Coste_Actual"
        Me.Coste_Actual.ReadOnly = True
        '
        'Valor_Actual
        '
        Me.Valor_Actual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Valor_Actual.DataPropertyName = "Valor"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "c"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Valor_Actual.DefaultCellStyle = DataGridViewCellStyle11
        Me.Valor_Actual.FillWeight = 90.0!
        Me.Valor_Actual.HeaderText = "Valor"
        Me.Valor_Actual.Name = "Valor_Actual"
        Me.Valor_Actual.ReadOnly = True
        '
        'cmdDeshacerFiltro
        '
        Me.cmdDeshacerFiltro.BackColor = System.Drawing.Color.White
        Me.cmdDeshacerFiltro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeshacerFiltro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDeshacerFiltro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDeshacerFiltro.Location = New System.Drawing.Point(547, 9)
        Me.cmdDeshacerFiltro.Name = "cmdDeshacerFiltro"
        Me.cmdDeshacerFiltro.Size = New System.Drawing.Size(94, 40)
        Me.cmdDeshacerFiltro.TabIndex = 233
        Me.cmdDeshacerFiltro.Text = "Deshacer Filtro"
        Me.cmdDeshacerFiltro.UseVisualStyleBackColor = False
        Me.cmdDeshacerFiltro.Visible = False
        '
        'cmdValInventarios
        '
        Me.cmdValInventarios.BackColor = System.Drawing.Color.White
        Me.cmdValInventarios.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdValInventarios.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdValInventarios.Image = CType(resources.GetObject("cmdValInventarios.Image"), System.Drawing.Image)
        Me.cmdValInventarios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdValInventarios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdValInventarios.Location = New System.Drawing.Point(416, 10)
        Me.cmdValInventarios.Name = "cmdValInventarios"
        Me.cmdValInventarios.Size = New System.Drawing.Size(125, 39)
        Me.cmdValInventarios.TabIndex = 232
        Me.cmdValInventarios.Text = "Val Inventarios"
        Me.cmdValInventarios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdValInventarios.UseVisualStyleBackColor = False
        Me.cmdValInventarios.Visible = False
        '
        'frStockActual
        '
        Me.frStockActual.Controls.Add(Me.Label4)
        Me.frStockActual.Controls.Add(Me.txtTotal)
        Me.frStockActual.Controls.Add(Me.Label3)
        Me.frStockActual.Controls.Add(Me.gridStockActual)
        Me.frStockActual.Location = New System.Drawing.Point(14, 58)
        Me.frStockActual.Name = "frStockActual"
        Me.frStockActual.Size = New System.Drawing.Size(938, 308)
        Me.frStockActual.TabIndex = 229
        Me.frStockActual.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(490, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "Cant Total"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(562, 249)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(231, 26)
        Me.txtTotal.TabIndex = 203
        Me.txtTotal.Text = ""
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(7, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 17)
        Me.Label3.TabIndex = 204
        Me.Label3.Text = "Stock"
        '
        'gridStockActual
        '
        Me.gridStockActual.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridStockActual.AllowUserToAddRows = False
        Me.gridStockActual.AllowUserToDeleteRows = False
        Me.gridStockActual.AllowUserToResizeColumns = False
        Me.gridStockActual.AllowUserToResizeRows = False
        Me.gridStockActual.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridStockActual.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStockActual.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.gridStockActual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStockActual.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.ProductoActual, Me.Stock, Me.nomTalla, Me.nomColor, Me.ConsInterno, Me.CosteActual, Me.Valor, Me.TipoProd, Me.codInterno, Me.nombreTipo, Me.Ticket, Me.stockTextil, Me.valorTextil, Me.costeTextil})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridStockActual.DefaultCellStyle = DataGridViewCellStyle13
        Me.gridStockActual.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridStockActual.Location = New System.Drawing.Point(3, 54)
        Me.gridStockActual.Name = "gridStockActual"
        Me.gridStockActual.ReadOnly = True
        Me.gridStockActual.RowHeadersVisible = False
        Me.gridStockActual.RowTemplate.Height = 18
        Me.gridStockActual.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStockActual.Size = New System.Drawing.Size(932, 183)
        Me.gridStockActual.TabIndex = 200
        '
        'Codigo
        '
        Me.Codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.FillWeight = 130.0!
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        '
        'ProductoActual
        '
        Me.ProductoActual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ProductoActual.DataPropertyName = "DescripProducto"
        Me.ProductoActual.HeaderText = "Producto"
        Me.ProductoActual.Name = "ProductoActual"
        Me.ProductoActual.ReadOnly = True
        '
        'Stock
        '
        Me.Stock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Stock.DataPropertyName = "Stock"
        Me.Stock.FillWeight = 90.0!
        Me.Stock.HeaderText = "Stock"
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        '
        'nomTalla
        '
        Me.nomTalla.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomTalla.DataPropertyName = "nomTalla"
        Me.nomTalla.FillWeight = 90.0!
        Me.nomTalla.HeaderText = "Talla"
        Me.nomTalla.Name = "nomTalla"
        Me.nomTalla.ReadOnly = True
        '
        'nomColor
        '
        Me.nomColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomColor.DataPropertyName = "nomColor"
        Me.nomColor.FillWeight = 90.0!
        Me.nomColor.HeaderText = "Color"
        Me.nomColor.Name = "nomColor"
        Me.nomColor.ReadOnly = True
        '
        'ConsInterno
        '
        Me.ConsInterno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ConsInterno.DataPropertyName = "consInterno"
        Me.ConsInterno.FillWeight = 90.0!
        Me.ConsInterno.HeaderText = "Cons.Int."
        Me.ConsInterno.Name = "ConsInterno"
        Me.ConsInterno.ReadOnly = True
        '
        'CosteActual
        '
        Me.CosteActual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CosteActual.DataPropertyName = "coste"
        Me.CosteActual.FillWeight = 90.0!
        Me.CosteActual.HeaderText = "Coste"
        Me.CosteActual.Name = "CosteActual"
        Me.CosteActual.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle14.Format = "c"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle14
        Me.Valor.FillWeight = 90.0!
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'TipoProd
        '
        Me.TipoProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TipoProd.DataPropertyName = "TipoProducto"
        Me.TipoProd.FillWeight = 130.0!
        Me.TipoProd.HeaderText = "Tipo"
        Me.TipoProd.Name = "TipoProd"
        Me.TipoProd.ReadOnly = True
        Me.TipoProd.Visible = False
        '
        'codInterno
        '
        Me.codInterno.DataPropertyName = "codInterno"
        Me.codInterno.HeaderText = "codInterno"
        Me.codInterno.Name = "codInterno"
        Me.codInterno.ReadOnly = True
        Me.codInterno.Visible = False
        '
        'nombreTipo
        '
        Me.nombreTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombreTipo.DataPropertyName = "nombreTipo"
        Me.nombreTipo.HeaderText = "Tipo"
        Me.nombreTipo.Name = "nombreTipo"
        Me.nombreTipo.ReadOnly = True
        '
        'Ticket
        '
        Me.Ticket.DataPropertyName = "Ticket"
        Me.Ticket.HeaderText = "Ticket"
        Me.Ticket.Name = "Ticket"
        Me.Ticket.ReadOnly = True
        Me.Ticket.Visible = False
        '
        'stockTextil
        '
        Me.stockTextil.DataPropertyName = "stockTextil"
        Me.stockTextil.HeaderText = "stockTextil"
        Me.stockTextil.Name = "stockTextil"
        Me.stockTextil.ReadOnly = True
        Me.stockTextil.Visible = False
        '
        'valorTextil
        '
        Me.valorTextil.DataPropertyName = "valorTextil"
        Me.valorTextil.HeaderText = "valorTextil"
        Me.valorTextil.Name = "valorTextil"
        Me.valorTextil.ReadOnly = True
        Me.valorTextil.Visible = False
        '
        'costeTextil
        '
        Me.costeTextil.DataPropertyName = "costeTextil"
        Me.costeTextil.HeaderText = "costeTextil"
        Me.costeTextil.Name = "costeTextil"
        Me.costeTextil.ReadOnly = True
        Me.costeTextil.Visible = False
        '
        'gridStock
        '
        Me.gridStock.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gridStock.AllowUserToAddRows = False
        Me.gridStock.AllowUserToDeleteRows = False
        Me.gridStock.AllowUserToResizeColumns = False
        Me.gridStock.AllowUserToResizeRows = False
        Me.gridStock.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridStock.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha, Me.Producto, Me.Cantidad, Me.Coste, Me.Tipo, Me.Generado, Me.Pedido, Me.NomEmpleado, Me.codEmpleado, Me.tipoMov})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridStock.DefaultCellStyle = DataGridViewCellStyle16
        Me.gridStock.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridStock.Location = New System.Drawing.Point(19, 59)
        Me.gridStock.Name = "gridStock"
        Me.gridStock.ReadOnly = True
        Me.gridStock.RowHeadersVisible = False
        Me.gridStock.RowTemplate.Height = 18
        Me.gridStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStock.Size = New System.Drawing.Size(929, 306)
        Me.gridStock.TabIndex = 199
        '
        'Fecha
        '
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Fecha.DataPropertyName = "Fecha"
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Fecha.DefaultCellStyle = DataGridViewCellStyle17
        Me.Fecha.FillWeight = 90.0!
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'Producto
        '
        Me.Producto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Producto.DataPropertyName = "DescripProducto"
        Me.Producto.HeaderText = "Producto"
        Me.Producto.Name = "Producto"
        Me.Producto.ReadOnly = True
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cantidad.FillWeight = 90.0!
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Coste
        '
        Me.Coste.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Coste.DataPropertyName = "coste"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "c"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Coste.DefaultCellStyle = DataGridViewCellStyle19
        Me.Coste.FillWeight = 90.0!
        Me.Coste.HeaderText = "Coste"
        Me.Coste.Name = "Coste"
        Me.Coste.ReadOnly = True
        '
        'Tipo
        '
        Me.Tipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Tipo.DataPropertyName = "TipoProducto"
        Me.Tipo.FillWeight = 130.0!
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        '
        'Generado
        '
        Me.Generado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Generado.DataPropertyName = "TipoGenerado"
        Me.Generado.FillWeight = 90.0!
        Me.Generado.HeaderText = "Generado"
        Me.Generado.Name = "Generado"
        Me.Generado.ReadOnly = True
        '
        'Pedido
        '
        Me.Pedido.DataPropertyName = "referencia"
        Me.Pedido.HeaderText = "Pedido"
        Me.Pedido.Name = "Pedido"
        Me.Pedido.ReadOnly = True
        Me.Pedido.Visible = False
        '
        'NomEmpleado
        '
        Me.NomEmpleado.DataPropertyName = "nombreEmpleado"
        Me.NomEmpleado.HeaderText = "NomEmpleado"
        Me.NomEmpleado.Name = "NomEmpleado"
        Me.NomEmpleado.ReadOnly = True
        Me.NomEmpleado.Visible = False
        '
        'codEmpleado
        '
        Me.codEmpleado.DataPropertyName = "codEmpleado"
        Me.codEmpleado.HeaderText = "codEmpleado"
        Me.codEmpleado.Name = "codEmpleado"
        Me.codEmpleado.ReadOnly = True
        Me.codEmpleado.Visible = False
        '
        'tipoMov
        '
        Me.tipoMov.DataPropertyName = "tipoMov"
        Me.tipoMov.HeaderText = "tipoMov"
        Me.tipoMov.Name = "tipoMov"
        Me.tipoMov.ReadOnly = True
        Me.tipoMov.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(286, 11)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(124, 39)
        Me.Button4.TabIndex = 198
        Me.Button4.Text = "Imprimir"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'cmdStock
        '
        Me.cmdStock.BackColor = System.Drawing.Color.White
        Me.cmdStock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdStock.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStock.Image = CType(resources.GetObject("cmdStock.Image"), System.Drawing.Image)
        Me.cmdStock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdStock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdStock.Location = New System.Drawing.Point(156, 9)
        Me.cmdStock.Name = "cmdStock"
        Me.cmdStock.Size = New System.Drawing.Size(124, 40)
        Me.cmdStock.TabIndex = 197
        Me.cmdStock.Text = "Stock"
        Me.cmdStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdStock.UseVisualStyleBackColor = False
        '
        'cmdBajaConsumo
        '
        Me.cmdBajaConsumo.BackColor = System.Drawing.Color.DarkGray
        Me.cmdBajaConsumo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBajaConsumo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBajaConsumo.Image = CType(resources.GetObject("cmdBajaConsumo.Image"), System.Drawing.Image)
        Me.cmdBajaConsumo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBajaConsumo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBajaConsumo.Location = New System.Drawing.Point(642, 112)
        Me.cmdBajaConsumo.Name = "cmdBajaConsumo"
        Me.cmdBajaConsumo.Size = New System.Drawing.Size(316, 39)
        Me.cmdBajaConsumo.TabIndex = 185
        Me.cmdBajaConsumo.Text = "Baja de Consumo"
        Me.cmdBajaConsumo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBajaConsumo.UseVisualStyleBackColor = False
        '
        'cmdDevConsumo
        '
        Me.cmdDevConsumo.BackColor = System.Drawing.Color.LightGray
        Me.cmdDevConsumo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDevConsumo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevConsumo.Image = CType(resources.GetObject("cmdDevConsumo.Image"), System.Drawing.Image)
        Me.cmdDevConsumo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDevConsumo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDevConsumo.Location = New System.Drawing.Point(642, 67)
        Me.cmdDevConsumo.Name = "cmdDevConsumo"
        Me.cmdDevConsumo.Size = New System.Drawing.Size(316, 39)
        Me.cmdDevConsumo.TabIndex = 184
        Me.cmdDevConsumo.Text = "Devolución de Consumo"
        Me.cmdDevConsumo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDevConsumo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDevConsumo.UseVisualStyleBackColor = False
        '
        'cmdTraspasos
        '
        Me.cmdTraspasos.BackColor = System.Drawing.Color.Pink
        Me.cmdTraspasos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdTraspasos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTraspasos.Image = CType(resources.GetObject("cmdTraspasos.Image"), System.Drawing.Image)
        Me.cmdTraspasos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTraspasos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdTraspasos.Location = New System.Drawing.Point(304, 112)
        Me.cmdTraspasos.Name = "cmdTraspasos"
        Me.cmdTraspasos.Size = New System.Drawing.Size(332, 39)
        Me.cmdTraspasos.TabIndex = 182
        Me.cmdTraspasos.Text = "Traspasos (Pedidos y Ofertas)"
        Me.cmdTraspasos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTraspasos.UseVisualStyleBackColor = False
        '
        'cmdDevProv
        '
        Me.cmdDevProv.BackColor = System.Drawing.Color.Thistle
        Me.cmdDevProv.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDevProv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevProv.Image = CType(resources.GetObject("cmdDevProv.Image"), System.Drawing.Image)
        Me.cmdDevProv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDevProv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDevProv.Location = New System.Drawing.Point(357, 67)
        Me.cmdDevProv.Name = "cmdDevProv"
        Me.cmdDevProv.Size = New System.Drawing.Size(279, 39)
        Me.cmdDevProv.TabIndex = 179
        Me.cmdDevProv.Text = "Devolución al Proveedor"
        Me.cmdDevProv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDevProv.UseVisualStyleBackColor = False
        '
        'cmdInventarios
        '
        Me.cmdInventarios.BackColor = System.Drawing.Color.Turquoise
        Me.cmdInventarios.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdInventarios.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInventarios.Image = CType(resources.GetObject("cmdInventarios.Image"), System.Drawing.Image)
        Me.cmdInventarios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdInventarios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdInventarios.Location = New System.Drawing.Point(496, 155)
        Me.cmdInventarios.Name = "cmdInventarios"
        Me.cmdInventarios.Size = New System.Drawing.Size(464, 39)
        Me.cmdInventarios.TabIndex = 181
        Me.cmdInventarios.Text = "Inventarios"
        Me.cmdInventarios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdInventarios.UseVisualStyleBackColor = False
        '
        'cmdRegularizaciones
        '
        Me.cmdRegularizaciones.BackColor = System.Drawing.Color.PaleVioletRed
        Me.cmdRegularizaciones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRegularizaciones.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegularizaciones.Image = CType(resources.GetObject("cmdRegularizaciones.Image"), System.Drawing.Image)
        Me.cmdRegularizaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRegularizaciones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRegularizaciones.Location = New System.Drawing.Point(250, 155)
        Me.cmdRegularizaciones.Name = "cmdRegularizaciones"
        Me.cmdRegularizaciones.Size = New System.Drawing.Size(245, 39)
        Me.cmdRegularizaciones.TabIndex = 178
        Me.cmdRegularizaciones.Text = "Regularización"
        Me.cmdRegularizaciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRegularizaciones.UseVisualStyleBackColor = False
        '
        'cmdDevVentas
        '
        Me.cmdDevVentas.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmdDevVentas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDevVentas.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevVentas.Image = CType(resources.GetObject("cmdDevVentas.Image"), System.Drawing.Image)
        Me.cmdDevVentas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDevVentas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDevVentas.Location = New System.Drawing.Point(530, 11)
        Me.cmdDevVentas.Name = "cmdDevVentas"
        Me.cmdDevVentas.Size = New System.Drawing.Size(428, 39)
        Me.cmdDevVentas.TabIndex = 173
        Me.cmdDevVentas.Text = "Devolución Ventas"
        Me.cmdDevVentas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDevVentas.UseVisualStyleBackColor = False
        '
        'cmdVentas
        '
        Me.cmdVentas.BackColor = System.Drawing.Color.PeachPuff
        Me.cmdVentas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdVentas.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVentas.Image = CType(resources.GetObject("cmdVentas.Image"), System.Drawing.Image)
        Me.cmdVentas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVentas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdVentas.Location = New System.Drawing.Point(269, 114)
        Me.cmdVentas.Name = "cmdVentas"
        Me.cmdVentas.Size = New System.Drawing.Size(365, 39)
        Me.cmdVentas.TabIndex = 172
        Me.cmdVentas.Text = "Venta"
        Me.cmdVentas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdVentas.UseVisualStyleBackColor = False
        '
        'cmdEntradas
        '
        Me.cmdEntradas.BackColor = System.Drawing.Color.LavenderBlush
        Me.cmdEntradas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEntradas.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEntradas.Image = CType(resources.GetObject("cmdEntradas.Image"), System.Drawing.Image)
        Me.cmdEntradas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEntradas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEntradas.Location = New System.Drawing.Point(12, 112)
        Me.cmdEntradas.Name = "cmdEntradas"
        Me.cmdEntradas.Size = New System.Drawing.Size(260, 40)
        Me.cmdEntradas.TabIndex = 171
        Me.cmdEntradas.Text = "Entradas"
        Me.cmdEntradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEntradas.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmd_Salir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(835, 373)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(123, 53)
        Me.cmd_Salir.TabIndex = 174
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmd_Ayuda.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(956, 373)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(161, 53)
        Me.cmd_Ayuda.TabIndex = 177
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 53)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(987, 1)
        Me.fr_SeparacionH1.TabIndex = 175
        '
        'cmdImprimirValStock
        '
        Me.cmdImprimirValStock.BackColor = System.Drawing.Color.White
        Me.cmdImprimirValStock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdImprimirValStock.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprimirValStock.Image = CType(resources.GetObject("cmdImprimirValStock.Image"), System.Drawing.Image)
        Me.cmdImprimirValStock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImprimirValStock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdImprimirValStock.Location = New System.Drawing.Point(5, 6)
        Me.cmdImprimirValStock.Name = "cmdImprimirValStock"
        Me.cmdImprimirValStock.Size = New System.Drawing.Size(144, 46)
        Me.cmdImprimirValStock.TabIndex = 235
        Me.cmdImprimirValStock.Text = "Imprimir"
        Me.cmdImprimirValStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdImprimirValStock.UseVisualStyleBackColor = False
        Me.cmdImprimirValStock.Visible = False
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAyudaHtml.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAyudaHtml.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAyudaHtml.Image = CType(resources.GetObject("cmdAyudaHtml.Image"), System.Drawing.Image)
        Me.cmdAyudaHtml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAyudaHtml.Location = New System.Drawing.Point(437, 373)
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.Size = New System.Drawing.Size(144, 53)
        Me.cmdAyudaHtml.TabIndex = 234
        Me.cmdAyudaHtml.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        Me.cmdAyudaHtml.Visible = False
        '
        'cmdLimpiar
        '
        Me.cmdLimpiar.BackColor = System.Drawing.Color.White
        Me.cmdLimpiar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdLimpiar.Image = CType(resources.GetObject("cmdLimpiar.Image"), System.Drawing.Image)
        Me.cmdLimpiar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLimpiar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLimpiar.Location = New System.Drawing.Point(805, 133)
        Me.cmdLimpiar.Name = "cmdLimpiar"
        Me.cmdLimpiar.Size = New System.Drawing.Size(99, 35)
        Me.cmdLimpiar.TabIndex = 203
        Me.cmdLimpiar.Text = "Limpiar"
        Me.cmdLimpiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLimpiar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.White
        Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBuscar.Image = CType(resources.GetObject("cmdBuscar.Image"), System.Drawing.Image)
        Me.cmdBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdBuscar.Location = New System.Drawing.Point(686, 132)
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.Size = New System.Drawing.Size(115, 36)
        Me.cmdBuscar.TabIndex = 202
        Me.cmdBuscar.Text = "Buscar"
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(372, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 17)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Hasta"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(180, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 17)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Desde"
        '
        'dtpHasta
        '
        Me.dtpHasta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpHasta.Location = New System.Drawing.Point(428, 104)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(119, 26)
        Me.dtpHasta.TabIndex = 20
        '
        'dtpDesde
        '
        Me.dtpDesde.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDesde.Location = New System.Drawing.Point(228, 104)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(123, 26)
        Me.dtpDesde.TabIndex = 10
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(11, 20)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(35, 37)
        Me.ImagenTitulo.TabIndex = 35
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(52, 29)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(591, 23)
        Me.lblTitulo.TabIndex = 34
        Me.lblTitulo.Text = "????"
        '
        'frmMovimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1042, 709)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1050, 736)
        Me.Name = "frmMovimientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos de productos"
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.frHijo.ResumeLayout(False)
        Me.frValInventarios.ResumeLayout(False)
        Me.frValInventarios.PerformLayout()
        CType(Me.gridInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frStockActual.ResumeLayout(False)
        Me.frStockActual.PerformLayout()
        CType(Me.gridStockActual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
