<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestimonio
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestimonio))
        Me.progreso = New System.Windows.Forms.ProgressBar()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblNomempresa = New System.Windows.Forms.Label()
        Me.chkAutorizar = New System.Windows.Forms.CheckBox()
        Me.lblCararac = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConsulta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdEnviar = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.lblInfoNoDatos = New System.Windows.Forms.Label()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.frHijo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'progreso
        '
        Me.progreso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.progreso.Location = New System.Drawing.Point(10, 28)
        Me.progreso.Name = "progreso"
        Me.progreso.Size = New System.Drawing.Size(680, 20)
        Me.progreso.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblNomempresa)
        Me.Panel3.Controls.Add(Me.chkAutorizar)
        Me.Panel3.Controls.Add(Me.lblCararac)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtConsulta)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.cmdEnviar)
        Me.Panel3.Location = New System.Drawing.Point(10, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(656, 260)
        Me.Panel3.TabIndex = 0
        '
        'lblNomempresa
        '
        Me.lblNomempresa.AutoSize = True
        Me.lblNomempresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomempresa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomempresa.Location = New System.Drawing.Point(70, 10)
        Me.lblNomempresa.Name = "lblNomempresa"
        Me.lblNomempresa.Size = New System.Drawing.Size(60, 16)
        Me.lblNomempresa.TabIndex = 1
        Me.lblNomempresa.Text = "Empresa"
        '
        'chkAutorizar
        '
        Me.chkAutorizar.AutoSize = True
        Me.chkAutorizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutorizar.Location = New System.Drawing.Point(8, 216)
        Me.chkAutorizar.Name = "chkAutorizar"
        Me.chkAutorizar.Size = New System.Drawing.Size(280, 19)
        Me.chkAutorizar.TabIndex = 5
        Me.chkAutorizar.Text = "Autorizo la publicación del testimonio"
        Me.chkAutorizar.UseVisualStyleBackColor = True
        '
        'lblCararac
        '
        Me.lblCararac.AutoSize = True
        Me.lblCararac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCararac.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCararac.Location = New System.Drawing.Point(8, 194)
        Me.lblCararac.Name = "lblCararac"
        Me.lblCararac.Size = New System.Drawing.Size(75, 13)
        Me.lblCararac.TabIndex = 4
        Me.lblCararac.Text = "0 caracteres"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Enviar testimonio"
        '
        'txtConsulta
        '
        Me.txtConsulta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtConsulta.Location = New System.Drawing.Point(8, 60)
        Me.txtConsulta.MaxLength = 1000
        Me.txtConsulta.Multiline = True
        Me.txtConsulta.Name = "txtConsulta"
        Me.txtConsulta.Size = New System.Drawing.Size(640, 130)
        Me.txtConsulta.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Empresa:"
        '
        'cmdEnviar
        '
        Me.cmdEnviar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdEnviar.Image = CType(resources.GetObject("cmdEnviar.Image"), System.Drawing.Image)
        Me.cmdEnviar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEnviar.Location = New System.Drawing.Point(548, 210)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.Size = New System.Drawing.Size(100, 40)
        Me.cmdEnviar.TabIndex = 6
        Me.cmdEnviar.Text = "Enviar"
        Me.cmdEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEnviar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEnviar.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.progreso)
        Me.Panel4.Location = New System.Drawing.Point(0, 402)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(700, 56)
        Me.Panel4.TabIndex = 5
        Me.Panel4.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(10, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(680, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Enviando..."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.Panel4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(700, 460)
        Me.fr_cabecera.TabIndex = 0
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(8, 6)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(40, 40)
        Me.ImagenTitulo.TabIndex = 1
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.lblInfoNoDatos)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(0, 402)
        Me.fr_botones.Name = "fr_botones"
        Me.fr_botones.Size = New System.Drawing.Size(700, 56)
        Me.fr_botones.TabIndex = 4
        '
        'lblInfoNoDatos
        '
        Me.lblInfoNoDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInfoNoDatos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoNoDatos.Location = New System.Drawing.Point(10, 14)
        Me.lblInfoNoDatos.Name = "lblInfoNoDatos"
        Me.lblInfoNoDatos.Size = New System.Drawing.Size(400, 28)
        Me.lblInfoNoDatos.TabIndex = 1
        Me.lblInfoNoDatos.Text = "No hay datos"
        Me.lblInfoNoDatos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfoNoDatos.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(590, 8)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(100, 40)
        Me.cmd_Salir.TabIndex = 0
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(56, 14)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(180, 24)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Enviar testimonio"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.frHijo.Controls.Add(Me.fr_SeparacionH)
        Me.frHijo.Controls.Add(Me.GroupBox1)
        Me.frHijo.Location = New System.Drawing.Point(0, 52)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(700, 350)
        Me.frHijo.TabIndex = 3
        '
        'fr_SeparacionH
        '
        Me.fr_SeparacionH.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionH.Name = "fr_SeparacionH"
        Me.fr_SeparacionH.Size = New System.Drawing.Size(700, 4)
        Me.fr_SeparacionH.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(676, 330)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(656, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cuéntenos su experiencia con el programa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDll
        '
        Me.lblDll.AutoSize = True
        Me.lblDll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDll.Location = New System.Drawing.Point(420, 22)
        Me.lblDll.Name = "lblDll"
        Me.lblDll.Size = New System.Drawing.Size(35, 13)
        Me.lblDll.TabIndex = 2
        Me.lblDll.Text = "lblDll"
        Me.lblDll.Visible = False
        '
        'frmTestimonio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 458)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmTestimonio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar testimonio"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.frHijo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents progreso As ProgressBar
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblCararac As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtConsulta As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdEnviar As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_botones As Panel
    Friend WithEvents lblInfoNoDatos As Label
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chkAutorizar As CheckBox
    Friend WithEvents lblNomempresa As Label
    Friend WithEvents lblDll As Label
End Class
