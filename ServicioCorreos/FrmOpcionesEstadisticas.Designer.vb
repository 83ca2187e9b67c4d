<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpcionesEstadisticas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOpcionesEstadisticas))
        Me.PanelFondo = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.lblGrafico = New System.Windows.Forms.Button
        Me.lblCorreosEnviados = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnGrafico = New System.Windows.Forms.Button
        Me.btnCorreosEnviados = New System.Windows.Forms.Button
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel
        Me.bt_salir = New System.Windows.Forms.Button
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblEnviados = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblDisponibles = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.lb_tituloprograma = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.SeparacionPanelInferior.SuspendLayout()
        Me.SeparacionPanelSuperior.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.Button5)
        Me.PanelFondo.Controls.Add(Me.Button4)
        Me.PanelFondo.Controls.Add(Me.lblGrafico)
        Me.PanelFondo.Controls.Add(Me.lblCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.Button3)
        Me.PanelFondo.Controls.Add(Me.Button2)
        Me.PanelFondo.Controls.Add(Me.btnGrafico)
        Me.PanelFondo.Controls.Add(Me.btnCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(789, 393)
        Me.PanelFondo.TabIndex = 18
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Location = New System.Drawing.Point(416, 181)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(322, 102)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "Senders"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Location = New System.Drawing.Point(50, 181)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(320, 102)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Companies"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'lblGrafico
        '
        Me.lblGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGrafico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrafico.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrafico.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblGrafico.Location = New System.Drawing.Point(50, 29)
        Me.lblGrafico.Name = "lblGrafico"
        Me.lblGrafico.Size = New System.Drawing.Size(320, 102)
        Me.lblGrafico.TabIndex = 25
        Me.lblGrafico.Text = "Graphic Summary"
        Me.lblGrafico.UseVisualStyleBackColor = True
        '
        'lblCorreosEnviados
        '
        Me.lblCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCorreosEnviados.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreosEnviados.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblCorreosEnviados.Location = New System.Drawing.Point(416, 29)
        Me.lblCorreosEnviados.Name = "lblCorreosEnviados"
        Me.lblCorreosEnviados.Size = New System.Drawing.Size(322, 102)
        Me.lblCorreosEnviados.TabIndex = 26
        Me.lblCorreosEnviados.Text = "Total Mails Sent"
        Me.lblCorreosEnviados.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(24, 66)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 1
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(24, 221)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 26
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnGrafico
        '
        Me.btnGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrafico.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnGrafico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafico.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnGrafico.Image = CType(resources.GetObject("btnGrafico.Image"), System.Drawing.Image)
        Me.btnGrafico.Location = New System.Drawing.Point(391, 67)
        Me.btnGrafico.Name = "btnGrafico"
        Me.btnGrafico.Size = New System.Drawing.Size(20, 20)
        Me.btnGrafico.TabIndex = 24
        Me.btnGrafico.UseVisualStyleBackColor = True
        '
        'btnCorreosEnviados
        '
        Me.btnCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCorreosEnviados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCorreosEnviados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCorreosEnviados.Image = CType(resources.GetObject("btnCorreosEnviados.Image"), System.Drawing.Image)
        Me.btnCorreosEnviados.Location = New System.Drawing.Point(755, 67)
        Me.btnCorreosEnviados.Name = "btnCorreosEnviados"
        Me.btnCorreosEnviados.Size = New System.Drawing.Size(20, 20)
        Me.btnCorreosEnviados.TabIndex = 23
        Me.btnCorreosEnviados.UseVisualStyleBackColor = True
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 338)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(789, 27)
        Me.SeparacionPanelInferior.TabIndex = 18
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salir.Location = New System.Drawing.Point(14, 3)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(87, 24)
        Me.bt_salir.TabIndex = 18
        Me.bt_salir.Text = "Exit"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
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
        Me.SeparacionPanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.SeparacionPanelSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(789, 55)
        Me.SeparacionPanelSuperior.TabIndex = 17
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 54)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(812, 1)
        Me.fr_SeparacionH1.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(624, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 18)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Sent Mails: "
        Me.Label9.Visible = False
        '
        'lblEnviados
        '
        Me.lblEnviados.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(721, 4)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(54, 22)
        Me.lblEnviados.TabIndex = 8
        Me.lblEnviados.Text = "0"
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEnviados.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(375, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 18)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Available Mails: "
        Me.Label7.Visible = False
        '
        'lblDisponibles
        '
        Me.lblDisponibles.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.Location = New System.Drawing.Point(513, 4)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(103, 22)
        Me.lblDisponibles.TabIndex = 6
        Me.lblDisponibles.Text = "0"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisponibles.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(92, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Program ID: "
        Me.Label5.Visible = False
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(196, 7)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(169, 22)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(388, 17)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(68, 18)
        Me.lb_tituloprograma.TabIndex = 1
        Me.lb_tituloprograma.Text = "Options"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(16, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(44, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 10
        '
        'FrmOpcionesEstadisticas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 393)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "FrmOpcionesEstadisticas"
        Me.Text = "  Program Pro Advanced"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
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
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnGrafico As System.Windows.Forms.Button
    Friend WithEvents btnCorreosEnviados As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lblGrafico As System.Windows.Forms.Button
    Friend WithEvents lblCorreosEnviados As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblEnviados As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDisponibles As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel

End Class
