<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SyteRoInventoryReplenishmentReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoInventoryReplenishmentReportForm))
        Me.RPT_INVENTORYREPLENISHMENTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoInventoryReplenishmentReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_INVENTORYREPLENISHMENTTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYREPLENISHMENTTableAdapter()
        CType(Me.RPT_INVENTORYREPLENISHMENTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RPT_INVENTORYREPLENISHMENTBindingSource
        '
        Me.RPT_INVENTORYREPLENISHMENTBindingSource.DataMember = "RPT_INVENTORYREPLENISHMENT"
        Me.RPT_INVENTORYREPLENISHMENTBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoInventoryReplenishmentReportViewer
        '
        Me.SyteRoInventoryReplenishmentReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_INVENTORYREPLENISHMENTBindingSource
        Me.SyteRoInventoryReplenishmentReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoInventoryReplenishmentReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoInventoryReplenishmentReport.rdlc"
        Me.SyteRoInventoryReplenishmentReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoInventoryReplenishmentReportViewer.Name = "SyteRoInventoryReplenishmentReportViewer"
        Me.SyteRoInventoryReplenishmentReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoInventoryReplenishmentReportViewer.TabIndex = 0
        '
        'RPT_INVENTORYREPLENISHMENTTableAdapter
        '
        Me.RPT_INVENTORYREPLENISHMENTTableAdapter.ClearBeforeFill = True
        '
        'SyteRoInventoryReplenishmentReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoInventoryReplenishmentReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoInventoryReplenishmentReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Replenishment Report"
        CType(Me.RPT_INVENTORYREPLENISHMENTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoInventoryReplenishmentReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_INVENTORYREPLENISHMENTBindingSource As BindingSource
    Friend WithEvents RPT_INVENTORYREPLENISHMENTTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYREPLENISHMENTTableAdapter
End Class
