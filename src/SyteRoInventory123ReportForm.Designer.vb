<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoInventory123ReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoInventory123ReportForm))
        Me.SyteRoInventory123ReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_INVENTORY123BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_INVENTORY123TableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_INVENTORY123TableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_INVENTORY123BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoInventory123ReportViewer
        '
        Me.SyteRoInventory123ReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_INVENTORY123BindingSource
        Me.SyteRoInventory123ReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoInventory123ReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoInventory123Report.rdlc"
        Me.SyteRoInventory123ReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoInventory123ReportViewer.Name = "SyteRoInventory123ReportViewer"
        Me.SyteRoInventory123ReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoInventory123ReportViewer.TabIndex = 0
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_INVENTORY123BindingSource
        '
        Me.RPT_INVENTORY123BindingSource.DataMember = "RPT_INVENTORY123"
        Me.RPT_INVENTORY123BindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_INVENTORY123TableAdapter
        '
        Me.RPT_INVENTORY123TableAdapter.ClearBeforeFill = True
        '
        'SyteRoInventory123ReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoInventory123ReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoInventory123ReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory 123 Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_INVENTORY123BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SyteRoInventory123ReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_INVENTORY123BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_INVENTORY123TableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_INVENTORY123TableAdapter
End Class
