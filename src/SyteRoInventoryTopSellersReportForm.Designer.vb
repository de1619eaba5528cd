<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SyteRoInventoryTopSellersReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoInventoryTopSellersReportForm))
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoInventoryTopSellersReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_INVENTORYTOPSELLERSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_INVENTORYTOPSELLERSTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYTOPSELLERSTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_INVENTORYTOPSELLERSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoInventoryTopSellersReportViewer
        '
        Me.SyteRoInventoryTopSellersReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_INVENTORYTOPSELLERSBindingSource
        Me.SyteRoInventoryTopSellersReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoInventoryTopSellersReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoInventoryTopSellersReport.rdlc"
        Me.SyteRoInventoryTopSellersReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoInventoryTopSellersReportViewer.Name = "SyteRoInventoryTopSellersReportViewer"
        Me.SyteRoInventoryTopSellersReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoInventoryTopSellersReportViewer.TabIndex = 0
        '
        'RPT_INVENTORYTOPSELLERSBindingSource
        '
        Me.RPT_INVENTORYTOPSELLERSBindingSource.DataMember = "RPT_INVENTORYTOPSELLERS"
        Me.RPT_INVENTORYTOPSELLERSBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_INVENTORYTOPSELLERSTableAdapter
        '
        Me.RPT_INVENTORYTOPSELLERSTableAdapter.ClearBeforeFill = True
        '
        'SyteRoInventoryTopSellersReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoInventoryTopSellersReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoInventoryTopSellersReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Top Sellers Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_INVENTORYTOPSELLERSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoInventoryTopSellersReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_INVENTORYTOPSELLERSBindingSource As BindingSource
    Friend WithEvents RPT_INVENTORYTOPSELLERSTableAdapter As DSSyteRoTableAdapters.RPT_INVENTORYTOPSELLERSTableAdapter
End Class
