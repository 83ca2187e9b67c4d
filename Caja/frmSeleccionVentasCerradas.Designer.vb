<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionVentasCerradas
        Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeleccionVentasCerradas))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.lblInfoBorrado = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtNumFactura = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cmdAceptar = New System.Windows.Forms.Button()
    Me.grid_ventas = New System.Windows.Forms.DataGridView()
    Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.codCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.nomCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.empleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.fpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cmd_Salir = New System.Windows.Forms.Button()
    Me.lblTitulo = New System.Windows.Forms.Label()
    Me.Panel1.SuspendLayout()
    CType(Me.grid_ventas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.lblInfoBorrado)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.txtNumFactura)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.cmdAceptar)
    Me.Panel1.Controls.Add(Me.grid_ventas)
    Me.Panel1.Controls.Add(Me.cmd_Salir)
    Me.Panel1.Controls.Add(Me.lblTitulo)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(354, 316)
    Me.Panel1.TabIndex = 0
    '
    'lblInfoBorrado
    '
    Me.lblInfoBorrado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInfoBorrado.Location = New System.Drawing.Point(11, 39)
    Me.lblInfoBorrado.Name = "lblInfoBorrado"
    Me.lblInfoBorrado.Size = New System.Drawing.Size(327, 44)
    Me.lblInfoBorrado.TabIndex = 9
    Me.lblInfoBorrado.Text = "Los pedidos se han borrado. Se muestran por si necesita recuperar algún concepto." & _
    "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "En caso de no recuperarlo, los produc" & _
    "tos ya no estarán disponibles."
    Me.lblInfoBorrado.Visible = False
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(11, 39)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(327, 23)
    Me.Label2.TabIndex = 8
    Me.Label2.Text = "Seleccione un Número de Nota de Entrega entre la lista o introduzca un número"
    '
    'txtNumFactura
    '
    Me.txtNumFactura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtNumFactura.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNumFactura.Location = New System.Drawing.Point(99, 65)
    Me.txtNumFactura.Name = "txtNumFactura"
    Me.txtNumFactura.Size = New System.Drawing.Size(101, 22)
    Me.txtNumFactura.TabIndex = 7
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(11, 65)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(74, 19)
    Me.Label1.TabIndex = 6
    Me.Label1.Text = "Nº Factura"
    '
    'cmdAceptar
    '
    Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.cmdAceptar.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
    Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdAceptar.Location = New System.Drawing.Point(213, 61)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(125, 31)
    Me.cmdAceptar.TabIndex = 5
    Me.cmdAceptar.Text = "Continuar"
    Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdAceptar.UseVisualStyleBackColor = False
    '
    'grid_ventas
    '
    Me.grid_ventas.AllowUserToAddRows = False
    Me.grid_ventas.AllowUserToDeleteRows = False
    Me.grid_ventas.AllowUserToOrderColumns = True
    Me.grid_ventas.BackgroundColor = System.Drawing.Color.White
    Me.grid_ventas.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grid_ventas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grid_ventas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Numero, Me.codCliente, Me.nomCliente, Me.fecha, Me.importe, Me.empleado, Me.fpago})
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grid_ventas.DefaultCellStyle = DataGridViewCellStyle1
    Me.grid_ventas.GridColor = System.Drawing.Color.WhiteSmoke
    Me.grid_ventas.Location = New System.Drawing.Point(11, 101)
    Me.grid_ventas.Name = "grid_ventas"
    Me.grid_ventas.ReadOnly = True
    Me.grid_ventas.RowHeadersVisible = False
    Me.grid_ventas.Size = New System.Drawing.Size(327, 209)
    Me.grid_ventas.TabIndex = 0
    '
    'Numero
    '
    Me.Numero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.Numero.DataPropertyName = "Numero"
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.Numero.DefaultCellStyle = DataGridViewCellStyle2
    Me.Numero.HeaderText = "Nº"
    Me.Numero.Name = "Numero"
    Me.Numero.ReadOnly = True
    '
    'codCliente
    '
    Me.codCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.codCliente.DataPropertyName = "codcliente"
    Me.codCliente.HeaderText = "codCliente"
    Me.codCliente.Name = "codCliente"
    Me.codCliente.ReadOnly = True
    Me.codCliente.Visible = False
    '
    'nomCliente
    '
    Me.nomCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.nomCliente.DataPropertyName = "nomCliente"
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.NullValue = ""
    Me.nomCliente.DefaultCellStyle = DataGridViewCellStyle3
    Me.nomCliente.FillWeight = 220.0!
    Me.nomCliente.HeaderText = "Cliente"
    Me.nomCliente.Name = "nomCliente"
    Me.nomCliente.ReadOnly = True
    '
    'fecha
    '
    Me.fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.fecha.DataPropertyName = "fecha"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle4.Format = "d"
    DataGridViewCellStyle4.NullValue = Nothing
    Me.fecha.DefaultCellStyle = DataGridViewCellStyle4
    Me.fecha.FillWeight = 130.0!
    Me.fecha.HeaderText = "Fecha"
    Me.fecha.Name = "fecha"
    Me.fecha.ReadOnly = True
    '
    'importe
    '
    Me.importe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.importe.DataPropertyName = "importe"
    DataGridViewCellStyle5.Format = "C2"
    DataGridViewCellStyle5.NullValue = Nothing
    Me.importe.DefaultCellStyle = DataGridViewCellStyle5
    Me.importe.HeaderText = "Importe"
    Me.importe.Name = "importe"
    Me.importe.ReadOnly = True
    '
    'empleado
    '
    Me.empleado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.empleado.DataPropertyName = "empleado"
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.empleado.DefaultCellStyle = DataGridViewCellStyle6
    Me.empleado.FillWeight = 180.0!
    Me.empleado.HeaderText = "Empleado"
    Me.empleado.Name = "empleado"
    Me.empleado.ReadOnly = True
    '
    'fpago
    '
    Me.fpago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
    Me.fpago.DataPropertyName = "fpago"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.fpago.DefaultCellStyle = DataGridViewCellStyle7
    Me.fpago.FillWeight = 130.0!
    Me.fpago.HeaderText = "Pago"
    Me.fpago.Name = "fpago"
    Me.fpago.ReadOnly = True
    '
    'cmd_Salir
    '
    Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
    Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmd_Salir.Location = New System.Drawing.Point(297, 5)
    Me.cmd_Salir.Name = "cmd_Salir"
    Me.cmd_Salir.Size = New System.Drawing.Size(41, 31)
    Me.cmd_Salir.TabIndex = 1
    Me.cmd_Salir.Text = "X"
    Me.cmd_Salir.UseVisualStyleBackColor = False
    '
    'lblTitulo
    '
    Me.lblTitulo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
    Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
    Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblTitulo.Location = New System.Drawing.Point(11, 8)
    Me.lblTitulo.Name = "lblTitulo"
    Me.lblTitulo.Size = New System.Drawing.Size(311, 25)
    Me.lblTitulo.TabIndex = 0
    Me.lblTitulo.Text = "Elija Pedido"
    Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'frmSeleccionVentasCerradas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(354, 316)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmSeleccionVentasCerradas"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.grid_ventas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents cmd_Salir As System.Windows.Forms.Button
  Friend WithEvents lblTitulo As System.Windows.Forms.Label
  Friend WithEvents grid_ventas As System.Windows.Forms.DataGridView
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtNumFactura As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents cmdAceptar As System.Windows.Forms.Button
  Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents codCliente As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents nomCliente As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents importe As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents empleado As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents fpago As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents lblInfoBorrado As System.Windows.Forms.Label

End Class
