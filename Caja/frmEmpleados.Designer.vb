<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpleados
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpleados))
        Me.fr_Empleados = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdAbrirEmpleados = New System.Windows.Forms.Button()
        Me.lblEmpSeleccionados = New System.Windows.Forms.Label()
        Me.cmdContinuar = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.panelEmpleados = New PanelTactil.PanelTactil()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fr_Empleados.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_Empleados
        '
        Me.fr_Empleados.Controls.Add(Me.Panel3)
        Me.fr_Empleados.Controls.Add(Me.lblEmpSeleccionados)
        Me.fr_Empleados.Controls.Add(Me.cmdContinuar)
        Me.fr_Empleados.Controls.Add(Me.cmdSalir)
        Me.fr_Empleados.Controls.Add(Me.Label10)
        Me.fr_Empleados.Controls.Add(Me.panelEmpleados)
        Me.fr_Empleados.Controls.Add(Me.Label3)
        Me.fr_Empleados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fr_Empleados.Location = New System.Drawing.Point(0, 0)
        Me.fr_Empleados.Name = "fr_Empleados"
        Me.fr_Empleados.Size = New System.Drawing.Size(1024, 700)
        Me.fr_Empleados.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdAbrirEmpleados)
        Me.Panel3.Location = New System.Drawing.Point(12, 95)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1000, 520)
        Me.Panel3.TabIndex = 7
        Me.Panel3.Visible = False
        '
        'cmdAbrirEmpleados
        '
        Me.cmdAbrirEmpleados.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.cmdAbrirEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAbrirEmpleados.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbrirEmpleados.Image = CType(resources.GetObject("cmdAbrirEmpleados.Image"), System.Drawing.Image)
        Me.cmdAbrirEmpleados.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAbrirEmpleados.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAbrirEmpleados.Location = New System.Drawing.Point(400, 185)
        Me.cmdAbrirEmpleados.Name = "cmdAbrirEmpleados"
        Me.cmdAbrirEmpleados.Size = New System.Drawing.Size(200, 150)
        Me.cmdAbrirEmpleados.TabIndex = 0
        Me.cmdAbrirEmpleados.Text = ""
        Me.cmdAbrirEmpleados.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAbrirEmpleados.UseVisualStyleBackColor = False
        '
        'lblEmpSeleccionados
        '
        Me.lblEmpSeleccionados.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpSeleccionados.Location = New System.Drawing.Point(12, 630)
        Me.lblEmpSeleccionados.Name = "lblEmpSeleccionados"
        Me.lblEmpSeleccionados.Size = New System.Drawing.Size(700, 60)
        Me.lblEmpSeleccionados.TabIndex = 6
        Me.lblEmpSeleccionados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmpSeleccionados.Visible = False
        '
        'cmdContinuar
        '
        Me.cmdContinuar.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.cmdContinuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContinuar.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinuar.Image = CType(resources.GetObject("cmdContinuar.Image"), System.Drawing.Image)
        Me.cmdContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContinuar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinuar.Location = New System.Drawing.Point(720, 626)
        Me.cmdContinuar.Name = "cmdContinuar"
        Me.cmdContinuar.Size = New System.Drawing.Size(140, 64)
        Me.cmdContinuar.TabIndex = 5
        Me.cmdContinuar.Text = ""
        Me.cmdContinuar.UseVisualStyleBackColor = False
        Me.cmdContinuar.Visible = False
        '
        'cmdSalir
        '
        Me.cmdSalir.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.cmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSalir.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalir.Image = CType(resources.GetObject("cmdSalir.Image"), System.Drawing.Image)
        Me.cmdSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSalir.Location = New System.Drawing.Point(872, 626)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(140, 64)
        Me.cmdSalir.TabIndex = 4
        Me.cmdSalir.Text = ""
        Me.cmdSalir.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(12, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(1000, 40)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelEmpleados
        '
        Me.panelEmpleados.BackColor = System.Drawing.SystemColors.Control
        Me.panelEmpleados.ColorActivado = False
        Me.panelEmpleados.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.panelEmpleados.ColorVisible = True
        Me.panelEmpleados.FlechaDerVisible = True
        Me.panelEmpleados.FlechaIzqVisible = True
        Me.panelEmpleados.Location = New System.Drawing.Point(12, 95)
        Me.panelEmpleados.MovimientoActivado = True
        Me.panelEmpleados.MovimientoVisible = True
        Me.panelEmpleados.Name = "panelEmpleados"
        Me.panelEmpleados.NumColumnasPanelInterno = 5
        Me.panelEmpleados.NumFilasPanelInterno = 4
        Me.panelEmpleados.Size = New System.Drawing.Size(1000, 520)
        Me.panelEmpleados.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(1000, 40)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.fr_Empleados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEmpleados"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmEmpleados"
        Me.fr_Empleados.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fr_Empleados As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents panelEmpleados As PanelTactil.PanelTactil
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdContinuar As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents lblEmpSeleccionados As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdAbrirEmpleados As System.Windows.Forms.Button
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel

End Class
