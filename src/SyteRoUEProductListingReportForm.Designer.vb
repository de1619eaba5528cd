<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoUEProductListingReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoUEProductListingReportForm))
        Me.SyteRoUEProductListingReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_UEPRODUCTLISTINGBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_UEPRODUCTLISTINGTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_UEPRODUCTLISTINGTableAdapter()
        CType(Me.RPT_UEPRODUCTLISTINGBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoUEProductListingReportViewer
        '
        Me.SyteRoUEProductListingReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_UEPRODUCTLISTINGBindingSource
        Me.SyteRoUEProductListingReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoUEProductListingReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoUEProductListingReport.rdlc"
        Me.SyteRoUEProductListingReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoUEProductListingReportViewer.Name = "SyteRoUEProductListingReportViewer"
        Me.SyteRoUEProductListingReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoUEProductListingReportViewer.TabIndex = 0
        '
        'RPT_UEPRODUCTLISTINGBindingSource
        '
        Me.RPT_UEPRODUCTLISTINGBindingSource.DataMember = "RPT_UEPRODUCTLISTING"
        Me.RPT_UEPRODUCTLISTINGBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_UEPRODUCTLISTINGTableAdapter
        '
        Me.RPT_UEPRODUCTLISTINGTableAdapter.ClearBeforeFill = True
        '
        'SyteRoUEProductListingReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoUEProductListingReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoUEProductListingReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UE Product Listing"
        CType(Me.RPT_UEPRODUCTLISTINGBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SyteRoUEProductListingReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_UEPRODUCTLISTINGBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_UEPRODUCTLISTINGTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_UEPRODUCTLISTINGTableAdapter
End Class
