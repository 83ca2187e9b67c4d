<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFechas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmFechas))
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHasta = New System.Windows.Forms.Label()
        Me.mcHasta = New System.Windows.Forms.MonthCalendar()
        Me.lblDesde = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mcDesde = New System.Windows.Forms.MonthCalendar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.SeparacionPanelSuperior.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeparacionPanelInferior.SuspendLayout()
        Me.PanelFondo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SeparacionPanelSuperior
        '
        Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelSuperior.Controls.Add(Me.fr_SeparacionH1)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(120, 49)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1080, 65)
        Me.SeparacionPanelSuperior.TabIndex = 63
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Lucida Sans Unicode", 17.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(15, 8)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(856, 42)
        Me.lb_tituloprograma.TabIndex = 34
        Me.lb_tituloprograma.Text = "MUTAS CODIGO SAP POR CODIGO DIM"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(877, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(196, 54)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 1000
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(120, 488)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1080, 55)
        Me.SeparacionPanelInferior.TabIndex = 67
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Lucida Sans Unicode", 17.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir.Location = New System.Drawing.Point(775, 4)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(132, 48)
        Me.bt_salir.TabIndex = 17
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptar.Location = New System.Drawing.Point(791, 433)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(177, 41)
        Me.cmdAceptar.TabIndex = 68
        Me.cmdAceptar.Text = "ACEPTAR"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.cmdAceptar)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Location = New System.Drawing.Point(120, 163)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1080, 543)
        Me.PanelFondo.TabIndex = 69
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblHasta)
        Me.Panel1.Controls.Add(Me.mcHasta)
        Me.Panel1.Controls.Add(Me.lblDesde)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.mcDesde)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(122, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(837, 283)
        Me.Panel1.TabIndex = 70
        '
        'lblHasta
        '
        Me.lblHasta.AutoSize = True
        Me.lblHasta.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblHasta.Location = New System.Drawing.Point(520, 251)
        Me.lblHasta.Name = "lblHasta"
        Me.lblHasta.Size = New System.Drawing.Size(155, 25)
        Me.lblHasta.TabIndex = 27
        Me.lblHasta.Text = "25/01/1979"
        Me.lblHasta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mcHasta
        '
        Me.mcHasta.Font = New System.Drawing.Font("Lucida Sans Unicode", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.mcHasta.Location = New System.Drawing.Point(439, 41)
        Me.mcHasta.Name = "mcHasta"
        Me.mcHasta.TabIndex = 26
        '
        'lblDesde
        '
        Me.lblDesde.AutoSize = True
        Me.lblDesde.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblDesde.Location = New System.Drawing.Point(146, 251)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(155, 25)
        Me.lblDesde.TabIndex = 25
        Me.lblDesde.Text = "25/01/1979"
        Me.lblDesde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(591, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 38)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "FECHA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(524, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 33)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "HASTA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mcDesde
        '
        Me.mcDesde.Font = New System.Drawing.Font("Lucida Sans Unicode", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.mcDesde.Location = New System.Drawing.Point(20, 41)
        Me.mcDesde.Name = "mcDesde"
        Me.mcDesde.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(169, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 34)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "DESDE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 65)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1080, 5)
        Me.fr_SeparacionH1.TabIndex = 33
        '
        'FrmFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1319, 869)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmFechas"
        Me.Text = "FrmFechas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SeparacionPanelSuperior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeparacionPanelInferior.ResumeLayout(False)
        Me.PanelFondo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents SeparacionPanelInferior As System.Windows.Forms.Panel
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents lblHasta As System.Windows.Forms.Label
    Friend WithEvents lblDesde As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mcHasta As System.Windows.Forms.MonthCalendar
    Friend WithEvents mcDesde As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
End Class
