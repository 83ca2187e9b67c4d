<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGrafico
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGrafico))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.grafico = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        CType(Me.grafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeparacionPanelInferior.SuspendLayout()
        Me.SeparacionPanelSuperior.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.grafico)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1290, 594)
        Me.PanelFondo.TabIndex = 15
        '
        'grafico
        '
        ChartArea3.Name = "ChartArea1"
        Me.grafico.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.grafico.Legends.Add(Legend3)
        Me.grafico.Location = New System.Drawing.Point(10, 50)
        Me.grafico.Name = "grafico"
        Me.grafico.Size = New System.Drawing.Size(1271, 534)
        Me.grafico.TabIndex = 15
        Me.grafico.Tag = "Estadisticas"
        Me.grafico.Text = "Chart1"
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 586)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1290, 70)
        Me.SeparacionPanelInferior.TabIndex = 13
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir.Location = New System.Drawing.Point(596, 6)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(100, 54)
        Me.bt_salir.TabIndex = 4
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'SeparacionPanelSuperior
        '
        Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelSuperior.Controls.Add(Me.fr_SeparacionH1)
        Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(-1, -1)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1291, 48)
        Me.SeparacionPanelSuperior.TabIndex = 2
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(673, 45)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(619, 1)
        Me.fr_SeparacionH1.TabIndex = 4
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Arial Rounded MT Bold", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(408, 9)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(468, 29)
        Me.lb_tituloprograma.TabIndex = 3
        Me.lb_tituloprograma.Text = "Servicio de Envío Automático de Correos"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(1193, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(85, 27)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 1000
        '
        'FrmGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 584)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmGrafico"
        Me.Text = "Servicio de Envío Automático de Correos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        CType(Me.grafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeparacionPanelInferior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionPanelInferior As System.Windows.Forms.Panel
    Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents grafico As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
End Class
