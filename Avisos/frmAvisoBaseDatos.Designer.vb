<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoBaseDatos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoBaseDatos))
        Me.frPadre = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdComprar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.frPadre.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPadre
        '
        Me.frPadre.Controls.Add(Me.Button2)
        Me.frPadre.Controls.Add(Me.cmdComprar)
        Me.frPadre.Controls.Add(Me.Label7)
        Me.frPadre.Controls.Add(Me.Label6)
        Me.frPadre.Controls.Add(Me.Label5)
        Me.frPadre.Controls.Add(Me.Label4)
        Me.frPadre.Controls.Add(Me.Label1)
        Me.frPadre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frPadre.Location = New System.Drawing.Point(0, 0)
        Me.frPadre.Name = "frPadre"
        Me.frPadre.Size = New System.Drawing.Size(376, 240)
        Me.frPadre.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(32, 168)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 56)
        Me.Button2.TabIndex = 24
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cmdComprar
        '
        Me.cmdComprar.BackColor = System.Drawing.Color.White
        Me.cmdComprar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdComprar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.cmdComprar.Image = CType(resources.GetObject("cmdComprar.Image"), System.Drawing.Image)
        Me.cmdComprar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdComprar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdComprar.Location = New System.Drawing.Point(240, 168)
        Me.cmdComprar.Name = "cmdComprar"
        Me.cmdComprar.Size = New System.Drawing.Size(120, 56)
        Me.cmdComprar.TabIndex = 22
        Me.cmdComprar.Text = "&Comprar"
        Me.cmdComprar.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(64, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(296, 88)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(312, 64)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "500 MB"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(312, 32)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "de espacio en disco."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(356, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "¿Deseas continuar?"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(356, 20)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "¿Disponiblidad de espacio suficiente?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(152, 184)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 56)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Aviso"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tmrResalto
        '
        Me.tmrResalto.Enabled = True
        Me.tmrResalto.Interval = 400
        '
        'frmAvisoBaseDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 240)
        Me.Controls.Add(Me.frPadre)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAvisoBaseDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aviso"
        Me.frPadre.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frPadre As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdComprar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
End Class
