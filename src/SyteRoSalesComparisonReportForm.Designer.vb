<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoSalesComparisonReportForm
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(SyteRoSalesComparisonReportForm))
        DSSyteRo = New DSSyteRo()
        SyteRoSalesComparisonReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        RPT_SALESCOMPARISONBindingSource = New BindingSource(components)
        RPT_SALESCOMPARISONTableAdapter = New DSSyteRoTableAdapters.RPT_SALESCOMPARISONTableAdapter()
        CType(DSSyteRo, ComponentModel.ISupportInitialize).BeginInit()
        CType(RPT_SALESCOMPARISONBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' DSSyteRo
        ' 
        DSSyteRo.DataSetName = "DSSyteRo"
        DSSyteRo.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        ' 
        ' SyteRoSalesComparisonReportViewer
        ' 
        SyteRoSalesComparisonReportViewer.Dock = DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = RPT_SALESCOMPARISONBindingSource
        SyteRoSalesComparisonReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        SyteRoSalesComparisonReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesComparisonReport.rdlc"
        SyteRoSalesComparisonReportViewer.Location = New Point(0, 0)
        SyteRoSalesComparisonReportViewer.Name = "SyteRoSalesComparisonReportViewer"
        SyteRoSalesComparisonReportViewer.Size = New Size(815, 440)
        SyteRoSalesComparisonReportViewer.TabIndex = 0
        ' 
        ' RPT_SALESCOMPARISONBindingSource
        ' 
        RPT_SALESCOMPARISONBindingSource.DataMember = "RPT_SALESCOMPARISON"
        RPT_SALESCOMPARISONBindingSource.DataSource = DSSyteRo
        ' 
        ' RPT_SALESCOMPARISONTableAdapter
        ' 
        RPT_SALESCOMPARISONTableAdapter.ClearBeforeFill = True
        ' 
        ' SyteRoSalesComparisonReportForm
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(815, 440)
        Controls.Add(SyteRoSalesComparisonReportViewer)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "SyteRoSalesComparisonReportForm"
        StartPosition = FormStartPosition.CenterParent
        Text = "Sales Comparison Report"
        CType(DSSyteRo, ComponentModel.ISupportInitialize).EndInit()
        CType(RPT_SALESCOMPARISONBindingSource, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents DSSyteRo As DSSyteRo
    Friend WithEvents SyteRoSalesComparisonReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESCOMPARISONBindingSource As BindingSource
    Friend WithEvents RPT_SALESCOMPARISONTableAdapter As DSSyteRoTableAdapters.RPT_SALESCOMPARISONTableAdapter
End Class
