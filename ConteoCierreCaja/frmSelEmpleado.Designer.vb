<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelEmpleado
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelEmpleado))
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.panelEmpleados = New PanelTactil.PanelTactil()
        Me.lblNomEmpleado = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmd_Aceptar = New System.Windows.Forms.Button()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.fr_menu.SuspendLayout()
        Me.fr_SeparacionH2.SuspendLayout()
        Me.fr_SeparacionH1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.lblNomEmpleado)
        Me.fr_menu.Controls.Add(Me.Label1)
        Me.fr_menu.Controls.Add(Me.Label2)
        Me.fr_menu.Controls.Add(Me.txtPW)
        Me.fr_menu.Controls.Add(Me.panelEmpleados)
        Me.fr_menu.Location = New System.Drawing.Point(43, 29)
        Me.fr_menu.Name = "fr_menu"
        Me.fr_menu.Padding = New System.Windows.Forms.Padding(5)
        Me.fr_menu.Size = New System.Drawing.Size(678, 482)
        Me.fr_menu.TabIndex = 3
        '
        'panelEmpleados
        '
        Me.panelEmpleados.ColorActivado = True
        Me.panelEmpleados.ColorFondoPanel = System.Drawing.SystemColors.ButtonFace
        Me.panelEmpleados.ColorVisible = True
        Me.panelEmpleados.FlechaDerVisible = True
        Me.panelEmpleados.FlechaIzqVisible = True
        Me.panelEmpleados.Location = New System.Drawing.Point(5, 5)
        Me.panelEmpleados.MovimientoActivado = True
        Me.panelEmpleados.MovimientoVisible = True
        Me.panelEmpleados.Name = "panelEmpleados"
        Me.panelEmpleados.NumColumnasPanelInterno = 1
        Me.panelEmpleados.NumFilasPanelInterno = 8
        Me.panelEmpleados.Size = New System.Drawing.Size(668, 443)
        Me.panelEmpleados.TabIndex = 104
        '
        'lblNomEmpleado
        '
        Me.lblNomEmpleado.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomEmpleado.Location = New System.Drawing.Point(147, 13)
        Me.lblNomEmpleado.Name = "lblNomEmpleado"
        Me.lblNomEmpleado.Size = New System.Drawing.Size(326, 22)
        Me.lblNomEmpleado.TabIndex = 65
        Me.lblNomEmpleado.Text = "label11"
        Me.lblNomEmpleado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(122, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 18)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Label12"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Label2.Location = New System.Drawing.Point(14, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Contraseña:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW.Location = New System.Drawing.Point(241, 53)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(183)
        Me.txtPW.Size = New System.Drawing.Size(173, 22)
        Me.txtPW.TabIndex = 93
        Me.txtPW.Visible = False
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Aceptar)
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(43, 518)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(678, 49)
        Me.fr_SeparacionH2.TabIndex = 10
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.Yellow
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmd_Salir.Location = New System.Drawing.Point(291, 6)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(135, 40)
        Me.cmd_Salir.TabIndex = 1
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'cmd_Aceptar
        '
        Me.cmd_Aceptar.BackColor = System.Drawing.Color.White
        Me.cmd_Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Aceptar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Aceptar.Image = CType(resources.GetObject("cmd_Aceptar.Image"), System.Drawing.Image)
        Me.cmd_Aceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Aceptar.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmd_Aceptar.Location = New System.Drawing.Point(125, 6)
        Me.cmd_Aceptar.Name = "cmd_Aceptar"
        Me.cmd_Aceptar.Size = New System.Drawing.Size(135, 40)
        Me.cmd_Aceptar.TabIndex = 0
        Me.cmd_Aceptar.Text = "MS SansSerif"
        Me.cmd_Aceptar.UseVisualStyleBackColor = True
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(43, 3)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(678, 26)
        Me.fr_SeparacionH1.TabIndex = 9
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.lblTitulo.Location = New System.Drawing.Point(32, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(309, 17)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "SELECCIONEMOS EL EMPLEADO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSelEmpleado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 577)
        Me.Controls.Add(Me.fr_menu)
        Me.Controls.Add(Me.fr_SeparacionH2)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(778, 604)
        Me.Name = "frmSelEmpleado"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selección de empleados"
        Me.fr_menu.ResumeLayout(False)
        Me.fr_menu.PerformLayout()
        Me.fr_SeparacionH2.ResumeLayout(False)
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents panelEmpleados As PanelTactil.PanelTactil
    Friend WithEvents lblNomEmpleado As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPW As System.Windows.Forms.TextBox
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents cmd_Aceptar As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents botonAux As PanelTactil.ObjetoPanel
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
End Class
