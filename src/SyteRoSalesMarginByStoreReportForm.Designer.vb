<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SyteRoSalesMarginByStoreReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesMarginByStoreReportForm))
        Me.SyteRoSalesMarginByStoreReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_SALESMARGINBYSTOREBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESMARGINBYSTORETableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSTORETableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYSTOREBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoSalesMarginByStoreReportViewer
        '
        Me.SyteRoSalesMarginByStoreReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_SALESMARGINBYSTOREBindingSource
        Me.SyteRoSalesMarginByStoreReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesMarginByStoreReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesMarginByStoreReport.rdlc"
        Me.SyteRoSalesMarginByStoreReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesMarginByStoreReportViewer.Name = "SyteRoSalesMarginByStoreReportViewer"
        Me.SyteRoSalesMarginByStoreReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesMarginByStoreReportViewer.TabIndex = 0
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_SALESMARGINBYSTOREBindingSource
        '
        Me.RPT_SALESMARGINBYSTOREBindingSource.DataMember = "RPT_SALESMARGINBYSTORE"
        Me.RPT_SALESMARGINBYSTOREBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESMARGINBYSTORETableAdapter
        '
        Me.RPT_SALESMARGINBYSTORETableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesMarginByStoreReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesMarginByStoreReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesMarginByStoreReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales and Margin by Store Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYSTOREBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DSSyteRo As DSSyteRo
    Friend WithEvents SyteRoSalesMarginByStoreReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESMARGINBYSTOREBindingSource As BindingSource
    Friend WithEvents RPT_SALESMARGINBYSTORETableAdapter As DSSyteRoTableAdapters.RPT_SALESMARGINBYSTORETableAdapter
End Class
