<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoProductListingReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoProductListingReportForm))
        Me.SyteRoProductListingReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_PRODUCTLISTINGBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_PRODUCTLISTINGTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_PRODUCTLISTINGTableAdapter()
        CType(Me.RPT_PRODUCTLISTINGBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoProductListingReportViewer
        '
        Me.SyteRoProductListingReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_PRODUCTLISTINGBindingSource
        Me.SyteRoProductListingReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoProductListingReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoProductListingReport.rdlc"
        Me.SyteRoProductListingReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoProductListingReportViewer.Name = "SyteRoProductListingReportViewer"
        Me.SyteRoProductListingReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoProductListingReportViewer.TabIndex = 0
        '
        'RPT_PRODUCTLISTINGBindingSource
        '
        Me.RPT_PRODUCTLISTINGBindingSource.DataMember = "RPT_PRODUCTLISTING"
        Me.RPT_PRODUCTLISTINGBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_PRODUCTLISTINGTableAdapter
        '
        Me.RPT_PRODUCTLISTINGTableAdapter.ClearBeforeFill = True
        '
        'SyteRoProductListingReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoProductListingReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoProductListingReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Listing"
        CType(Me.RPT_PRODUCTLISTINGBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SyteRoProductListingReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_PRODUCTLISTINGBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_PRODUCTLISTINGTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_PRODUCTLISTINGTableAdapter
End Class
