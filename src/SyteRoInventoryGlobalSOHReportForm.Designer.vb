<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoInventoryGlobalSOHReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoInventoryGlobalSOHReportForm))
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoInventoryGlobalSOHReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_INVENTORYGLOBALBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_INVENTORYGLOBALTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYGLOBALTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_INVENTORYGLOBALBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoInventoryGlobalSOHReportViewer
        '
        Me.SyteRoInventoryGlobalSOHReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_INVENTORYGLOBALBindingSource
        Me.SyteRoInventoryGlobalSOHReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoInventoryGlobalSOHReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoInventoryGlobalSOHReport.rdlc"
        Me.SyteRoInventoryGlobalSOHReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoInventoryGlobalSOHReportViewer.Name = "SyteRoInventoryGlobalSOHReportViewer"
        Me.SyteRoInventoryGlobalSOHReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoInventoryGlobalSOHReportViewer.TabIndex = 0
        '
        'RPT_INVENTORYGLOBALBindingSource
        '
        Me.RPT_INVENTORYGLOBALBindingSource.DataMember = "RPT_INVENTORYGLOBAL"
        Me.RPT_INVENTORYGLOBALBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_INVENTORYGLOBALTableAdapter
        '
        Me.RPT_INVENTORYGLOBALTableAdapter.ClearBeforeFill = True
        '
        'SyteRoInventoryGlobalSOHReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoInventoryGlobalSOHReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoInventoryGlobalSOHReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Global Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_INVENTORYGLOBALBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoInventoryGlobalSOHReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_INVENTORYGLOBALBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPT_INVENTORYGLOBALTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYGLOBALTableAdapter
End Class
