<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoSalesByItemReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesByItemReportForm))
        Me.RPT_SALESBYITEMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoSalesByItemReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_SALESBYITEMTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESBYITEMTableAdapter()
        CType(Me.RPT_SALESBYITEMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RPT_SALESBYITEMBindingSource
        '
        Me.RPT_SALESBYITEMBindingSource.DataMember = "RPT_SALESBYITEM"
        Me.RPT_SALESBYITEMBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoSalesByItemReportViewer
        '
        Me.SyteRoSalesByItemReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSReports"
        ReportDataSource1.Value = Me.RPT_SALESBYITEMBindingSource
        Me.SyteRoSalesByItemReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesByItemReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesByItemReport.rdlc"
        Me.SyteRoSalesByItemReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesByItemReportViewer.Name = "SyteRoSalesByItemReportViewer"
        Me.SyteRoSalesByItemReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesByItemReportViewer.TabIndex = 0
        '
        'RPT_SALESBYITEMTableAdapter
        '
        Me.RPT_SALESBYITEMTableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesByItemReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesByItemReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesByItemReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales By Item Report"
        CType(Me.RPT_SALESBYITEMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SyteRoSalesByItemReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESBYITEMBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_SALESBYITEMTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESBYITEMTableAdapter
End Class
