Partial Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbonoVenta))
        Me.frDescuento = New System.Windows.Forms.Panel
        Me.grid_Detalles_abono = New System.Windows.Forms.DataGridView
        Me.codigo_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombre_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precio_unit_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.descuento_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomempleado_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.unidades_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precio_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.num_factura_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recargo_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.impuesto_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.servido_item_abono = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tipoimpuesto_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codempleado_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipo_venta_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codfamilia_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.impuesto_2_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipoimpuesto_2_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.indice_item_abono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grid_Detalles = New System.Windows.Forms.DataGridView
        Me.codigo_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombre_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precio_unit_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.descuento_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nomempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.unidades_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Num_Factura = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.recargo_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.borrar_item = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ProductoDeMenu = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Menu_item = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CodMenu_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.impuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.servido = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tipoimpuesto_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codempleado_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipo_venta_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codfamilia_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tienda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.impuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipoimpuesto_2_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.presupuesto_item = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.indice_item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumFacturaPack_Consumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProducto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        Me.fr_SeparacionV = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.frDescuento.SuspendLayout()
        CType(Me.grid_Detalles_abono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frDescuento
        '
        Me.frDescuento.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.frDescuento.Controls.Add(Me.grid_Detalles_abono)
        Me.frDescuento.Controls.Add(Me.grid_Detalles)
        Me.frDescuento.Controls.Add(Me.Label2)
        Me.frDescuento.Controls.Add(Me.Label1)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionH2)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionH1)
        Me.frDescuento.Controls.Add(Me.fr_SeparacionV)
        Me.frDescuento.Controls.Add(Me.cmdCancelar)
        Me.frDescuento.Controls.Add(Me.cmdAceptar)
        Me.frDescuento.Controls.Add(Me.lblTitulo)
        Me.frDescuento.Controls.Add(Me.Label3)
        Me.frDescuento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frDescuento.Location = New System.Drawing.Point(5, 6)
        Me.frDescuento.Name = "frDescuento"
        Me.frDescuento.Size = New System.Drawing.Size(735, 184)
        Me.frDescuento.TabIndex = 34
        '
        'grid_Detalles_abono
        '
        Me.grid_Detalles_abono.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.grid_Detalles_abono.AllowUserToAddRows = False
        Me.grid_Detalles_abono.AllowUserToDeleteRows = False
        Me.grid_Detalles_abono.AllowUserToResizeColumns = False
        Me.grid_Detalles_abono.AllowUserToResizeRows = False
        Me.grid_Detalles_abono.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles_abono.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles_abono.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Detalles_abono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles_abono.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo_item_abono, Me.nombre_item_abono, Me.precio_unit_item_abono, Me.descuento_item_abono, Me.nomempleado_item_abono, Me.unidades_item_abono, Me.precio_abono, Me.num_factura_abono, Me.recargo_item_abono, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn10, Me.impuesto_item_abono, Me.servido_item_abono, Me.tipoimpuesto_item_abono, Me.codempleado_item_abono, Me.tipo_venta_item_abono, Me.codfamilia_item_abono, Me.DataGridViewTextBoxColumn16, Me.impuesto_2_item_abono, Me.tipoimpuesto_2_item_abono, Me.DataGridViewCheckBoxColumn5, Me.indice_item_abono, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles_abono.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Detalles_abono.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles_abono.Location = New System.Drawing.Point(155, 114)
        Me.grid_Detalles_abono.MultiSelect = False
        Me.grid_Detalles_abono.Name = "grid_Detalles_abono"
        Me.grid_Detalles_abono.ReadOnly = True
        Me.grid_Detalles_abono.RowHeadersVisible = False
        Me.grid_Detalles_abono.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles_abono.Size = New System.Drawing.Size(126, 15)
        Me.grid_Detalles_abono.TabIndex = 40
        '
        'codigo_item_abono
        '
        Me.codigo_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo_item_abono.DataPropertyName = "codigo_item"
        Me.codigo_item_abono.HeaderText = "codigo_item"
        Me.codigo_item_abono.Name = "codigo_item_abono"
        Me.codigo_item_abono.ReadOnly = True
        Me.codigo_item_abono.Visible = False
        '
        'nombre_item_abono
        '
        Me.nombre_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombre_item_abono.DataPropertyName = "nombre_item"
        Me.nombre_item_abono.FillWeight = 200.0!
        Me.nombre_item_abono.HeaderText = "Detalle"
        Me.nombre_item_abono.Name = "nombre_item_abono"
        Me.nombre_item_abono.ReadOnly = True
        '
        'precio_unit_item_abono
        '
        Me.precio_unit_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item_abono.DataPropertyName = "precio_unit_item"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.precio_unit_item_abono.DefaultCellStyle = DataGridViewCellStyle3
        Me.precio_unit_item_abono.FillWeight = 110.0!
        Me.precio_unit_item_abono.HeaderText = "Precio"
        Me.precio_unit_item_abono.Name = "precio_unit_item_abono"
        Me.precio_unit_item_abono.ReadOnly = True
        '
        'descuento_item_abono
        '
        Me.descuento_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item_abono.DataPropertyName = "descuento_item"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.descuento_item_abono.DefaultCellStyle = DataGridViewCellStyle5
        Me.descuento_item_abono.FillWeight = 105.0!
        Me.descuento_item_abono.HeaderText = "Descuento"
        Me.descuento_item_abono.Name = "descuento_item_abono"
        Me.descuento_item_abono.ReadOnly = True
        '
        'nomempleado_item_abono
        '
        Me.nomempleado_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item_abono.DataPropertyName = "nomempleado_item"
        Me.nomempleado_item_abono.HeaderText = "Empleado"
        Me.nomempleado_item_abono.Name = "nomempleado_item_abono"
        Me.nomempleado_item_abono.ReadOnly = True
        Me.nomempleado_item_abono.Visible = False
        '
        'unidades_item_abono
        '
        Me.unidades_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item_abono.DataPropertyName = "unidades_item"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item_abono.DefaultCellStyle = DataGridViewCellStyle4
        Me.unidades_item_abono.FillWeight = 75.0!
        Me.unidades_item_abono.HeaderText = "Unds."
        Me.unidades_item_abono.Name = "unidades_item_abono"
        Me.unidades_item_abono.ReadOnly = True
        '
        'precio_abono
        '
        Me.precio_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_abono.DataPropertyName = "Precio"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.precio_abono.DefaultCellStyle = DataGridViewCellStyle9
        Me.precio_abono.FillWeight = 85.0!
        Me.precio_abono.HeaderText = "Precio"
        Me.precio_abono.Name = "precio_abono"
        Me.precio_abono.ReadOnly = True
        '
        'num_factura_abono
        '
        Me.num_factura_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.num_factura_abono.DataPropertyName = "num_factura"
        Me.num_factura_abono.HeaderText = "Num_Factura"
        Me.num_factura_abono.Name = "num_factura_abono"
        Me.num_factura_abono.ReadOnly = True
        Me.num_factura_abono.Visible = False
        '
        'recargo_item_abono
        '
        Me.recargo_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item_abono.DataPropertyName = "recargo_item"
        Me.recargo_item_abono.HeaderText = "Recargo"
        Me.recargo_item_abono.Name = "recargo_item_abono"
        Me.recargo_item_abono.ReadOnly = True
        Me.recargo_item_abono.Visible = False
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "borrar_item"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Borrado"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Visible = False
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "ProductoDeMenu"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Producto de menu"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Visible = False
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn3.DataPropertyName = "Menu_item"
        Me.DataGridViewCheckBoxColumn3.HeaderText = "MENU"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "CodMenu_item"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Menu de"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'impuesto_item_abono
        '
        Me.impuesto_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item_abono.DataPropertyName = "impuesto_item"
        Me.impuesto_item_abono.HeaderText = "Impuesto"
        Me.impuesto_item_abono.Name = "impuesto_item_abono"
        Me.impuesto_item_abono.ReadOnly = True
        Me.impuesto_item_abono.Visible = False
        '
        'servido_item_abono
        '
        Me.servido_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido_item_abono.DataPropertyName = "servido"
        Me.servido_item_abono.HeaderText = "Servido"
        Me.servido_item_abono.Name = "servido_item_abono"
        Me.servido_item_abono.ReadOnly = True
        Me.servido_item_abono.Visible = False
        '
        'tipoimpuesto_item_abono
        '
        Me.tipoimpuesto_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item_abono.DataPropertyName = "tipoimpuesto_item"
        Me.tipoimpuesto_item_abono.HeaderText = "Impuesto 1"
        Me.tipoimpuesto_item_abono.Name = "tipoimpuesto_item_abono"
        Me.tipoimpuesto_item_abono.ReadOnly = True
        Me.tipoimpuesto_item_abono.Visible = False
        '
        'codempleado_item_abono
        '
        Me.codempleado_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item_abono.DataPropertyName = "codempleado_item"
        Me.codempleado_item_abono.HeaderText = "Cod.Empleado"
        Me.codempleado_item_abono.Name = "codempleado_item_abono"
        Me.codempleado_item_abono.ReadOnly = True
        Me.codempleado_item_abono.Visible = False
        '
        'tipo_venta_item_abono
        '
        Me.tipo_venta_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item_abono.DataPropertyName = "tipo_venta_item"
        Me.tipo_venta_item_abono.HeaderText = "Mesa de"
        Me.tipo_venta_item_abono.Name = "tipo_venta_item_abono"
        Me.tipo_venta_item_abono.ReadOnly = True
        Me.tipo_venta_item_abono.Visible = False
        '
        'codfamilia_item_abono
        '
        Me.codfamilia_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item_abono.DataPropertyName = "codfamilia_item"
        Me.codfamilia_item_abono.HeaderText = "Cod.Familia"
        Me.codfamilia_item_abono.Name = "codfamilia_item_abono"
        Me.codfamilia_item_abono.ReadOnly = True
        Me.codfamilia_item_abono.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "tienda"
        Me.DataGridViewTextBoxColumn16.HeaderText = "tienda"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'impuesto_2_item_abono
        '
        Me.impuesto_2_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item_abono.DataPropertyName = "impuesto_2_item"
        Me.impuesto_2_item_abono.HeaderText = "Impuesto 2"
        Me.impuesto_2_item_abono.Name = "impuesto_2_item_abono"
        Me.impuesto_2_item_abono.ReadOnly = True
        Me.impuesto_2_item_abono.Visible = False
        '
        'tipoimpuesto_2_item_abono
        '
        Me.tipoimpuesto_2_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item_abono.DataPropertyName = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item_abono.HeaderText = "Tipo. Impuesto 2"
        Me.tipoimpuesto_2_item_abono.Name = "tipoimpuesto_2_item_abono"
        Me.tipoimpuesto_2_item_abono.ReadOnly = True
        Me.tipoimpuesto_2_item_abono.Visible = False
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn5.DataPropertyName = "presupuesto_item"
        Me.DataGridViewCheckBoxColumn5.HeaderText = "Presupuesto"
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.ReadOnly = True
        Me.DataGridViewCheckBoxColumn5.Visible = False
        '
        'indice_item_abono
        '
        Me.indice_item_abono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item_abono.DataPropertyName = "indice_item"
        Me.indice_item_abono.HeaderText = "Indice"
        Me.indice_item_abono.Name = "indice_item_abono"
        Me.indice_item_abono.ReadOnly = True
        Me.indice_item_abono.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "NumFacturaPack_Consumo"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Factura autocomanda"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn21.FillWeight = 75.0!
        Me.DataGridViewTextBoxColumn21.HeaderText = "Familia"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'grid_Detalles
        '
        Me.grid_Detalles.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.grid_Detalles.AllowUserToAddRows = False
        Me.grid_Detalles.AllowUserToDeleteRows = False
        Me.grid_Detalles.AllowUserToResizeColumns = False
        Me.grid_Detalles.AllowUserToResizeRows = False
        Me.grid_Detalles.BackgroundColor = System.Drawing.Color.White
        Me.grid_Detalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Detalles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_Detalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Detalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo_item, Me.nombre_item, Me.precio_unit_item, Me.descuento_item, Me.nomempleado_item, Me.unidades_item, Me.Precio, Me.Num_Factura, Me.recargo_item, Me.borrar_item, Me.ProductoDeMenu, Me.Menu_item, Me.CodMenu_item, Me.impuesto_item, Me.servido, Me.tipoimpuesto_item, Me.codempleado_item, Me.tipo_venta_item, Me.codfamilia_item, Me.tienda, Me.impuesto_2_item, Me.tipoimpuesto_2_item, Me.presupuesto_item, Me.indice_item, Me.NumFacturaPack_Consumo, Me.CodProducto})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Detalles.DefaultCellStyle = DataGridViewCellStyle8
        Me.grid_Detalles.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Detalles.Location = New System.Drawing.Point(14, 114)
        Me.grid_Detalles.MultiSelect = False
        Me.grid_Detalles.Name = "grid_Detalles"
        Me.grid_Detalles.ReadOnly = True
        Me.grid_Detalles.RowHeadersVisible = False
        Me.grid_Detalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Detalles.Size = New System.Drawing.Size(139, 15)
        Me.grid_Detalles.TabIndex = 38
        '
        'codigo_item
        '
        Me.codigo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codigo_item.DataPropertyName = "codigo_item"
        Me.codigo_item.HeaderText = "codigo_item"
        Me.codigo_item.Name = "codigo_item"
        Me.codigo_item.ReadOnly = True
        Me.codigo_item.Visible = False
        '
        'nombre_item
        '
        Me.nombre_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nombre_item.DataPropertyName = "nombre_item"
        Me.nombre_item.FillWeight = 200.0!
        Me.nombre_item.HeaderText = "Detalle"
        Me.nombre_item.Name = "nombre_item"
        Me.nombre_item.ReadOnly = True
        '
        'precio_unit_item
        '
        Me.precio_unit_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.precio_unit_item.DataPropertyName = "precio_unit_item"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.precio_unit_item.DefaultCellStyle = DataGridViewCellStyle10
        Me.precio_unit_item.FillWeight = 110.0!
        Me.precio_unit_item.HeaderText = "Precio"
        Me.precio_unit_item.Name = "precio_unit_item"
        Me.precio_unit_item.ReadOnly = True
        '
        'descuento_item
        '
        Me.descuento_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.descuento_item.DataPropertyName = "descuento_item"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.descuento_item.DefaultCellStyle = DataGridViewCellStyle11
        Me.descuento_item.FillWeight = 105.0!
        Me.descuento_item.HeaderText = "Descuento"
        Me.descuento_item.Name = "descuento_item"
        Me.descuento_item.ReadOnly = True
        '
        'nomempleado_item
        '
        Me.nomempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.nomempleado_item.DataPropertyName = "nomempleado_item"
        Me.nomempleado_item.HeaderText = "Empleado"
        Me.nomempleado_item.Name = "nomempleado_item"
        Me.nomempleado_item.ReadOnly = True
        Me.nomempleado_item.Visible = False
        '
        'unidades_item
        '
        Me.unidades_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.unidades_item.DataPropertyName = "unidades_item"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidades_item.DefaultCellStyle = DataGridViewCellStyle12
        Me.unidades_item.FillWeight = 75.0!
        Me.unidades_item.HeaderText = "Unds."
        Me.unidades_item.Name = "unidades_item"
        Me.unidades_item.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle13
        Me.Precio.FillWeight = 85.0!
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Num_Factura
        '
        Me.Num_Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Num_Factura.DataPropertyName = "num_factura"
        Me.Num_Factura.HeaderText = "Num_Factura"
        Me.Num_Factura.Name = "Num_Factura"
        Me.Num_Factura.ReadOnly = True
        Me.Num_Factura.Visible = False
        '
        'recargo_item
        '
        Me.recargo_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recargo_item.DataPropertyName = "recargo_item"
        Me.recargo_item.HeaderText = "Recargo"
        Me.recargo_item.Name = "recargo_item"
        Me.recargo_item.ReadOnly = True
        Me.recargo_item.Visible = False
        '
        'borrar_item
        '
        Me.borrar_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.borrar_item.DataPropertyName = "borrar_item"
        Me.borrar_item.HeaderText = "Borrado"
        Me.borrar_item.Name = "borrar_item"
        Me.borrar_item.ReadOnly = True
        Me.borrar_item.Visible = False
        '
        'ProductoDeMenu
        '
        Me.ProductoDeMenu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ProductoDeMenu.DataPropertyName = "ProductoDeMenu"
        Me.ProductoDeMenu.HeaderText = "Producto de menu"
        Me.ProductoDeMenu.Name = "ProductoDeMenu"
        Me.ProductoDeMenu.ReadOnly = True
        Me.ProductoDeMenu.Visible = False
        '
        'Menu_item
        '
        Me.Menu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Menu_item.DataPropertyName = "Menu_item"
        Me.Menu_item.HeaderText = "MENU"
        Me.Menu_item.Name = "Menu_item"
        Me.Menu_item.ReadOnly = True
        Me.Menu_item.Visible = False
        '
        'CodMenu_item
        '
        Me.CodMenu_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodMenu_item.DataPropertyName = "CodMenu_item"
        Me.CodMenu_item.HeaderText = "Menu de"
        Me.CodMenu_item.Name = "CodMenu_item"
        Me.CodMenu_item.ReadOnly = True
        Me.CodMenu_item.Visible = False
        '
        'impuesto_item
        '
        Me.impuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_item.DataPropertyName = "impuesto_item"
        Me.impuesto_item.HeaderText = "Impuesto"
        Me.impuesto_item.Name = "impuesto_item"
        Me.impuesto_item.ReadOnly = True
        Me.impuesto_item.Visible = False
        '
        'servido
        '
        Me.servido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.servido.DataPropertyName = "servido"
        Me.servido.HeaderText = "Servido"
        Me.servido.Name = "servido"
        Me.servido.ReadOnly = True
        Me.servido.Visible = False
        '
        'tipoimpuesto_item
        '
        Me.tipoimpuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_item.DataPropertyName = "tipoimpuesto_item"
        Me.tipoimpuesto_item.HeaderText = "Impuesto 1"
        Me.tipoimpuesto_item.Name = "tipoimpuesto_item"
        Me.tipoimpuesto_item.ReadOnly = True
        Me.tipoimpuesto_item.Visible = False
        '
        'codempleado_item
        '
        Me.codempleado_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codempleado_item.DataPropertyName = "codempleado_item"
        Me.codempleado_item.HeaderText = "Cod.Empleado"
        Me.codempleado_item.Name = "codempleado_item"
        Me.codempleado_item.ReadOnly = True
        Me.codempleado_item.Visible = False
        '
        'tipo_venta_item
        '
        Me.tipo_venta_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipo_venta_item.DataPropertyName = "tipo_venta_item"
        Me.tipo_venta_item.HeaderText = "Mesa de"
        Me.tipo_venta_item.Name = "tipo_venta_item"
        Me.tipo_venta_item.ReadOnly = True
        Me.tipo_venta_item.Visible = False
        '
        'codfamilia_item
        '
        Me.codfamilia_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.codfamilia_item.DataPropertyName = "codfamilia_item"
        Me.codfamilia_item.HeaderText = "Cod.Familia"
        Me.codfamilia_item.Name = "codfamilia_item"
        Me.codfamilia_item.ReadOnly = True
        Me.codfamilia_item.Visible = False
        '
        'tienda
        '
        Me.tienda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tienda.DataPropertyName = "tienda"
        Me.tienda.HeaderText = "tienda"
        Me.tienda.Name = "tienda"
        Me.tienda.ReadOnly = True
        Me.tienda.Visible = False
        '
        'impuesto_2_item
        '
        Me.impuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.impuesto_2_item.DataPropertyName = "impuesto_2_item"
        Me.impuesto_2_item.HeaderText = "Impuesto 2"
        Me.impuesto_2_item.Name = "impuesto_2_item"
        Me.impuesto_2_item.ReadOnly = True
        Me.impuesto_2_item.Visible = False
        '
        'tipoimpuesto_2_item
        '
        Me.tipoimpuesto_2_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.tipoimpuesto_2_item.DataPropertyName = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item.HeaderText = "Tipo. Impuesto 2"
        Me.tipoimpuesto_2_item.Name = "tipoimpuesto_2_item"
        Me.tipoimpuesto_2_item.ReadOnly = True
        Me.tipoimpuesto_2_item.Visible = False
        '
        'presupuesto_item
        '
        Me.presupuesto_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.presupuesto_item.DataPropertyName = "presupuesto_item"
        Me.presupuesto_item.HeaderText = "Presupuesto"
        Me.presupuesto_item.Name = "presupuesto_item"
        Me.presupuesto_item.ReadOnly = True
        Me.presupuesto_item.Visible = False
        '
        'indice_item
        '
        Me.indice_item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.indice_item.DataPropertyName = "indice_item"
        Me.indice_item.HeaderText = "Indice"
        Me.indice_item.Name = "indice_item"
        Me.indice_item.ReadOnly = True
        Me.indice_item.Visible = False
        '
        'NumFacturaPack_Consumo
        '
        Me.NumFacturaPack_Consumo.DataPropertyName = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.HeaderText = "Factura autocomanda"
        Me.NumFacturaPack_Consumo.Name = "NumFacturaPack_Consumo"
        Me.NumFacturaPack_Consumo.ReadOnly = True
        Me.NumFacturaPack_Consumo.Visible = False
        '
        'CodProducto
        '
        Me.CodProducto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodProducto.DefaultCellStyle = DataGridViewCellStyle14
        Me.CodProducto.FillWeight = 75.0!
        Me.CodProducto.HeaderText = "Familia"
        Me.CodProducto.Name = "CodProducto"
        Me.CodProducto.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(152, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(11, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = ""
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(0, 138)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(735, 1)
        Me.fr_SeparacionH2.TabIndex = 36
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 40)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(735, 1)
        Me.fr_SeparacionH1.TabIndex = 35
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(154, 90)
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionV.Size = New System.Drawing.Size(1, 45)
        Me.fr_SeparacionV.TabIndex = 34
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelar.Location = New System.Drawing.Point(603, 145)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(124, 32)
        Me.cmdCancelar.TabIndex = 33
        Me.cmdCancelar.Text = ""
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(473, 145)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(124, 32)
        Me.cmdAceptar.TabIndex = 32
        Me.cmdAceptar.Text = ""
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(8, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(719, 28)
        Me.lblTitulo.TabIndex = 31
        Me.lblTitulo.Text = ""
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = ""
        '
        'frmAbonoVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 184)
        Me.Controls.Add(Me.frDescuento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAbonoVenta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAbonoVenta"
        Me.frDescuento.ResumeLayout(False)
        Me.frDescuento.PerformLayout()
        CType(Me.grid_Detalles_abono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_Detalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frDescuento As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Public WithEvents cmdCancelar As System.Windows.Forms.Button
    Public WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grid_Detalles_abono As System.Windows.Forms.DataGridView
    Friend WithEvents codigo_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_factura_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido_item_abono As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents borrar_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tienda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents presupuesto_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFacturaPack_Consumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
