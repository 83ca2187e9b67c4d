<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelPlantilla
    Inherits System.Windows.Forms.Form

    'Require by Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblEnviados As System.Windows.Forms.Label
    Friend WithEvents lblDisponibles As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SeparacionPanelInferior As System.Windows.Forms.Panel
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents grid_Plantillas As System.Windows.Forms.DataGridView
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modificar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelPlantilla))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblEnviados = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.grid_Plantillas = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modificar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.SeparacionPanelInferior.SuspendLayout()
        CType(Me.grid_Plantillas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFondo.SuspendLayout()
        Me.SeparacionPanelSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(892, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 17)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "ID:"
        Me.Label7.Visible = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(457, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Enviados"
        Me.Label9.Visible = False
        '
        'lblEnviados
        '
        Me.lblEnviados.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(534, 26)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(102, 17)
        Me.lblEnviados.TabIndex = 39
        Me.lblEnviados.Text = "NO DISPONIBLES"
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEnviados.Visible = False
        '
        'lblDisponibles
        '
        Me.lblDisponibles.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.Location = New System.Drawing.Point(271, 26)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(96, 17)
        Me.lblDisponibles.TabIndex = 38
        Me.lblDisponibles.Text = "NO DISPONIBLES"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDisponibles.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(86, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 17)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Disponibles:"
        Me.Label5.Visible = False
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(922, 26)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(96, 14)
        Me.lblID.TabIndex = 61
        Me.lblID.Text = "NO DISPONIBLES"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(1724, 16)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(33, 17)
        Me.lb_tituloprograma.TabIndex = 53
        Me.lb_tituloprograma.Text = "Idr:"
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 940)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1755, 140)
        Me.SeparacionPanelInferior.TabIndex = 0
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(1514, 25)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(150, 50)
        Me.bt_salir.TabIndex = 0
        Me.bt_salir.Text = "&Salir"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'grid_Plantillas
        '
        Me.grid_Plantillas.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.grid_Plantillas.AllowUserToAddRows = False
        Me.grid_Plantillas.AllowUserToDeleteRows = False
        Me.grid_Plantillas.AllowUserToResizeColumns = False
        Me.grid_Plantillas.AllowUserToResizeRows = False
        Me.grid_Plantillas.BackgroundColor = System.Drawing.Color.White
        Me.grid_Plantillas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_Plantillas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Plantillas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Plantillas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Plantillas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Fecha, Me.Modificar})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Plantillas.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Plantillas.EnableHeadersVisualStyles = False
        Me.grid_Plantillas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grid_Plantillas.Location = New System.Drawing.Point(26, 233)
        Me.grid_Plantillas.MultiSelect = False
        Me.grid_Plantillas.Name = "grid_Plantillas"
        Me.grid_Plantillas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Plantillas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Plantillas.RowHeadersVisible = False
        Me.grid_Plantillas.RowTemplate.Height = 25
        Me.grid_Plantillas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Plantillas.Size = New System.Drawing.Size(1693, 632)
        Me.grid_Plantillas.TabIndex = 0
        Me.grid_Plantillas.Tag = ""
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nombre.DataPropertyName = "nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha de Creación"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'Modificar
        '
        Me.Modificar.HeaderText = "Modificar"
        Me.Modificar.Image = CType(resources.GetObject("Modificar.Image"), System.Drawing.Image)
        Me.Modificar.Name = "Modificar"
        Me.Modificar.ReadOnly = True
        Me.Modificar.Visible = False
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.btnNuevo)
        Me.PanelFondo.Controls.Add(Me.grid_Plantillas)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1755, 1080)
        Me.PanelFondo.TabIndex = 41
        '
        'btnNuevo
        '
        Me.btnNuevo.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnNuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuevo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.ForeColor = System.Drawing.Color.Black
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuevo.Location = New System.Drawing.Point(26, 160)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(200, 50)
        Me.btnNuevo.TabIndex = 44
        Me.btnNuevo.Text = "Nuevo grupo"
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuevo.UseVisualStyleBackColor = True
        Me.btnNuevo.Visible = False
        '
        'SeparacionPanelSuperior
        '
        Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelSuperior.Controls.Add(Me.fr_SeparacionH1)
        Me.SeparacionPanelSuperior.Controls.Add(Me.Label9)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lblEnviados)
        Me.SeparacionPanelSuperior.Controls.Add(Me.Label7)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lblDisponibles)
        Me.SeparacionPanelSuperior.Controls.Add(Me.Label5)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lblID)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1755, 75)
        Me.SeparacionPanelSuperior.TabIndex = 34
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(896, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 21)
        Me.PictureBox2.TabIndex = 60
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(1710, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Modificar"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Visible = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 71)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1755, 3)
        Me.fr_SeparacionH1.TabIndex = 68
        '
        'FrmSelPlantilla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1755, 1080)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "FrmSelPlantilla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista de plantillas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SeparacionPanelInferior.ResumeLayout(False)
        CType(Me.grid_Plantillas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFondo.ResumeLayout(False)
        Me.SeparacionPanelSuperior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
