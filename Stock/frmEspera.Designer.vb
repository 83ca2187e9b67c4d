<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEspera
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.progreso = New System.Windows.Forms.ProgressBar()
        Me.tmrEspera = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Controls.Add(Me.progreso)
        Me.Panel1.Dock = CType(AppShared.PackedResource.ReadInt32(1828), System.Windows.Forms.DockStyle)
        Me.Panel1.Location = New System.Drawing.Point(AppShared.PackedResource.ReadInt32(1832), AppShared.PackedResource.ReadInt32(1836))
        Me.Panel1.Name = AppShared.ResourceStrings.ReadString(134)
        Me.Panel1.Size = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(1840), AppShared.PackedResource.ReadInt32(1844))
        Me.Panel1.TabIndex = AppShared.PackedResource.ReadInt32(1848)
        '
        'lblTitulo
        '
        ' A hidden font size reads as 0, which a font refuses: the label then keeps its default font.
        If AppShared.PackedResource.ReadSingle(1852) > 0 Then Me.lblTitulo.Font = New System.Drawing.Font(AppShared.ResourceStrings.ReadString(147), AppShared.PackedResource.ReadSingle(1852), CType(AppShared.PackedResource.ReadInt32(1856), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = CType(AppShared.PackedResource.ReadInt32(1860), System.Windows.Forms.ImeMode)
        Me.lblTitulo.Location = New System.Drawing.Point(AppShared.PackedResource.ReadInt32(1864), AppShared.PackedResource.ReadInt32(1868))
        Me.lblTitulo.Name = AppShared.ResourceStrings.ReadString(590)
        Me.lblTitulo.Size = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(1872), AppShared.PackedResource.ReadInt32(1876))
        Me.lblTitulo.TabIndex = AppShared.PackedResource.ReadInt32(1880)
        Me.lblTitulo.Text = AppShared.ResourceStrings.ReadString(3248)
        ' A hidden alignment reads as 0, which a label refuses: the label then keeps its default.
        If AppShared.PackedResource.ReadInt32(1884) > 0 Then Me.lblTitulo.TextAlign = CType(AppShared.PackedResource.ReadInt32(1884), System.Drawing.ContentAlignment)
        '
        'progreso
        '
        Me.progreso.Location = New System.Drawing.Point(AppShared.PackedResource.ReadInt32(1888), AppShared.PackedResource.ReadInt32(1892))
        Me.progreso.Name = AppShared.ResourceStrings.ReadString(3283)
        Me.progreso.Size = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(1896), AppShared.PackedResource.ReadInt32(1900))
        Me.progreso.TabIndex = AppShared.PackedResource.ReadInt32(1904)
        '
        'tmrEspera
        '
        Me.tmrEspera.Enabled = AppShared.PackedResource.ReadInt32(1908) <> 0
        ' A hidden interval reads as 0, which a timer refuses: the timer then keeps its default.
        If AppShared.PackedResource.ReadInt32(1912) > 0 Then Me.tmrEspera.Interval = AppShared.PackedResource.ReadInt32(1912)
        '
        'frmEspera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(AppShared.PackedResource.ReadSingle(1916), AppShared.PackedResource.ReadSingle(1920))
        Me.AutoScaleMode = CType(AppShared.PackedResource.ReadInt32(1924), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(1928), AppShared.PackedResource.ReadInt32(1932))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = CType(AppShared.PackedResource.ReadInt32(1936), System.Windows.Forms.FormBorderStyle)
        Me.Name = AppShared.ResourceStrings.ReadString(3300)
        Me.StartPosition = CType(AppShared.PackedResource.ReadInt32(1940), System.Windows.Forms.FormStartPosition)
        Me.Text = AppShared.ResourceStrings.ReadString(3300)
        Me.Panel1.ResumeLayout(AppShared.PackedResource.ReadInt32(1944) <> 0)
        Me.ResumeLayout(AppShared.PackedResource.ReadInt32(1948) <> 0)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrEspera As System.Windows.Forms.Timer
    Friend WithEvents lblTitulo As System.Windows.Forms.Label

End Class
