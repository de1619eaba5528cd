<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoSalesComparisonByDepReportForm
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
        components = New ComponentModel.Container()
        Dim ReportDataSource1 = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(SyteRoSalesComparisonByDepReportForm))
        DSSyteRo = New DSSyteRo()
        SyteRoSalesComparisonByDepReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        RPT_SALESCOMPARISONBYDEPBindingSource = New BindingSource(components)
        RPT_SALESCOMPARISONBYDEPTableAdapter = New DSSyteRoTableAdapters.RPT_SALESCOMPARISONBYDEPTableAdapter()
        CType(DSSyteRo, ComponentModel.ISupportInitialize).BeginInit()
        CType(RPT_SALESCOMPARISONBYDEPBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' DSSyteRo
        ' 
        DSSyteRo.DataSetName = "DSSyteRo"
        DSSyteRo.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        ' 
        ' SyteRoSalesComparisonByDepReportViewer
        ' 
        SyteRoSalesComparisonByDepReportViewer.Dock = DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = RPT_SALESCOMPARISONBYDEPBindingSource
        SyteRoSalesComparisonByDepReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        SyteRoSalesComparisonByDepReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesComparisonByDepReport.rdlc"
        SyteRoSalesComparisonByDepReportViewer.Location = New Point(0, 0)
        SyteRoSalesComparisonByDepReportViewer.Name = "SyteRoSalesComparisonByDepReportViewer"
        SyteRoSalesComparisonByDepReportViewer.Size = New Size(815, 440)
        SyteRoSalesComparisonByDepReportViewer.TabIndex = 0
        ' 
        ' RPT_SALESCOMPARISONBYDEPBindingSource
        ' 
        RPT_SALESCOMPARISONBYDEPBindingSource.DataMember = "RPT_SALESCOMPARISONBYDEP"
        RPT_SALESCOMPARISONBYDEPBindingSource.DataSource = DSSyteRo
        ' 
        ' RPT_SALESCOMPARISONBYDEPTableAdapter
        ' 
        RPT_SALESCOMPARISONBYDEPTableAdapter.ClearBeforeFill = True
        ' 
        ' SyteRoSalesComparisonByDepReportForm
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(815, 440)
        Controls.Add(SyteRoSalesComparisonByDepReportViewer)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "SyteRoSalesComparisonByDepReportForm"
        StartPosition = FormStartPosition.CenterParent
        Text = "Sales Comparison By Department Report"
        CType(DSSyteRo, ComponentModel.ISupportInitialize).EndInit()
        CType(RPT_SALESCOMPARISONBYDEPBindingSource, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents DSSyteRo As DSSyteRo
    Friend WithEvents SyteRoSalesComparisonByDepReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESCOMPARISONBYDEPBindingSource As BindingSource
    Friend WithEvents RPT_SALESCOMPARISONBYDEPTableAdapter As DSSyteRoTableAdapters.RPT_SALESCOMPARISONBYDEPTableAdapter
End Class
