<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrafico
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(System.Type.GetTypeFromHandle(AppShared.ChartFormTypeHolder.GetTypeHandle()))
        Me.InformesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformesDataSet = New Stock.InformesDataSet()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.InformesTableAdapter = New Stock.InformesDataSetTableAdapters.InformesTableAdapter()
        Me.TableAdapterManager = New Stock.InformesDataSetTableAdapters.TableAdapterManager()
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InformesBindingSource
        '
        Me.InformesBindingSource.DataMember = AppShared.ResourceStrings.ReadString(3319)
        Me.InformesBindingSource.DataSource = Me.InformesDataSet
        '
        'InformesDataSet
        '
        ' A hidden name reads as empty and a hidden mode as 0, which a data set refuses: it then keeps its own.
        If AppShared.ResourceStrings.ReadString(3336) <> "" Then Me.InformesDataSet.DataSetName = AppShared.ResourceStrings.ReadString(3336)
        If AppShared.PackedResource.ReadInt32(1984) > 0 Then Me.InformesDataSet.SchemaSerializationMode = CType(AppShared.PackedResource.ReadInt32(1984), System.Data.SchemaSerializationMode)
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = CType(AppShared.PackedResource.ReadInt32(1988), System.Windows.Forms.DockStyle)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = AppShared.ResourceStrings.ReadString(3367)
        Me.ReportViewer1.Location = New System.Drawing.Point(AppShared.PackedResource.ReadInt32(1992), AppShared.PackedResource.ReadInt32(1996))
        Me.ReportViewer1.Name = AppShared.ResourceStrings.ReadString(3432)
        Me.ReportViewer1.Size = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(2000), AppShared.PackedResource.ReadInt32(2004))
        Me.ReportViewer1.TabIndex = AppShared.PackedResource.ReadInt32(2008)
        '
        'InformesTableAdapter
        '
        Me.InformesTableAdapter.ClearBeforeFill = AppShared.PackedResource.ReadInt32(2012) <> 0
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = AppShared.PackedResource.ReadInt32(2016) <> 0
        Me.TableAdapterManager.InformesTableAdapter = Me.InformesTableAdapter
        Me.TableAdapterManager.UpdateOrder = CType(AppShared.PackedResource.ReadInt32(2020), Stock.InformesDataSetTableAdapters.TableAdapterManager.UpdateOrderOption)
        '
        'frmGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(AppShared.PackedResource.ReadSingle(2024), AppShared.PackedResource.ReadSingle(2028))
        Me.AutoScaleMode = CType(AppShared.PackedResource.ReadInt32(2032), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(2036), AppShared.PackedResource.ReadInt32(2040))
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject(AppShared.ResourceStrings.ReadString(3131)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(AppShared.PackedResource.ReadInt32(2044), AppShared.PackedResource.ReadInt32(2048))
        Me.Name = AppShared.ResourceStrings.ReadString(3459)
        Me.StartPosition = CType(AppShared.PackedResource.ReadInt32(2052), System.Windows.Forms.FormStartPosition)
        Me.Text = AppShared.ResourceStrings.ReadString(3480)
        Me.TopMost = AppShared.PackedResource.ReadInt32(2056) <> 0
        CType(Me.InformesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformesDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(AppShared.PackedResource.ReadInt32(2060) <> 0)

    End Sub

    Public WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents InformesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InformesDataSet As Stock.InformesDataSet
    Friend WithEvents InformesTableAdapter As Stock.InformesDataSetTableAdapters.InformesTableAdapter
    Friend WithEvents TableAdapterManager As Stock.InformesDataSetTableAdapters.TableAdapterManager
End Class
