<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVentasActivas
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVentasActivas))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.panelVentasActivas = New PanelTactil.PanelTactil()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.lblHora)
        Me.Panel1.Controls.Add(Me.panelVentasActivas)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 720)
        Me.Panel1.TabIndex = 0
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(894, 659)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(98, 43)
        Me.cmd_Salir.TabIndex = 68
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'lblHora
        '
        Me.lblHora.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Bold)
        Me.lblHora.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblHora.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHora.Location = New System.Drawing.Point(3, 655)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(219, 47)
        Me.lblHora.TabIndex = 12
        Me.lblHora.Text = "20:30:00"
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelVentasActivas
        '
        Me.panelVentasActivas.ColorActivado = True
        Me.panelVentasActivas.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.panelVentasActivas.ColorVisible = True
        Me.panelVentasActivas.FlechaDerVisible = True
        Me.panelVentasActivas.FlechaIzqVisible = True
        Me.panelVentasActivas.Location = New System.Drawing.Point(3, 3)
        Me.panelVentasActivas.MovimientoActivado = True
        Me.panelVentasActivas.MovimientoVisible = True
        Me.panelVentasActivas.Name = "panelVentasActivas"
        Me.panelVentasActivas.NumColumnasPanelInterno = 3
        Me.panelVentasActivas.NumFilasPanelInterno = 4
        Me.panelVentasActivas.Size = New System.Drawing.Size(1002, 650)
        Me.panelVentasActivas.TabIndex = 0
        '
        'frmVentasActivas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 720)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmVentasActivas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmVentasActivas"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panelVentasActivas As PanelTactil.PanelTactil
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents lblHora As System.Windows.Forms.Label
End Class
