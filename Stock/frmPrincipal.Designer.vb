Imports AppShared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label
        Me.lblInfo_bandera = New System.Windows.Forms.Label
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.Bandera = New System.Windows.Forms.PictureBox
        Me.ImagenTitulo = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.Panel
        Me.lbIdiomas = New System.Windows.Forms.ListBox
        Me.fr_Zoom4 = New System.Windows.Forms.Button
        Me.fr_Zoom3 = New System.Windows.Forms.Button
        Me.fr_Zoom2 = New System.Windows.Forms.Button
        Me.fr_Zoom1 = New System.Windows.Forms.Button
        Me.fr_cabecera = New System.Windows.Forms.Panel
        Me.frHijo = New System.Windows.Forms.Panel
        Me.frEntradas = New System.Windows.Forms.Panel
        Me.frConsInterno = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdEntradaSinPedido = New System.Windows.Forms.Button
        Me.cmdPedidoPrevio = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.fr_menu = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdListados = New System.Windows.Forms.Button
        Me.cmdCInterno = New System.Windows.Forms.Button
        Me.cmdDevolucion = New System.Windows.Forms.Button
        Me.cmdMovimientos = New System.Windows.Forms.Button
        Me.cmdInventario = New System.Windows.Forms.Button
        Me.cmdRegularizacion = New System.Windows.Forms.Button
        Me.cmdEntrada = New System.Windows.Forms.Button
        Me.cmdPedidos = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmd_Salir = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_Telefonos = New System.Windows.Forms.Label
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel
        Me.fr_SeparacionV = New System.Windows.Forms.Panel
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.frHijo.SuspendLayout()
        Me.frEntradas.SuspendLayout()
        Me.frConsInterno.SuspendLayout()
        Me.fr_menu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        ' A hidden interval reads as 0, which a timer refuses: the timer then keeps its default.
        If PackedResource.ReadInt32(6036) > 0 Then Me.tmrIdiomas.Interval = PackedResource.ReadInt32(6036)
        '
        'LblInfo_Zoom3
        '
        resources.ApplyResources(Me.LblInfo_Zoom3, "LblInfo_Zoom3")
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        '
        'LblInfo_Zoom4
        '
        resources.ApplyResources(Me.LblInfo_Zoom4, "LblInfo_Zoom4")
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        '
        'LblInfo_Zoom1
        '
        resources.ApplyResources(Me.LblInfo_Zoom1, "LblInfo_Zoom1")
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        '
        'lblInfo_bandera
        '
        resources.ApplyResources(Me.lblInfo_bandera, "lblInfo_bandera")
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        '
        'LblInfo_Zoom2
        '
        resources.ApplyResources(Me.LblInfo_Zoom2, "LblInfo_Zoom2")
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(PackedResource.ReadInt32(6048), PackedResource.ReadInt32(6052), PackedResource.ReadInt32(6056))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.Name = "Frame4"
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = CType(PackedResource.ReadInt32(6060), System.Windows.Forms.BorderStyle)
        resources.ApplyResources(Me.lbIdiomas, "lbIdiomas")
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Name = "lbIdiomas"
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.fr_Zoom4, "fr_Zoom4")
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.fr_Zoom3, "fr_Zoom3")
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.fr_Zoom2, "fr_Zoom2")
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.fr_Zoom1, "fr_Zoom1")
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(PackedResource.ReadInt32(6116), PackedResource.ReadInt32(6120), PackedResource.ReadInt32(6124))
        Me.frHijo.Controls.Add(Me.frConsInterno)
        Me.frHijo.Controls.Add(Me.frEntradas)
        Me.frHijo.Controls.Add(Me.fr_menu)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH3)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'frEntradas
        '
        Me.frEntradas.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frEntradas.Controls.Add(Me.cmdEntradaSinPedido)
        Me.frEntradas.Controls.Add(Me.cmdPedidoPrevio)
        Me.frEntradas.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.frEntradas, "frEntradas")
        Me.frEntradas.Name = "frEntradas"
        '
        'frConsInterno
        '
        Me.frConsInterno.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.frConsInterno.Controls.Add(Me.Button5)
        Me.frConsInterno.Controls.Add(Me.Button6)
        Me.frConsInterno.Controls.Add(Me.Button7)
        Me.frConsInterno.Controls.Add(Me.Button8)
        Me.frConsInterno.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.frConsInterno, "frConsInterno")
        Me.frConsInterno.Name = "frConsInterno"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        '
        'cmdEntradaSinPedido
        '
        Me.cmdEntradaSinPedido.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdEntradaSinPedido, "cmdEntradaSinPedido")
        Me.cmdEntradaSinPedido.Name = "cmdEntradaSinPedido"
        Me.cmdEntradaSinPedido.UseVisualStyleBackColor = False
        '
        'cmdPedidoPrevio
        '
        Me.cmdPedidoPrevio.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdPedidoPrevio, "cmdPedidoPrevio")
        Me.cmdPedidoPrevio.Name = "cmdPedidoPrevio"
        Me.cmdPedidoPrevio.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Name = "Label3"
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.Button1)
        Me.fr_menu.Controls.Add(Me.cmdListados)
        Me.fr_menu.Controls.Add(Me.cmdCInterno)
        Me.fr_menu.Controls.Add(Me.cmdDevolucion)
        Me.fr_menu.Controls.Add(Me.cmdMovimientos)
        Me.fr_menu.Controls.Add(Me.cmdInventario)
        Me.fr_menu.Controls.Add(Me.cmdRegularizacion)
        Me.fr_menu.Controls.Add(Me.cmdEntrada)
        Me.fr_menu.Controls.Add(Me.cmdPedidos)
        Me.fr_menu.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.fr_menu, "fr_menu")
        Me.fr_menu.Name = "fr_menu"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdListados
        '
        Me.cmdListados.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdListados, "cmdListados")
        Me.cmdListados.Name = "cmdListados"
        Me.cmdListados.UseVisualStyleBackColor = False
        '
        'cmdCInterno
        '
        Me.cmdCInterno.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdCInterno, "cmdCInterno")
        Me.cmdCInterno.Name = "cmdCInterno"
        Me.cmdCInterno.UseVisualStyleBackColor = False
        '
        'cmdDevolucion
        '
        Me.cmdDevolucion.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdDevolucion, "cmdDevolucion")
        Me.cmdDevolucion.Name = "cmdDevolucion"
        Me.cmdDevolucion.UseVisualStyleBackColor = False
        '
        'cmdMovimientos
        '
        Me.cmdMovimientos.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdMovimientos, "cmdMovimientos")
        Me.cmdMovimientos.Name = "cmdMovimientos"
        Me.cmdMovimientos.UseVisualStyleBackColor = False
        '
        'cmdInventario
        '
        Me.cmdInventario.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdInventario, "cmdInventario")
        Me.cmdInventario.Name = "cmdInventario"
        Me.cmdInventario.UseVisualStyleBackColor = False
        '
        'cmdRegularizacion
        '
        Me.cmdRegularizacion.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdRegularizacion, "cmdRegularizacion")
        Me.cmdRegularizacion.Name = "cmdRegularizacion"
        Me.cmdRegularizacion.UseVisualStyleBackColor = False
        '
        'cmdEntrada
        '
        Me.cmdEntrada.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdEntrada, "cmdEntrada")
        Me.cmdEntrada.Name = "cmdEntrada"
        Me.cmdEntrada.UseVisualStyleBackColor = False
        '
        'cmdPedidos
        '
        Me.cmdPedidos.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdPedidos, "cmdPedidos")
        Me.cmdPedidos.Name = "cmdPedidos"
        Me.cmdPedidos.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lbl_Telefonos)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Name = "Label5"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lbl_Telefonos
        '
        resources.ApplyResources(Me.lbl_Telefonos, "lbl_Telefonos")
        Me.lbl_Telefonos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Telefonos.Name = "lbl_Telefonos"
        '
        'fr_SeparacionH3
        '
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH3, "fr_SeparacionH3")
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV, "fr_SeparacionV")
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'frmPrincipal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmPrincipal"
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.frHijo.ResumeLayout(False)
        Me.frEntradas.ResumeLayout(False)
        Me.frConsInterno.ResumeLayout(False)
        Me.fr_menu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents cmdListados As System.Windows.Forms.Button
    Friend WithEvents cmdCInterno As System.Windows.Forms.Button
    Friend WithEvents cmdDevolucion As System.Windows.Forms.Button
    Friend WithEvents cmdMovimientos As System.Windows.Forms.Button
    Friend WithEvents cmdInventario As System.Windows.Forms.Button
    Friend WithEvents cmdRegularizacion As System.Windows.Forms.Button
    Friend WithEvents cmdEntrada As System.Windows.Forms.Button
    Friend WithEvents cmdPedidos As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Telefonos As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH3 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents frConsInterno As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frEntradas As System.Windows.Forms.Panel
    Friend WithEvents cmdEntradaSinPedido As System.Windows.Forms.Button
    Friend WithEvents cmdPedidoPrevio As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
