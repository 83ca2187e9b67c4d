<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PrincipalTPV))
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.cmdPack = New System.Windows.Forms.Button()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdListados = New System.Windows.Forms.Button()
        Me.cmdServicios = New System.Windows.Forms.Button()
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_SeparacionH2.SuspendLayout()
        Me.fr_menu.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH1.Controls.Add(Me.Bandera)
        Me.fr_SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(166, 0)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(983, 38)
        Me.fr_SeparacionH1.TabIndex = 0
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(384, 4)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(65, 30)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 1
        Me.Bandera.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Century Gothic", 13.2!, System.Drawing.FontStyle.Regular)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(20, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(406, 27)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "..:: BONOS Y SERVICIOS PREPAGO ::.."
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(167, 768)
        Me.fr_SeparacionH2.TabIndex = 1
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.Yellow
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Salir.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(5, 704)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(158, 52)
        Me.cmd_Salir.TabIndex = 0
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.PanelMelsaRex)
        Me.fr_menu.Controls.Add(Me.cmdPack)
        Me.fr_menu.Controls.Add(Me.PanelTPV)
        Me.fr_menu.Controls.Add(Me.cmdListados)
        Me.fr_menu.Controls.Add(Me.cmdServicios)
        Me.fr_menu.Location = New System.Drawing.Point(174, 45)
        Me.fr_menu.Name = "fr_menu"
        Me.fr_menu.Size = New System.Drawing.Size(940, 154)
        Me.fr_menu.TabIndex = 2
        '
        'cmdPack
        '
        Me.cmdPack.BackColor = System.Drawing.Color.White
        Me.cmdPack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPack.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cmdPack.Image = CType(resources.GetObject("cmdPack.Image"), System.Drawing.Image)
        Me.cmdPack.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPack.Location = New System.Drawing.Point(229, 9)
        Me.cmdPack.Name = "cmdPack"
        Me.cmdPack.Size = New System.Drawing.Size(203, 140)
        Me.cmdPack.TabIndex = 5
        Me.cmdPack.Text = "BONOS"
        Me.cmdPack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPack.UseVisualStyleBackColor = False
        Me.cmdPack.Visible = False
        '
        'PanelTPV
        '
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label5)
        Me.PanelTPV.Controls.Add(Me.Label2)
        Me.PanelTPV.Location = New System.Drawing.Point(520, -19)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(427, 173)
        Me.PanelTPV.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(27, 594)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 27)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "..:: BONOS Y SERVICIOS PREPAGO ::.."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 13.2!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(371, 28)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "..:: BONOS Y SERVICIOS PREPAGO ::.."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(11, 495)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(239, 27)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "..:: BONOS Y SERVICIOS PREPAGO ::.."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(183, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 27)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "TODO"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(22, 753)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(410, 27)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "TODO ..:: BONOS Y SERVICIOS PREPAGO ::.."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdListados
        '
        Me.cmdListados.BackColor = System.Drawing.Color.White
        Me.cmdListados.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdListados.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cmdListados.Image = CType(resources.GetObject("cmdListados.Image"), System.Drawing.Image)
        Me.cmdListados.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdListados.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdListados.Location = New System.Drawing.Point(440, 9)
        Me.cmdListados.Name = "cmdListados"
        Me.cmdListados.Size = New System.Drawing.Size(203, 140)
        Me.cmdListados.TabIndex = 3
        Me.cmdListados.Text = "LISTADOS"
        Me.cmdListados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdListados.UseVisualStyleBackColor = False
        '
        'cmdServicios
        '
        Me.cmdServicios.BackColor = System.Drawing.Color.White
        Me.cmdServicios.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdServicios.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cmdServicios.Image = CType(resources.GetObject("cmdServicios.Image"), System.Drawing.Image)
        Me.cmdServicios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdServicios.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdServicios.Location = New System.Drawing.Point(17, 9)
        Me.cmdServicios.Name = "cmdServicios"
        Me.cmdServicios.Size = New System.Drawing.Size(203, 140)
        Me.cmdServicios.TabIndex = 2
        Me.cmdServicios.Text = "SERVICIOS"
        Me.cmdServicios.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdServicios.UseVisualStyleBackColor = False
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(39, 47)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(620, 67)
        Me.PanelMelsaRex.TabIndex = 7
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(317, 401)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(227, 27)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "..:: BONOS Y SERVICIOS PREPAGO ::.."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Century Gothic", 13.2!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomComercialGS.Location = New System.Drawing.Point(302, 56)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(153, 27)
        Me.lblNomComercialGS.TabIndex = 30
        Me.lblNomComercialGS.Text = "MelsaRex"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(456, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 27)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "©"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 13.2!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(14, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 27)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "LICENCIA LIMITADA"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 13.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(14, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 27)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "TPV:0000"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_PrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1149, 685)
        Me.Controls.Add(Me.fr_menu)
        Me.Controls.Add(Me.fr_SeparacionH2)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1049, 594)
        Me.Name = "frm_PrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ".:Bonos y Servicios Prepago:."
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.fr_SeparacionH1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_SeparacionH2.ResumeLayout(False)
        Me.fr_menu.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents PanelTPV As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdListados As System.Windows.Forms.Button
    Friend WithEvents cmdServicios As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPack As System.Windows.Forms.Button
    Friend WithEvents PanelMelsaRex As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNomComercialGS As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
